''' <summary>
''' Holds one user's account record as string properties plus three integer ID lists (GIDs, FIDs,
''' JIDs), each kept free of duplicates and filled one ID at a time or from comma-separated text.
''' Some fields depend on the user type: BlankUser fills the RF fields only when
''' JALVIRIOConstants.isRF accepts the type, and the GS fields only when isGS does. The instance
''' isRF and isGS functions apply those same checks to the stored UserType. Each ID list stays
''' Nothing until its first add, so its getter can return Nothing. EverywhereAcct joins CID and Name
''' into a single account string.
''' </summary>
Public Class JALVIRIOUser
#Region "Private Variables"
    Private m_UID As String
    Private m_CID As String
    Private m_Name As String
    Private m_DisplayName As String
    Private m_Email As String
    Private m_ConsolePW As String
    Private m_ATID As String
    Private m_LastConnected As String
    Private m_DeletedDate As String

    ''' <summary>
    ''' Stays Nothing until AddGID first runs, so GIDs() returns Nothing for a user with no GIDs.
    ''' </summary>
    Private m_GIDs As List(Of Integer)

    Private m_RFDataPath As String
    Private m_RFMasterPW As String

    Private m_FIDs As List(Of Integer)

    Private m_GSClientPW As String
    Private m_DeviceName As String

    Private m_JIDs As List(Of Integer)

    Private m_UserType As JALVIRIOConstants.UserType
#End Region
#Region "Properties"
    Public Property UID As String
        Get
            Return m_UID
        End Get
        Set(value As String)
            m_UID = value
        End Set
    End Property
    Public Property CID As String
        Get
            Return m_CID
        End Get
        Set(value As String)
            m_CID = value
        End Set
    End Property
    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
        End Set
    End Property
    Public Property DisplayName As String
        Get
            Return m_DisplayName
        End Get
        Set(value As String)
            m_DisplayName = value
        End Set
    End Property
    Public Property Email As String
        Get
            Return m_Email
        End Get
        Set(value As String)
            m_Email = value
        End Set
    End Property
    Public Property ConsolePW As String
        Get
            Return m_ConsolePW
        End Get
        Set(value As String)
            m_ConsolePW = value
        End Set
    End Property
    Public Property LastConnected As String
        Get
            Return m_LastConnected
        End Get
        Set(value As String)
            m_LastConnected = value
        End Set
    End Property
    Public Property DeletedDate As String
        Get
            Return m_DeletedDate
        End Get
        Set(value As String)
            m_DeletedDate = value
        End Set
    End Property
    Public Property ATID As String
        Get
            Return m_ATID
        End Get
        Set(value As String)
            m_ATID = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored list itself rather than a copy, so callers who add to it directly skip
    ''' the de-duplication in AddGID.
    ''' </summary>
    Public Function GIDs() As List(Of Integer)
        GIDs = m_GIDs
    End Function
    Public Sub AddGID(gidToAdd As Integer)
        If m_GIDs Is Nothing Then m_GIDs = New List(Of Integer)
        m_GIDs.Add(gidToAdd)
        ' Distinct keeps the order of first occurrences, so adding 5 to [3,5] leaves [3,5]. It
        ' also builds a new list each time, so a list obtained earlier from GIDs() is no longer
        ' the stored one.
        m_GIDs = m_GIDs.Distinct().ToList()
    End Sub
    ''' <summary>
    ''' Peels off the text before each comma and parses it. For example, "4,7,4" adds 4, then 7,
    ''' then 4 again, which Distinct drops, leaving [4,7]. An empty piece, as in a trailing comma or
    ''' an empty string, makes Integer.Parse throw, and any IDs parsed before that point stay added.
    ''' </summary>
    Public Sub AddGIDString(stringToAdd As String)
        Dim currentGID As String = ""

        Do While stringToAdd.Contains(",")
            currentGID = stringToAdd.Substring(0, stringToAdd.IndexOf(","))
            Me.AddGID(Integer.Parse(currentGID))

            stringToAdd = stringToAdd.Substring(stringToAdd.IndexOf(",") + 1)
        Loop
        ' Parses the text after the last comma, or the whole string when it has no comma.
        Me.AddGID(Integer.Parse(stringToAdd))
    End Sub
    Public Property RFDataPath As String
        Get
            Return m_RFDataPath
        End Get
        Set(value As String)
            m_RFDataPath = value
        End Set
    End Property
    Public Property RFMasterPW As String
        Get
            Return m_RFMasterPW
        End Get
        Set(value As String)
            m_RFMasterPW = value
        End Set
    End Property
    Public Function FIDs() As List(Of Integer)
        FIDs = m_FIDs
    End Function
    ''' <summary>
    ''' Behaves like AddGID, but for the FID list, including replacing the list on every add.
    ''' </summary>
    Public Sub AddFID(fidToAdd As Integer)
        If m_FIDs Is Nothing Then m_FIDs = New List(Of Integer)
        m_FIDs.Add(fidToAdd)
        m_FIDs = m_FIDs.Distinct().ToList()
    End Sub
    ''' <summary>
    ''' Splits and parses the text the same way as AddGIDString, with the same partial-add behaviour
    ''' when a piece fails to parse.
    ''' </summary>
    Public Sub AddFIDString(stringToAdd As String)
        Dim currentFID As String = ""

        Do While stringToAdd.Contains(",")
            currentFID = stringToAdd.Substring(0, stringToAdd.IndexOf(","))
            Me.AddFID(Integer.Parse(currentFID))

            stringToAdd = stringToAdd.Substring(stringToAdd.IndexOf(",") + 1)
        Loop
        Me.AddFID(Integer.Parse(stringToAdd))
    End Sub
    Public Property GSClientPW As String
        Get
            Return m_GSClientPW
        End Get
        Set(value As String)
            m_GSClientPW = value
        End Set
    End Property
    Public Property DeviceName As String
        Get
            Return m_DeviceName
        End Get
        Set(value As String)
            m_DeviceName = value
        End Set
    End Property
    Public Function JIDs() As List(Of Integer)
        JIDs = m_JIDs
    End Function
    ''' <summary>
    ''' Behaves like AddGID, but for the JID list.
    ''' </summary>
    Public Sub AddJID(jidToAdd As Integer)
        If m_JIDs Is Nothing Then m_JIDs = New List(Of Integer)
        m_JIDs.Add(jidToAdd)
        m_JIDs = m_JIDs.Distinct().ToList()
    End Sub
    ''' <summary>
    ''' Splits and parses the text the same way as AddGIDString, feeding each piece to AddJID.
    ''' </summary>
    Public Sub AddJIDString(stringToAdd As String)
        Dim currentJID As String = ""

        Do While stringToAdd.Contains(",")
            currentJID = stringToAdd.Substring(0, stringToAdd.IndexOf(","))
            Me.AddJID(Integer.Parse(currentJID))

            stringToAdd = stringToAdd.Substring(stringToAdd.IndexOf(",") + 1)
        Loop
        Me.AddJID(Integer.Parse(stringToAdd))
    End Sub
    Public Property UserType As JALVIRIOConstants.UserType
        Get
            Return m_UserType
        End Get
        Set(value As JALVIRIOConstants.UserType)
            m_UserType = value
        End Set
    End Property
