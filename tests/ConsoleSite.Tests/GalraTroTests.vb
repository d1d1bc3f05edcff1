Imports System.Text
Imports Xunit

''' <summary>The GalraTro parts: the command-line builder, the TIX parser and the GS jobs page that hosts both.</summary>
Public Class GalraTroTests

    Private Shared ReadOnly Ticket As Byte() = Encoding.UTF8.GetBytes(String.Join(vbCrLf,
        "; three jobs",
        "[Job]", "Name=Docs to FTP", "Url1=file:///home/docs", "Url2=ftp://files.example/docs", "UserID2=bob",
        "Direction=1", "ExcludeHidden=0", "FiltersExcluded=*.tmp|*.bak", "TimerIntervalHours=1", "TimerIntervalMinutes=30",
        "[Job]", "Name=Photos", "Url1=file:///home/photos", "Direction=7", "Colour=blue",
        "[Job]", "Name=Reports", "Url1=file:///home/reports", "PostAnalyzeScriptOrEmail=ops@example.com", "CompareExtendedAttrs=1", "AutoResolveConflicts=3"))

    <Fact>
    Public Sub TheBuilderParsesACommandBackIntoItsFormAndBuildsItAgain()
        ' Post looks up each field by the ending of its name in the page from the previous
        ' response and throws InvalidOperationException when none matches, so txtCommand must
        ' already be on this page before the parse is posted.
        Dim builder As SiteSession = SiteSession.Administrator().Get("GSCommand.aspx").Post("btnCapture")
        builder.Post("btnParse", "txtCommand", " job ""Weekly"" /analyze /f1=""ftp://h/d"" /userid1=""bob"" /dir=rtol /exclude=""*.tmp|*.bak"" /timer-period=90 /bogus=1")
        ' ASP.NET renders the box's full name with $ separators, and its value attribute comes
        ' before its name, so the pattern matches only the job-name text box holding the parsed
        ' name.
        Assert.Matches("value=""Weekly"" name=""[^""]*\$txtJobName""", builder.Html)
        Assert.Matches("selected=""selected"" value=""FTP""", builder.Html)
        Assert.Matches("selected=""selected"" value=""rtol""", builder.Html)
        ' Text strips the tags, so this proves the unknown switch is shown as page content rather
        ' than dropped.
        Assert.Contains("/bogus=1", builder.Text)
        ' With no fields given, Post re-sends the values read back from the current HTML, so the
        ' command is rebuilt only from what the parse put into the form.
        builder.Post("btnCapture")
        ' Html keeps the entities, so the quotes of the rebuilt command appear as &quot;.
        Assert.Contains(" job &quot;Weekly&quot; /analyze ", builder.Html)
        Assert.Contains("/f1=&quot;ftp://h/d&quot;", builder.Html)
        Assert.Contains("/userid1=&quot;bob&quot;", builder.Html)
        Assert.Contains("/dir=rtol", builder.Html)
        Assert.Contains("/exclude=&quot;*.tmp|*.bak&quot;", builder.Html)
        Assert.Contains("/timer-period=90", builder.Html)
        ' A timer of a day or more keeps its whole hours.
        builder.Post("btnParse", "txtCommand", " job ""Daily"" /sync /timer-period=1530").Post("btnCapture")
        Assert.Contains("/timer-period=1530", builder.Html)
    End Sub

    <Fact>
    Public Sub AnUntouchedBuilderWritesTheDefaultsOfItsFieldsTable()
        ' Only the job name is given; every other field is posted exactly as the page renders it.
        Dim builder As SiteSession = SiteSession.Administrator().Get("GSCommand.aspx").Post("btnCapture", "txtJobName", "Defaults")
        Assert.DoesNotContain("/temp-dest-file1=no", builder.Html)
        Assert.DoesNotContain("/utf8-1=no", builder.Html)
        Assert.DoesNotContain("/pk1=Certificate", builder.Html)
        ' The folder's default URL (file://) is My Computer with no path, which writes no folder.
        Assert.DoesNotContain("/f1=", builder.Html)
    End Sub

    <Fact>
    Public Sub TheBuilderWritesFiltersAndSchedules()
        Dim builder As SiteSession = SiteSession.Administrator().Get("GSCommand.aspx")
        ' The scheduler fields posted next must exist on the page this returns, because FieldName
        ' throws for a name it cannot find.
        builder.Post("btnIncludeAdd", "txtEnterFilter", "name *.doc").Post("btnConfigScheduler")
        ' The empty minute box is what keeps the timer out of the command, although the hour box
        ' is filled.
        builder.Post("btnCapture", "txtJobName", "Scheduled", "ddlOnSchedule", "sync", "txtSchedHour", "3", "txtPeriodicallyHour", "2", "txtPeriodicallyMinute", "")
        Assert.Contains(" job &quot;Scheduled&quot; /sync ", builder.Html)
        Assert.Contains("/include=&quot;name *.doc&quot;", builder.Html)
        Assert.Contains("/on-schedule=sync", builder.Html)
        Assert.Contains("/schedule-hour=3", builder.Html)
        ' The timer is written only when both its hours and its minutes are given.
        Assert.DoesNotContain("/timer-period=", builder.Html)
        ' 2 hours and 5 minutes give 2 × 60 + 5 = 125 minutes.
        builder.Post("btnCapture", "txtPeriodicallyHour", "2", "txtPeriodicallyMinute", "5")
        Assert.Contains("/timer-period=125", builder.Html)
    End Sub

    <Fact>
    Public Sub TheTixParserListsATicketsJobsAndShowsTheCommandOfEach()
        ' The parser page is opened by a session that never logged in.
        Dim parser As SiteSession = New SiteSession().Get("FileParser.aspx").Upload("btnUpload", "Uploader", "jobs.tix", Ticket)
        Assert.Contains(">Docs to FTP</option>", parser.Html)
        Assert.Contains(">Photos</option>", parser.Html)
        ' Change sets __EVENTTARGET to the list's full name, which runs its AutoPostBack; option 0
        ' is the first job of the ticket.
        parser.Change("ddlJob", "0")
        ' From the first job: Direction=1 gives /dir=ltor, ExcludeHidden=0 gives
        ' /exclude-hidden=no, and 1 hour with 30 minutes gives /timer-period=90.
        Assert.Contains(" job &quot;Docs to FTP&quot; /sync /f1=&quot;file:///home/docs&quot; /f2=&quot;ftp://files.example/docs&quot; /userid2=&quot;bob&quot; /dir=ltor /exclude-hidden=no /exclude=&quot;*.tmp|*.bak&quot; /timer-period=90", parser.Html)
        Assert.Contains("No Parse Errors Detected!", parser.Html)
        parser.Change("ddlJob", "1")
        ' The second job has two faults, an unknown Direction value and an unknown key, and each
        ' is counted as one error.
        Assert.Contains("2 Parse Error(s) Detected", parser.Html)
        Assert.Contains("Unknown value for Direction: 7", parser.Html)
        Assert.Contains("Unknown key: Colour", parser.Html)
        parser.Change("ddlJob", "2")
        Assert.Contains("/post-analyze-action=&quot;ops@example.com&quot; /compare-ext-attrs=yes /autoresolve=newer", parser.Html)
        Assert.Contains("No Parse Errors Detected!", parser.Html)
        ' Content with no [Job] section leaves the list with only its placeholder option.
        Assert.Contains("<option value=""default"">Select a job</option>", New SiteSession().Get("FileParser.aspx").Upload("btnUpload", "Uploader", "empty.tix", Encoding.UTF8.GetBytes("Name=x")).Html)
    End Sub

    <Fact>
    Public Sub GsJobsAreImportedFromATicketArchivedAndRestored()
        ' PostBack finds the __doPostBack target whose name ends in btnFileParser in the current
        ' HTML, whether the quotes are written as &#39; or as plain apostrophes.
        Dim jobs As SiteSession = SiteSession.Administrator().Get("Admin/GSJob.aspx").Post("btnNew").PostBack("btnFileParser")
        ' Parse-complete carries the chosen job back into the job form, where the name box must
        ' then hold it.
        jobs.Upload("btnUpload", "Uploader", "jobs.tix", Ticket).Change("ddlJob", "0").Post("btnParseComplete")
        Assert.Matches("value=""Docs to FTP"" name=""[^""]*\$txtJobName""", jobs.Html)
        jobs.Post("btnSave")
        Assert.Contains("Your data for Job 'Docs to FTP' has been saved.", jobs.Html)
        Assert.Contains(">Docs to FTP</td>", jobs.Html)

        jobs.Post("btnNew").PostBack("btnTemplateSMB").Post("btnSave")
        Assert.Contains(">Template Network Share</td>", jobs.Html)
        ' The stored command is read straight from the data layer, so it holds plain quotes rather
        ' than the &quot; entities the pages show.
        Assert.Contains("/f2=""smb://MyServer/MyShare/%USERNAME%/Desktop/testfolder1/""", New BL.JALVIRIOConsoleBL().selGSJob(0, 1, "").Tables(0).Select("JobName = 'Template Network Share'")(0)("Command"))
        ' Select$0 is the grid's argument for selecting its first row of the filtered list.
        jobs.Post("btnFilterList", "FilterList", "Template%").PostBack("grdList", "Select$0")
        Assert.Matches("value=""Template Network Share"" name=""[^""]*\$txtJobName""", jobs.Html)
        jobs.Post("btnDeleteJob")
        Assert.Contains("has been removed and archived.", jobs.Html)
        Assert.DoesNotContain(">Template Network Share</td>", jobs.Html)
        ' After the delete, this sequence of posts must bring the template back into the list.
        jobs.Post("btnNew").PostBack("btnTemplateSMB").Post("btnSave").Post("btnRestore").Post("btnSave")
        Assert.Contains(">Template Network Share</td>", jobs.Html)
    End Sub

End Class
