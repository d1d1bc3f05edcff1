Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml
Imports Xunit

''' <summary>
''' The installer's wizard, through its own members (private, so called by name). ./dev.sh test runs
''' these from a laid-out installer package, in the runner's own application domain, so that the
''' wizard's folder is the package's, as when it runs.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new test object per test, so each test gets its own wizard, released in
    ''' Dispose.
    ''' </summary>
    Private ReadOnly wizard As New ConsoleInstall.Wizard
    ''' <summary>
    ''' Unique per test and ending in a forward slash, so file paths are appended by plain
    ''' concatenation.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "ConsoleInstall.Tests." & Guid.NewGuid().ToString("N")) & "/"

    ''' <summary>
    ''' Invokes a wizard method by name, public or not; the arguments must match its parameters, and
    ''' exceptions arrive wrapped in TargetInvocationException.
    ''' </summary>
    Private Function [Call](ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(ConsoleInstall.Wizard).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(wizard, args)
    End Function

    ''' <summary>A field, or a control (its WithEvents property).</summary>
    Private Function Field(ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim member As FieldInfo = GetType(ConsoleInstall.Wizard).GetField(name, flags)
        If member IsNot Nothing Then Return member.GetValue(wizard)
        ' A name that is neither a field nor a property makes GetProperty return Nothing, and the
        ' call then fails with NullReferenceException.
        Return GetType(ConsoleInstall.Wizard).GetProperty(name, flags).GetValue(wizard)
    End Function

    Private Function Box(ByVal name As String) As Control
        ' Only for members that hold controls; any other value makes the cast throw.
        Return CType(Field(name), Control)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The folder is removed recursively only when a test created it.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        wizard.Dispose()
    End Sub

    <Fact>
    Public Sub TheSitesWebConfigIsRewrittenWithTheWizardsValues()
        ' updateXML rewrites the file in place, so the packaged Web.config is copied under the
        ' test folder first.
        Directory.CreateDirectory(folder & "Web")
        File.Copy(Path.Combine(AppContext.BaseDirectory, "Web/Web.config"), folder & "Web/Web.config")
        Box("txtFolder").Text = folder
        Box("txtADServer").Text = "dc1.valrabex.test/DC=valrabex,DC=test"
        Box("txtADUserName").Text = "VALRABEX\installer"
        Box("txtRFOnlineAPI").Text = "https://rf.valrabex.test"
        Box("txtGSOnlineAPI").Text = "https://console.valrabex.test/API/"
        Box("txtRFDebugMode").Text = "1"
        Box("txtSMTPFrom").Text = "it@valrabex.test"
        Box("txtSMTPHost").Text = "mail.valrabex.test"
        ' The database isn't there, but its connection string is set all the same.
        Assert.False(CBool([Call]("validateSQLServer", "127.0.0.1,1", "JALVIRIO", "sa", "Secret1")))
        ' The connection string asserted below comes from the validateSQLServer call, so updateXML
        ' runs after it and after the text boxes are filled.
        [Call]("updateXML", folder & "Web/Web.config", "JALVIRIOWeb")

        Dim config As New XmlDocument
        config.Load(folder & "Web/Web.config")
        Assert.Equal("server=127.0.0.1,1;database=JALVIRIO;User ID=sa;Password=Secret1;Integrated Security=false", config.SelectSingleNode("//connectionStrings/add[@name='JALVIRIO']/@connectionString").Value)
        Assert.Equal("LDAP://dc1.valrabex.test/DC=valrabex,DC=test", config.SelectSingleNode("//connectionStrings/add[@name='ADServer']/@connectionString").Value)
        Assert.Equal("https://console.valrabex.test/API/", config.SelectSingleNode("//appSettings/add[@key='GSOnlineAPI']/@value").Value)
        Assert.Equal("1", config.SelectSingleNode("//appSettings/add[@key='DebugMode']/@value").Value)
        ' DebugLocation is the folder followed by Web and a backslash, even though the folder
        ' itself ends in a forward slash.
        Assert.Equal(folder & "Web\", config.SelectSingleNode("//appSettings/add[@key='DebugLocation']/@value").Value)
        Assert.Equal("mail.valrabex.test", config.SelectSingleNode("//smtp/network/@host").Value)
        Assert.Equal("VALRABEX\installer", config.SelectSingleNode("//membership/providers/add/@connectionUsername").Value)
    End Sub

    <Fact>
    Public Sub TheShippedConfigGivesTheSettingsInTheOrderTheyAreRead()
        ' parseInput loads the wizard's fields from the packaged config; the expected values are
        ' the ones that file ships with.
        [Call]("parseInput", Path.Combine(AppContext.BaseDirectory, "ConsoleInstall.exe.config"))
        Assert.Equal("Registry", Field("strGSPolicySource"))
        Assert.Equal("127.0.0.1,14330", Field("strServerName"))
        ' The boxed value must be an Integer to equal 3600000, so the interval is stored as a
        ' number and not as text.
        Assert.Equal(3600000, Field("intTimerInterval"))
        Assert.Equal("http://127.0.0.1:8080/API/", Field("strGSOnlineAPI"))
        Assert.Equal("Valrabex Management Console", Field("strWebsite"))
        Assert.Equal("LDAP://127.0.0.1/DC=valrabex,DC=test", Field("strADServer"))
        ' An unset SMTP password reads back as an empty string rather than Nothing.
        Assert.Equal("", Field("strSMTPPassword"))
    End Sub

    <Fact>
    Public Sub FolderNamesEndInASeparatorAndMustBeFullPaths()
        ' A separator is added only when missing: "C:\Console" gains a backslash, while
        ' "/opt/console/" comes back unchanged.
        Assert.Equal("C:\Console\", [Call]("updateFolderName", "C:\Console"))
        Assert.Equal("/opt/console/", [Call]("updateFolderName", "/opt/console/"))
        ' The argument array is built explicitly so that Nothing reaches the method as one
        ' argument and not as a null ParamArray; the result is then an empty string.
        Assert.Equal("", [Call]("updateFolderName", New Object() {Nothing}))
        Assert.True(CBool([Call]("validateFolder", folder)))
        Assert.False(CBool([Call]("validateFolder", "")))
        ' A relative path fails validation and leaves a message asking for a full path in strErr.
        Assert.False(CBool([Call]("validateFolder", "console\")))
        Assert.Contains("full path", CStr(Field("strErr")))
    End Sub

    <Fact>
    Public Sub DeletingFilesLeavesSubfoldersUnlessAskedAndAMissingFolderIsNoError()
        Directory.CreateDirectory(folder & "Web/bin")
        File.WriteAllText(folder & "ReadMe.txt", "")
        File.WriteAllText(folder & "Web/bin/site.dll", "")
        ' With the fourth argument False, only top-level files go; True also clears subfolders and
        ' leaves the folder empty.
        Assert.True(CBool([Call]("deleteFiles", folder, "*.*", True, False)))
        Assert.False(File.Exists(folder & "ReadMe.txt"))
        Assert.True(File.Exists(folder & "Web/bin/site.dll"))
        Assert.True(CBool([Call]("deleteFiles", folder, "*.*", True, True)))
        Assert.Empty(Directory.GetFileSystemEntries(folder))
        ' A folder that does not exist still returns True.
        Assert.True(CBool([Call]("deleteFiles", folder & "RFService/", "*.*", True, True)))
    End Sub

    ''' <summary>
    ''' An install through the wizard's pages' fields, against the hosts' stand-ins: IIS's and the services'
    ''' in this test's folder, and the SQL Server stand-in that ./dev.sh test starts (SQLSERVER_STORE).
    ''' </summary>
    Private Function Install(ByVal database As String) As Boolean
        ' Both variables point the IIS and service stores at this test's folder and are set before
        ' runInstall reads them.
        Environment.SetEnvironmentVariable("WEBADMIN_STORE", folder)
        Environment.SetEnvironmentVariable("SERVICES_STORE", folder)
        ' buildTabs fills ddlServerName, which must then hold at least two items for the next
        ' lines.
        [Call]("buildTabs")
        Dim servers As ComboBox = CType(Field("ddlServerName"), ComboBox)
        servers.Text = CStr(servers.Items(1))
        CType(Field("chkGalraTro"), CheckBox).Checked = True
        Box("txtFolder").Text = folder & "Console"
        Box("txtCID").Text = "1"
        Box("txtDatabaseName").Text = database
        Box("txtUserID").Text = "sa"
        Box("txtPassword").Text = "Secret1"
        Box("ddlWebsite").Text = "Install Test"
        Box("ddlAppPool").Text = "InstallTestPool"
        ' On failure runInstall returns False and leaves the failing step's message in strErr.
        Return CBool([Call]("runInstall"))
    End Function

    Private Function Databases() As String()
        ' The server lists its databases one per line in databases.txt.
        Return File.ReadAllLines(Path.Combine(Environment.GetEnvironmentVariable("SQLSERVER_STORE"), "databases.txt"))
    End Function

    <Fact>
    Public Sub AnInstallCreatesTheDatabaseThePoolAndTheSiteAndStopsAtTheServiceRegistration()
        ' A unique database name keeps runs from colliding on the shared server.
        Dim database As String = "JALVIRIO_" & Guid.NewGuid().ToString("N")
        ' The install is expected to fail at service registration; the database, pool, site and
        ' service config made before that step remain for the checks below.
        Assert.False(Install(database))
        Assert.Contains("InstallUtil.exe", CStr(Field("strErr")))
        Assert.Contains(database, Databases())
        Using manager As New Microsoft.Web.Administration.ServerManager
            Assert.NotNull(manager.ApplicationPools("InstallTestPool"))
            Assert.Equal("InstallTestPool", manager.Sites.Single(Function(s) s.Name = "Install Test").Applications(0).ApplicationPoolName)
        End Using
        ' The service's config receives the chosen database name.
        Assert.Contains("database=" & database & ";", File.ReadAllText(folder & "Console/Service/JALVIRIOService.exe.config"))
    End Sub

    <Fact>
    Public Sub AnUninstallRemovesTheServiceTheSiteThePoolTheDatabaseAndTheFiles()
        Dim database As String = "JALVIRIO_" & Guid.NewGuid().ToString("N")
        Install(database)
        ' Tab-separated name, path and state make the service appear registered and running, so
        ' runUninstall has one to remove.
        File.WriteAllText(folder & "services.txt", "JALVIRIOConsole" & vbTab & folder & "Console/Service/JALVIRIOService.exe" & vbTab & "Running")
        ' /uninstall is a run of its own, which begins with no error.
        GetType(ConsoleInstall.Wizard).GetField("strErr", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(wizard, "")
        ' strErr is passed as the assertion message so that a failure shows its cause.
        Assert.True(CBool([Call]("runUninstall")), CStr(Field("strErr")))
        ' Removing the service empties services.txt.
        Assert.Equal("", File.ReadAllText(folder & "services.txt"))
        Assert.DoesNotContain(database, Databases())
        Using manager As New Microsoft.Web.Administration.ServerManager
            Assert.Null(manager.ApplicationPools("InstallTestPool"))
            Assert.Empty(manager.Sites)
        End Using
        Assert.False(Directory.Exists(folder & "Console"))
    End Sub

    <Fact>
    Public Sub PoliciesNeedACompanyAndAnAddressOnlyForGalraTro()
        ' With GalraTro unchecked, validation passes without a company ID and the policy source is
        ' Registry.
        CType(Field("chkGalraTro"), CheckBox).Checked = False
        Assert.True(CBool([Call]("validatePolicies")))
        Assert.Equal("Registry", Field("strGSPolicySource"))
        CType(Field("chkGalraTro"), CheckBox).Checked = True
        CType(Field("radGroupPolicy"), RadioButton).Checked = True
        Box("txtCID").Text = ""
        Box("txtGSOnlineAPI").Text = "http://console.example/API/"
        ' With GalraTro checked, an empty company ID fails even when an API address is given.
        Assert.False(CBool([Call]("validatePolicies")))
        Box("txtCID").Text = "1"
        Assert.True(CBool([Call]("validatePolicies")))
        Assert.Equal("GroupPolicy", Field("strGSPolicySource"))
        Assert.Equal("LDAP://dc1/DC=x", [Call]("FormatADServer", [Call]("FormatADServer", "dc1/DC=x")))
    End Sub

End Class
