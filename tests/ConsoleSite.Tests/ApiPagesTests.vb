Imports Xunit

''' <summary>
''' The client API pages (011): each reads its own request's fields, as the web method of the same
''' purpose reads them. A page calls the toolbox from its Page_Load with the posted request (here a
''' shared Page_Load of the page's class, as no page is made outside the site); a
''' company that isn't there (999) ends the request after it is read, before the licence check.
''' </summary>
Public Class ApiPagesTests

    Private Const Run As String = "<requests><request companyid=""999"" username=""bob"" computername=""PC-7"" Version=""5.1"" " &
        "JID=""12"" JSID=""3"" JobStatusValue=""34"" GUID=""run-guid"" JobName=""Nightly"" LeftFolder=""file:///home/docs"" " &
        "RightFolder=""ftp://files/docs"" ExitCode=""0"" LeftFiles=""5"" RightFolders=""2"" NumChanges=""7"" NumErrors=""1"" " &
        "Interval=""600000"" FirstRun=""True"" /></requests>"

    Private Class GetJobs : Inherits API_default
        Public Shared Shadows Function Page_Load() As GalraTroConsole
            Dim toolbox As New GalraTroConsole
            toolbox.LoadToolbox(Run, False)
            Return toolbox
        End Function
    End Class

    Private Class NewUser : Inherits API_api_new_user
        Public Shared Shadows Function Page_Load() As GalraTroConsole
            Dim toolbox As New GalraTroConsole
            toolbox.LoadToolbox(Run, False)
            Return toolbox
        End Function
    End Class

    Private Class NewJobRun : Inherits new_job_run
        Public Shared Shadows Function Page_Load() As GalraTroConsole
            Dim toolbox As New GalraTroConsole
            toolbox.LoadToolbox(Run, False)
            Return toolbox
        End Function
    End Class

    <Fact>
    Public Sub AJobRunPageReadsTheRunsStatusFoldersAndCounts()
        Dim toolbox As GalraTroConsole = NewJobRun.Page_Load()
        Assert.Equal("GSUpdateStatus", toolbox.strRequestType)
        Assert.Equal(12, toolbox.intJID)
        Assert.Equal(3, toolbox.intJSID)
        Assert.Equal("34", toolbox.strDistributionValue)
        Assert.Equal("run-guid", toolbox.strGUID)
        Assert.Equal("Nightly", toolbox.strJobName)
        Assert.Equal("file:///home/docs", toolbox.strLeftFolder)
        Assert.Equal("ftp://files/docs", toolbox.strRightFolder)
        Assert.Equal(5, toolbox.intLeftFiles)
        Assert.Equal(2, toolbox.intRightFolders)
        Assert.Equal(7, toolbox.intNumChanges)
        Assert.Equal(1, toolbox.intNumErrors)
        Assert.Equal(0, toolbox.intInterval)
    End Sub

    <Fact>
    Public Sub GetJobsReadsTheIntervalAndFirstRun()
        Dim toolbox As GalraTroConsole = GetJobs.Page_Load()
        Assert.Equal("GSGetJobList", toolbox.strRequestType)
        Assert.Equal(600000, toolbox.intInterval)
        Assert.True(toolbox.boolFirstRun)
        Assert.Equal(0, toolbox.intJID)
    End Sub

    <Fact>
    Public Sub NewUserReadsOnlyTheClient()
        Dim toolbox As GalraTroConsole = NewUser.Page_Load()
        Assert.Equal("GSNewUserSetup", toolbox.strRequestType)
        Assert.Equal("PC-7", toolbox.strDeviceName)
        Assert.Equal(0, toolbox.intJID)
        Assert.Equal(0, toolbox.intInterval)
    End Sub

End Class
