' Holds one company's settings as plain read/write properties and can register a Google Analytics
' tracking script on an ASP.NET page. SetAnalytics takes the page's ClientScriptManager, builds
' the script text with a StringBuilder and registers it under a key made of this object's runtime
' type and a fixed name. The properties have no validation or side effects, so each value stays as
' the caller last set it.
Imports System.Web.UI

Public Class JALVIRIOCompany

    Private m_UserType As JALVIRIOConstants.UserType

    Public Sub SetAnalytics(ByVal cs As ClientScriptManager)

        ' The runtime type and the name below together form the registration key, so a derived
        ' class would register under a different key than this class.
        Dim cstype As Type = Me.GetType()

        Dim clientScript As ClientScriptManager = cs

        ' Define the name and type of the client scripts on the page.
        Dim csname1 As [String] = "GoogleAnalytics"

        ' Check to see if the startup script is already registered.
        If (Not clientScript.IsStartupScriptRegistered(cstype, csname1)) Then
            ' Each Append adds no separator, so the joined text is one line and the statements
            ' rely on their own semicolons to stay valid.
            Dim csText1 As New System.Text.StringBuilder()
            csText1.Append("<script type=""text/javascript"">")
            ' Reusing an existing _gaq array keeps commands already queued on the page, and ga.js
            ' works through the queue once it loads.
            csText1.Append("  var _gaq = _gaq || [];")
            csText1.Append("  _gaq.push(['_setAccount', 'UA-XXXXXXX-X']);")
            csText1.Append("  _gaq.push(['_trackPageview']);")
            csText1.Append("")
            csText1.Append("  (function() {")
            csText1.Append("    var ga = document.createElement('script'); ga.type = 'text/javascript'; ga.async = true;")
            csText1.Append("    ga.src = ('https:' == document.location.protocol ? 'https://ssl' : 'http://www') + '.google-analytics.com/ga.js';")
            ' The loader is inserted before the first script element on the page and marked async,
            ' so it does not block page parsing.
            csText1.Append("    var s = document.getElementsByTagName('script')[0]; s.parentNode.insertBefore(ga, s);")
            csText1.Append("  })();")
            csText1.Append("")
            csText1.Append("</script>")
            ' The final False tells ASP.NET not to add script tags, since the text already has its
            ' own opening and closing tags; True would nest them.
            clientScript.RegisterClientScriptBlock(cstype, csname1, csText1.ToString(), False)
        End If
    End Sub

#Region "Properties"

    Private m_CID As Integer
    Public Property CID() As Integer
        Get
            Return m_CID
        End Get
        Set(ByVal value As Integer)
            m_CID = value
        End Set
    End Property

    Private m_Name As String
    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Private m_Domain As String
    Public Property Domain() As String
        Get
            Return m_Domain
        End Get
        Set(ByVal value As String)
            m_Domain = value
        End Set
    End Property

    Private m_ArchiveDays As Integer
    Public Property ArchiveDays() As Integer
        Get
            Return m_ArchiveDays
        End Get
        Set(ByVal value As Integer)
            m_ArchiveDays = value
        End Set
    End Property

    Private m_AuthType As JALVIRIOConstants.AuthenticationType
    Public Property AuthType() As JALVIRIOConstants.AuthenticationType
        Get
            Return m_AuthType
        End Get
        Set(ByVal value As JALVIRIOConstants.AuthenticationType)
            m_AuthType = value
        End Set
    End Property

    ''' <summary>
    ''' An unset value is Date.MinValue, since Date is a value type and cannot be Nothing.
    ''' </summary>
    Private m_DeletedDate As Date
    Public Property DeletedDate() As Date
        Get
            Return m_DeletedDate
        End Get
        Set(ByVal value As Date)
            m_DeletedDate = value
        End Set
    End Property

    Private m_RFLicCount As Integer
    Public Property RFLicCount() As Integer
        Get
            Return m_RFLicCount
        End Get
        Set(ByVal value As Integer)
            m_RFLicCount = value
        End Set
    End Property

    Private m_RFPUBPath As String
    Public Property RFPUBPath() As String
        Get
            Return m_RFPUBPath
        End Get
        Set(ByVal value As String)
            m_RFPUBPath = value
        End Set
    End Property

    Private m_RFPVTPath As String
    Public Property RFPVTPath() As String
        Get
            Return m_RFPVTPath
        End Get
        Set(ByVal value As String)
            m_RFPVTPath = value
        End Set
    End Property

    Private m_RFPVTPass As String
    Public Property RFPVTPass() As String
        Get
            Return m_RFPVTPass
        End Get
        Set(ByVal value As String)
            m_RFPVTPass = value
        End Set
    End Property

    Private m_RFServerFilePath As String
    Public Property RFServerFilePath() As String
        Get
            Return m_RFServerFilePath
        End Get
        Set(ByVal value As String)
            m_RFServerFilePath = value
        End Set
    End Property

    Private m_RFProcessedDate As Date
    Public Property RFProcesssedDate() As Date
        Get
            Return m_RFProcessedDate
        End Get
        Set(ByVal value As Date)
            m_RFProcessedDate = value
        End Set
    End Property

    Private m_AllowNoEnc As Boolean
    Public Property AllowNoEnc() As Boolean
        Get
            Return m_AllowNoEnc
        End Get
        Set(ByVal value As Boolean)
            m_AllowNoEnc = value
        End Set
    End Property

    Private m_GSLicCount As Integer
    Public Property GSLicCount() As Integer
        Get
            Return m_GSLicCount
        End Get
        Set(ByVal value As Integer)
            m_GSLicCount = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Each array is declared with an upper bound of 10, so it has 11 elements, indexes 0 through
    ''' 10.
    ''' </summary>
    Dim UIDs(10) As Integer
    Dim GIDs(10) As Integer
    Dim JIDs(10) As Integer
    Dim FIDs(10) As Integer


End Class
