''' <summary>
''' The console's fixed values: the kinds of user, the authentication types and the account
''' statuses, with the rules that go with them.
''' </summary>
Public Class JALVIRIOConstants

    ''' <summary>A console user is both a RoboForm (RF) and a GalraTro (GS) user.</summary>
    Public Enum UserType
        console = 0
        RF = 1
        GS = 2
    End Enum

    ''' <summary>The values of the ATID column.</summary>
    Public Enum AuthenticationType
        Database = 1
        ActiveDirectory = 2
        DatabaseDevice = 3
        CompanyToken = 4
    End Enum

    ''' <summary>Status codes written in place of a job id (JID) in a user's GS status.</summary>
    Public Enum AccountStatus
        accountCreated = -2
    End Enum

    Public Shared Function isRF(ByVal userType As UserType) As Boolean
        Return userType = UserType.console Or userType = UserType.RF
    End Function

    Public Shared Function isGS(ByVal userType As UserType) As Boolean
        Return userType = UserType.console Or userType = UserType.GS
    End Function

    ''' <summary>True for a date more than seven days ago; False for an empty or unreadable one.</summary>
    Public Shared Function isMoreThanAWeekOld(ByVal statusDate As String) As Boolean
        If Not IsDate(statusDate) Then
            Return False
        End If
        Return CDate(statusDate) < Now.AddDays(-7)
    End Function

End Class