#End Region
#Region "Constructor"
    ''' <summary>
    ''' Sets only UID. The other strings stay Nothing and all three lists stay Nothing, unlike a
    ''' user built by BlankUser.
    ''' </summary>
    Public Sub New(UID As String)
        m_UID = UID
    End Sub
#End Region
#Region "Blank Object"
    ''' <summary>
    ''' Uses "0" for UID, CID and ATID and empty strings for the other text fields. No ID lists are
    ''' created.
    ''' </summary>
    Shared Function BlankUser(userType As JALVIRIOConstants.UserType) As JALVIRIOUser
        Dim bUser As New JALVIRIOUser("0")
        bUser.UserType = userType
        bUser.CID = "0"
        bUser.Name = ""
        bUser.DisplayName = ""
        bUser.Email = ""
        bUser.ConsolePW = ""
        bUser.LastConnected = ""
        bUser.DeletedDate = ""
        bUser.ATID = "0"

        ' The two checks are independent. If both accept the type, both the RF and the GS fields
        ' are filled. If neither does, those fields stay Nothing.
        If JALVIRIOConstants.isRF(userType) Then
            bUser.RFDataPath = ""
            bUser.RFMasterPW = ""
        End If
        If JALVIRIOConstants.isGS(userType) Then
            bUser.GSClientPW = ""
            bUser.DeviceName = ""
        End If

        Return bUser
    End Function
#End Region
#Region "Account Functions"
    Function EverywhereAcct() As String
        ' For CID "12" and Name "ana", this returns "12_ana". CID must be set first, because
        ' calling ToString on a Nothing CID throws.
        EverywhereAcct = CID.ToString & "_" & Name
    End Function
#End Region
#Region "Test User Type Functions"
    Function isRF() As Boolean
        isRF = JALVIRIOConstants.isRF(m_UserType)
    End Function
    Function isGS() As Boolean
        isGS = JALVIRIOConstants.isGS(m_UserType)
    End Function
#End Region
End Class
