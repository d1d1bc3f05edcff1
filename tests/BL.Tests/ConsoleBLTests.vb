Imports System.IO
Imports System.Web.UI.WebControls
Imports Xunit

''' <summary>The rules of JALVIRIOConsoleBL and JALVIRIOCommon that the pages rest on.</summary>
Public Class ConsoleBLTests

    <Fact>
    Public Sub DuplicateNamesAreFoundInTheCompanyButNotForTheSameRecord()
        Dim bl As New JALVIRIOConsoleBL
        bl.updJALVIRIOGroup(0, 1, "Sales", "", "", "", "", "", "", "")
        ' A record id of 0 means a new record, so the newly saved group is found as a duplicate by
        ' name within company 1.
        Dim gid As Integer = bl.findDupJALVIRIOGroup(0, 1, "Sales").Tables(0).Rows(0)("GID")
        ' Passing the group's own id leaves it out, so saving an existing record under its own
        ' name is not a duplicate.
        Assert.Equal(0, bl.findDupJALVIRIOGroup(gid, 1, "Sales").Tables(0).Rows.Count)
        bl.updJALVIRIOUser(0, 1, "dup", "Dup", "dup@valrabex.test", "Pw1", "", "Master", "", "", "", gid.ToString, "", "", "", "", 0)
        ' The username differs, so the match comes from the email alone, and the row includes the
        ' master password field.
        Dim byEmail As DataTable = bl.findDupJALVIRIOUser(0, 1, "other", "dup@valrabex.test").Tables(0)
        Assert.Equal("dup", byEmail.Rows(0)("UserName"))
        Assert.Equal("Master", byEmail.Rows(0)("RFMasterPassword"))
        Assert.Equal(0, bl.findDupJALVIRIOUser(byEmail.Rows(0)("UID"), 1, "dup", "dup@valrabex.test").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub ListsMoveSelectedItemsAndDropWhatTheOtherSideHolds()
        Dim bl As New JALVIRIOConsoleBL
        Dim notMine As New ListBox, mine As New ListBox
        notMine.Items.Add(New ListItem("a", "1"))
        notMine.Items.Add(New ListItem("b", "2"))
        notMine.Items(1).Selected = True
        ' As these asserts use it, getSelectedValues with True collects every item's value and
        ' with False only the selected ones.
        bl.moveSelectedValues(notMine, mine)
        Assert.Equal("2", bl.getSelectedValues(mine, True))
        Assert.Equal("", bl.getSelectedValues(notMine, False))
        ' Re-adding "2" to the source list gives DeDupList something to drop, because the other
        ' list already holds that value.
        notMine.Items.Add(New ListItem("b", "2"))
        bl.DeDupList(notMine, mine)
        Assert.Equal("1", bl.getSelectedValues(notMine, True))
        Dim rights As New CheckBoxList
        ' The stale item must vanish, since the load replaces the items. For id 1 it yields nine
        ' rights, all selected.
        rights.Items.Add(New ListItem("stale", "0"))
        bl.loadChildObject(1, rights, "User_Admin", 1, "")
        Assert.Equal("1,2,3,4,5,6,7,8,9", bl.getSelectedValues(rights, False))
    End Sub

    <Fact>
    Public Sub PasswordRulesCountLengthAndEachKindOfCharacter()
        Dim blC As New JALVIRIOCommon
        ' The arguments are the minimum length and the required count of each kind of character.
        ' "abc1" lacks a capital, "Ab1" is one character short, and the last 1 asks for a kind
        ' that "Abc1" does not contain.
        Assert.True(blC.ValidatePassword("Abc1", 4, 1, 1, 1, 0))
        Assert.False(blC.ValidatePassword("abc1", 4, 1, 1, 1, 0))
        Assert.False(blC.ValidatePassword("Ab1", 4, 1, 1, 1, 0))
        Assert.False(blC.ValidatePassword("Abc1", 4, 1, 1, 1, 1))
        ' The mask keeps the length: four characters give four asterisks.
        Assert.Equal("****", blC.obfuscatePassword("Abc1"))
    End Sub

    <Fact>
    Public Sub TimesRoundTripThroughTheCompanyTimeZoneAndBlanksStayBlank()
        Dim blC As New JALVIRIOCommon
        ' Company 1's zone is expected to be America/New_York. In July, daylight time puts the
        ' shown time four hours behind UTC, and saveTime must reverse this back to the server
        ' time.
        Dim serverTime As New Date(2026, 7, 1, 12, 0, 0)
        Dim shown As String = blC.displayUserTimeZone(serverTime, 1)
        Assert.Equal(serverTime, CDate(blC.saveTime(shown, 1)))
        Assert.Equal(TimeZoneInfo.FindSystemTimeZoneById("America/New_York").GetUtcOffset(serverTime),
                     CDate(shown) - serverTime.ToUniversalTime())
        ' Empty input passes through unchanged in both directions instead of failing the date
        ' conversion.
        Assert.Equal("", blC.displayUserTimeZone("", 1))
        Assert.Equal("", blC.saveTime("", 1))
    End Sub

    <Fact>
    Public Sub AMissingOrEditedLicenseIsRefused()
        Dim bl As New JALVIRIOConsoleBL
        Dim TB, RF, GS, FC, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, x3 As Boolean
        Dim company As String = "Valrabex Systems Inc.", domain, serverID, dbServer, database, x1, x2 As String
        Dim cals As Integer
        Dim paidTill As Date
        ' A fresh GUID name guarantees the file does not exist. The assert after it checks that a
        ' refused license leaves the CAL count at 0.
        Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".xml")
        Assert.False(bl.ParseConsoleLicense(missing, "JALVIRIO Enterprise Managed Console", TB, RF, GS, FC, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, 1, company, domain, serverID, dbServer, database, cals, paidTill, x1, x2, x3, False, ""))
        Assert.Equal(0, cals)
        Dim edited As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".xml")
        ' The file has the expected structure but a made-up Package, so refusal must come from the
        ' package check rather than from the file's shape.
        File.WriteAllText(edited, "<JALVIRIO><Licenses><License product=""JALVIRIO Enterprise Managed Console"" Company=""Valrabex Systems Inc.""><Package>bm90IGEgbGljZW5zZQ==</Package></License></Licenses></JALVIRIO>")
        Assert.False(bl.ParseConsoleLicense(edited, "JALVIRIO Enterprise Managed Console", TB, RF, GS, FC, PWAudit, PWChanger, PWSync, SecureLogin, FormFiller, 1, company, domain, serverID, dbServer, database, cals, paidTill, x1, x2, x3, False, ""))
        ' Running a company against the same refused file must fail as well.
        Assert.False(bl.RunCompany("GalraTro", 1, "Valrabex Systems Inc.", edited, False, ""))
        File.Delete(edited)
    End Sub

    <Fact>
    Public Sub PasscardsOpenOnlyWithTheirMasterPasswordAndTransferUnderTheNewOne()
        Dim bl As New JALVIRIOConsoleBL
        ' The trailing slash is needed because the methods join folder and file name by plain
        ' concatenation, as the expected error message shows.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString) & "/"
        Directory.CreateDirectory(folder)
        ' The passcard stores the SHA-256 hex of its master password, so only "Old1" opens it.
        File.WriteAllText(folder & "bank.rfp", "[Passcard]" & vbLf & "MasterPassword=" & Sha256Hex("Old1") & vbLf & "login=jane" & vbLf)
        Dim validator As New CustomValidator
        Assert.False(bl.ValidateFile(1, validator, folder, "bank.rfp", "Wrong1"))
        Assert.Equal("Can not open file '" & folder & "bank.rfp' Reason: The system cannot find the file specified or invalid Server Master Password.", validator.ErrorMessage)
        Assert.True(bl.ValidateFile(1, New CustomValidator, folder, "bank.rfp", "Old1"))
        ' The transfer re-keys the file under "New1", and the asserts below check that the old
        ' password stops working. The date string is read month first, giving the expected last
        ' write time.
        bl.transferFile(folder, folder, "bank.rfp", "1/2/2025", "Old1", "New1", False, True, True, False, "")
        Assert.True(bl.ValidateFile(1, New CustomValidator, folder, "bank.rfp", "New1"))
        Assert.False(bl.ValidateFile(1, New CustomValidator, folder, "bank.rfp", "Old1"))
        Assert.Equal(New Date(2025, 1, 2), File.GetLastWriteTime(folder & "bank.rfp"))
    End Sub

    <Fact>
    Public Sub MasterPasswordIsRecoveredFromTheNewestEnpFile()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString) & "/"
        Directory.CreateDirectory(folder)
        ' The private key is saved as XML encrypted under "KeyPass1". The enp file, named
        ' company-user_number, holds the master password RSA-encrypted with OAEP padding and
        ' Base64-encoded.
        Using rsa As New Security.Cryptography.RSACryptoServiceProvider(1024)
            File.WriteAllText(folder & "pvt.rfk", CALRAZO.Encryption.Encrypt(rsa.ToXmlString(True), "KeyPass1"))
            File.WriteAllText(folder & "acme-jane_1.enp", Convert.ToBase64String(rsa.Encrypt(Text.Encoding.UTF8.GetBytes("JaneMP1"), True)))
        End Using
        Dim sbMP As New Text.StringBuilder
        Dim rf As New RFLib
        rf.RecoverUserPassword(folder, "acme", folder & "pvt.rfk", "KeyPass1", "jane", sbMP, False, "")
        Assert.Equal("JaneMP1", sbMP.ToString)
        ' The same builder is reused, so the empty result also shows that a wrong key password
        ' clears what was recovered before.
        rf.RecoverUserPassword(folder, "acme", folder & "pvt.rfk", "WrongPass", "jane", sbMP, False, "")
        Assert.Equal("", sbMP.ToString)
    End Sub

    Private Shared Function Sha256Hex(ByVal value As String) As String
        Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
            ' BitConverter yields dash-separated uppercase pairs, and removing the dashes gives
            ' the plain hex stored in the passcard.
            Return BitConverter.ToString(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(value))).Replace("-", "")
        End Using
    End Function

    <Fact>
    Public Sub GSStatusWritesReachTheUserAndTheGuidCheck()
        Dim bl As New JALVIRIOConsoleBL
        Dim guid As String = System.Guid.NewGuid.ToString
        ' The first write records the GUID under 7. The second write's text is what the user's
        ' GSStatus column must hold.
        bl.updGSStatus("1", 7, 1, 1, guid, False, "")
        bl.updGSStatus("1", -4, 1, 4, "getGSJobList", False, "")
        Assert.True(bl.findGSDistGUID(1, "1", 7, guid))
        ' The GUID check matches only the id it was written under, so 8 fails.
        Assert.False(bl.findGSDistGUID(1, "1", 8, guid))
        Assert.Equal("getGSJobList", New DataAccess().JALVIRIOUser("Status", 1, 1).Tables(0).Rows(0)("GSStatus"))
    End Sub

    <Fact>
    Public Sub SingleChoiceListsShowTheSavedItemAndAFilesHistoryIsItsOwn()
        Dim bl As New JALVIRIOConsoleBL
        bl.updFCFile(0, 1, "Docs/", "history.pdf", "", "", 2, "", 1, "", "")
        Dim fcid As Integer = bl.selFCFile(0, 1, "").Tables(0).Select("FileName = 'history.pdf'")(0)("FCID")
        Dim types As New DropDownList
        bl.loadChildObject(1, types, "FCFile_FileType", fcid, "")
        ' The type list starts with a "0" item and selects the saved type 2.
        Assert.Equal("0", types.Items(0).Value)
        Assert.Equal("2", types.SelectedValue)
        ' The history stays empty until a distribution row for this file exists, and then it holds
        ' one row.
        Assert.Equal(0, bl.getSortableData(1, "FCFile_History", "", "ASC", 0, 0, fcid.ToString).Count)
        Call New DataAccess().FCDistribution("INSERT", 1, fcid, "", 1)
        Assert.Equal(1, bl.getSortableData(1, "FCFile_History", "", "ASC", 0, 0, fcid.ToString).Count)
    End Sub

    <Fact>
    Public Sub ArchivedUsersLeaveTheListButAreFoundByNameAndAFilesGroupsFollowTheFilter()
        Dim bl As New JALVIRIOConsoleBL
        bl.updJALVIRIOUser(0, 1, "archived", "Archived", "archived@valrabex.test", "Pw1", "", "", "", "", "", "", "", "", "", "", 0)
        Dim uid As Integer = bl.selJALVIRIOUser(0, 1, "archived").Tables(0).Rows(0)("UID")
        ' The second save fills the date field, which takes the user out of the unfiltered list
        ' while a search by name still finds it.
        bl.updJALVIRIOUser(uid, 1, "archived", "Archived", "archived@valrabex.test", "Pw1", "", "", "", "", "2026-01-01", "", "", "", "", "", 0)
        Assert.Empty(bl.selJALVIRIOUser(0, 1, "").Tables(0).Select("UID = " & uid))
        Assert.Equal(1, bl.selJALVIRIOUser(0, 1, "archived").Tables(0).Rows.Count)
        bl.updJALVIRIOGroup(0, 1, "Filter North", "", "", "", "", "", "", "")
        bl.updJALVIRIOGroup(0, 1, "Filter South", "", "", "", "", "", "", "")
        For Each kind As String In {"User_Group", "RFFile_Group", "FCFile_Group"}
            Dim groups As New CheckBoxList
            ' The filter is a LIKE pattern, so "Filter N%" keeps only the north group in each of
            ' the three list kinds.
            bl.loadChildObject(1, groups, kind, 0, "Filter N%")
            Assert.Equal({"Filter North"}, groups.Items.Cast(Of ListItem).Select(Function(i) i.Text).ToArray)
        Next
    End Sub

    <Fact>
    Public Sub TheDashboardCountsUsersAndGroupsWithNothingOfTheConsolesAssigned()
        ' Company 77 is inserted directly, so its counts involve only the records created here.
        Using connection As New MySqlConnector.MySqlConnection(Configuration.ConfigurationManager.ConnectionStrings("JALVIRIO").ConnectionString)
            connection.Open()
            Call New MySqlConnector.MySqlCommand("INSERT INTO Company (CID, CompanyName) VALUES (77, 'Counted Co')", connection).ExecuteNonQuery()
        End Using
        Dim bl As New JALVIRIOConsoleBL
        bl.updJALVIRIOUser(0, 77, "withjob", "With Job", "withjob@valrabex.test", "Pw1", "", "", "", "", "", "", "", "", "", "", 0)
        bl.updJALVIRIOUser(0, 77, "idle", "Idle", "idle@valrabex.test", "Pw1", "", "", "", "", "", "", "", "", "", "", 0)
        bl.updGSJob(0, 77, "Counted Job", "", 0, "", 0, 1, "job", "", 0, "", "")
        Dim jid As String = bl.selGSJob(0, 77, "").Tables(0).Rows(0)("JID").ToString
        bl.updJALVIRIOGroup(0, 77, "Job Group", "", "", "", "", jid, "", bl.selJALVIRIOUser(0, 77, "withjob").Tables(0).Rows(0)("UID").ToString)
        bl.updJALVIRIOGroup(0, 77, "Empty Group", "", "", "", "", "", "", "")
        ' Only "withjob" reaches a job, through Job Group. With GS counted, "idle" is the one
        ' unassigned user and Empty Group the one unassigned group.
        Dim galratro As DataRow = bl.selJALVIRIOConsoleSummary(77, True, True).Tables(0).Rows(0)
        Assert.Equal(1, CInt(galratro("UserIssueCount")))
        Assert.Equal(1, CInt(galratro("GroupIssueCount")))
        ' Without GS, the job no longer counts as an assignment, so both users are reported while
        ' the group count stays at 1.
        Dim roboForm As DataRow = bl.selJALVIRIOConsoleSummary(77, True, False).Tables(0).Rows(0)
        Assert.Equal(2, CInt(roboForm("UserIssueCount")))
        Assert.Equal(1, CInt(roboForm("GroupIssueCount")))
        Assert.Equal(1, CInt(bl.selJALVIRIOConsoleSummary(77, False, False).Tables(0).Rows(0)("UserIssueCount")))
    End Sub

End Class
