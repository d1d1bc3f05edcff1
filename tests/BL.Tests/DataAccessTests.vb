Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>


''' <summary>
''' BL.DataAccess, ReportBuilder and PlotDataAcessor against the JALVIRIO_TEST database that
''' dev.sh loads from Database/ before the tests run.
''' </summary>
Public Class DataAccessTests

    <Fact>
    Public Sub LoginFindsTheAdministratorOnlyWithTheRightPassword()
        Dim da As New DataAccess
        Dim good As DataSet = da.User_Login("admin", "Admin123")
        ' User_Login returns the matching user in its second result set (index 1); a wrong
        ' password leaves that table empty rather than raising an error.
        Assert.Equal(1, good.Tables(1).Rows.Count)
        Assert.Equal("True", good.Tables(1).Rows(0)("Administrator").ToString)
        Assert.Equal(0, da.User_Login("admin", "wrong").Tables(1).Rows.Count)
    End Sub

    <Fact>
    Public Sub CompanySelectRebuildsCompanyInfoWithDecryptedPasswords()
        Dim da As New DataAccess
        ' A SELECT returns its first table renamed CompanyInfo; an unset stored password comes
        ' back as an empty string.
        Dim company As DataTable = da.JALVIRIOCompany("SELECT", 1).Tables(0)
        Assert.Equal("CompanyInfo", company.TableName)
        Assert.Equal("Valrabex Systems Inc.", company.Rows(0)("CompanyName"))
        Assert.Equal("", company.Rows(0)("RFServerMP"))
        Assert.Equal(30, company.Rows(0)("DistArchive"))
    End Sub

    <Fact>
    Public Sub AnInsertedUserReadsBackWithItsPasswordsAndGroups()
        Dim da As New DataAccess
        da.JALVIRIOGroup("INSERT", 0, 1, "Inserted users")
        ' The group's GID is looked up with FindDup because the INSERT call's result is not read;
        ' the user is then linked to it through GIDs.
        Dim gid As String = da.JALVIRIOGroup("FindDup", 0, 1, "Inserted users").Tables(0).Rows(0)("GID").ToString
        da.JALVIRIOUser("INSERT", 0, 1, "jdoe", "Jane Doe", "jdoe@valrabex.test", "Console1", "RFData\jdoe\", "Master1", GIDs:=gid)
        Dim user As DataTable = da.JALVIRIOUser("SELECT", , 1, "jdoe").Tables(0)
        Assert.Equal("UserInfo", user.TableName)
        Assert.Equal("Jane Doe", user.Rows(0)("DisplayName"))
        Assert.Equal("Console1", user.Rows(0)("ConsolePassword"))
        Assert.Equal("Master1", user.Rows(0)("RFMasterPassword"))
        ' The groups report counting one user under the new group confirms that the GIDs link was
        ' written.
        Assert.Equal(1, da.Reports.GetRfGroupsReport(1).Tables("Table").Select("[Group] = 'Inserted users'")(0)("Users"))
    End Sub

    <Fact>
    Public Sub AuthenticateComparesTheSharedCipherPassword()
        Dim da As New DataAccess
        Dim cipher As New CALRAZO.SharedEncryption
        ' The cipher is keyed and set up before encrypting, so the stored GSPassword is in the
        ' form Authenticate compares against.
        cipher.keyGenerator()
        cipher.setupCipher()
        da.JALVIRIOUser("INSERT", 0, 1, "runner", GSPassword:=cipher.encrypt("RunPw1"))
        ' The plain password goes in the tenth positional argument; a match returns one row in the
        ' first table.
        Assert.Equal(1, da.JALVIRIOUser("Authenticate", , 1, "runner", , , , , , "RunPw1").Tables(0).Rows.Count)
        Dim refused As DataSet = da.JALVIRIOUser("Authenticate", , 1, "runner", , , , , , "nope")
        ' The refusal is read from the last table, so the test does not depend on how many result
        ' sets a refused call returns.
        Assert.Equal(0, refused.Tables(refused.Tables.Count - 1).Rows.Count)
    End Sub

    <Fact>
    Public Sub ConsoleSummaryReturnsItsSevenResultSetsInOrder()
        Dim da As New DataAccess
        Dim summary As DataSet = da.JALVIRIOConsole("Summary", 1, True, True)
        Assert.Equal(7, summary.Tables.Count)
        Assert.Equal("Table", summary.Tables(0).TableName)
        ' Only a lower bound is asserted because other tests insert users into the same database.
        Assert.True(CInt(summary.Tables(0).Rows(0)("UserCount")) >= 1)
        Assert.Equal("valrabex.test", summary.Tables(1).Rows(0)("DomainName"))
        Assert.Equal(0, summary.Tables(6).Rows(0)("ErrCount1"))
    End Sub

    <Fact>
    Public Sub DashboardPlotsAFinishedRunAsJson()
        Dim da As New DataAccess
        da.GSJob("INSERT", 0, 1, "Nightly", Command:="sync")
        Dim jid As Integer = da.GSJob("FindDup", 0, 1, "Nightly").Tables(0).Rows(0)("JID")
        ' ParsedLog marks the run Finished with no errors, which makes it count in the dashboard
        ' plot.
        da.GSJob("ParsedLog", jid, 1, UID:=1, JSID:=3, JobStatusValue:="Finished", intNumErrors:=0)
        ' The JSON is a list of series, here one holding a single [name, count] pair; company 99
        ' has no jobs, so its series is empty.
        Assert.Equal("[[[""Nightly"",1]]]", da.Plots.GetGsTop10JobsLastWeek(1))
        Assert.Equal("[[]]", da.Plots.GetGsTop10JobsLastWeek(99))
    End Sub

End Class
