' Runs the installer wizard's install and uninstall passes and its prerequisite check. On load,
' command-line switches choose uninstall or debug tracing, downloaded files are unblocked and the
' tabs are built; an uninstall then runs at once and jumps to the last page. runInstall backs up
' the license and config files and validates the entered settings. It then stops the services, web
' site and application pool, rewrites registry, files, database and config, and recreates and
' starts the pool, site and Windows service. runUninstall tears down the same resources. Every
' step reports failure by appending to the shared strErr text, which decides each return value and
' is shown by displayErr; dt holds the prerequisite rows that LoadEnvironment creates and
' ValidateEnvironment marks by row index.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq
Imports System.Management
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.ServiceProcess

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.Compression
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Configuration.Install
Imports ConsoleInstall.FileUtility.DirectoryInfoExtensions
Imports CALRAZO.Common
Imports Microsoft.Win32
Imports Microsoft.Web.Administration

Partial Public Class Wizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the command line, prepares the form and, when asked, runs the uninstall right away.
    ''' Any exception is caught and appended to strErr, and displayErr runs in every case through
    ''' Finally.
    ''' </summary>
    Private Sub Wizard_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim strManage As String = ""
        Dim boolUninstall As Boolean = False
        Dim i As Integer

        Try 'main

            If My.Application.CommandLineArgs.Count > 0 Then
                ' Each argument is checked on its own and matched exactly, case included. Example:
                ' "/uninstall /DebugMode /x" sets both flags and adds one warning for "/x";
                ' because strErr is then non-empty, the uninstall below is skipped.
                For i = 0 To (My.Application.CommandLineArgs.Count - 1)
                    strManage = My.Application.CommandLineArgs.Item(i)
                    Select Case strManage
                        Case "/uninstall"
                            boolUninstall = True
                        Case "/DebugMode"
                            boolDebug = True
                        Case Else
                            strErr += vbNewLine & "An invalid Command Line Argument ( " & strManage & " ) has been found and ignored."
                    End Select
                Next 'CommandLineArgs
            End If ' CommandLineArgs.Count > 0

            trace(" ", boolDebug, strDebugLocation)
            trace("Wizard_Load - " & strVersion & " | boolDebug: " & boolDebug & " | boolUninstall: " & boolUninstall & " | strErr: " & strErr, boolDebug, strDebugLocation)

            '-------------------------------------------------------------------
            'MAIN FORM
            '-------------------------------------------------------------------
            Me.Text = "Valrabex Management Console Installer (" & strVersion & ")"
            'TabControl Setup
            prgInstall.Maximum = tabWizard.TabCount - 1
            lblHeader.Text = ""
            lblHeader.ForeColor = Color.Blue

            'Unblock downloaded files in Windows 8, 8.1 and Server 2008 R2 or higher
            'https://blogs.msdn.microsoft.com/delay/p/unblockingdownloadedfile/
            'https://trinet.codeplex.com/wikipage?title=Trinet%20Library
            Call Unblock(New IO.DirectoryInfo(strDebugLocation))
            ' strDebugLocation is joined directly to the subfolder names, so it must end with a
            ' path separator; for example "C:\Setup\" gives "C:\Setup\Service\".
            Call Unblock(New IO.DirectoryInfo(strDebugLocation & "Service\"))
            Call Unblock(New IO.DirectoryInfo(strDebugLocation & "Web\bin\"))

            ' The tabs are built before the uninstall path below selects the last tab page.
            buildTabs()
            'Running uninstall from file menu or Launching Install
            If strErr = "" And boolUninstall Then
                ' On failure only the completion labels are changed to the failure text; the
                ' success block below runs only if strErr is still empty afterwards.
                If Not runUninstall() Then
                    MsgBox("Setup is unable to remove The Valrabex Management Console Server; please check your permissions and try again.", Nothing, Nothing)
                    lblCompleteHeader.Text = "Uninstall Failed"
                    lblCompleteBody.Text = "Valrabex Management Console Server has NOT been succesfully removed." & vbNewLine & vbNewLine & "Click ""Close"" to exit."
                    trace("runUninstall - Failed - strErr: " & strErr, boolDebug, strDebugLocation)
                End If
                If strErr = "" Then
                    boolCancelTabChange = False
                    ' The last tab is the completion page. boolCancelTabChange is lowered only
                    ' around this programmatic selection and raised again right after.
                    tabWizard.SelectedTab = tabWizard.TabPages.Item(tabWizard.TabCount - 1)
                    boolCancelTabChange = True
                    tabNavigation("Display")
                    lblCompleteHeader.Text = "Uninstall Complete"
                    lblCompleteBody.Text = "Valrabex Management Console Server has been succesfully removed." & vbNewLine & vbNewLine & "Click ""Close"" to exit."
                    trace("runUninstall - Success", boolDebug, strDebugLocation)
                End If
            End If

        Catch ex As Exception
            ' An exception does not stop the form from loading; its message joins any argument
            ' warnings in strErr, and displayErr in Finally shows them together.
            strErr += vbNewLine & ex.Message
        Finally
            displayErr()
        End Try

    End Sub

    ''' <summary>
    ''' Performs the full install and returns True only when strErr is empty at the end. Files and
    ''' config are replaced only after the services, site and pool that use them are stopped, so the
    ''' steps must keep this order. Early Returns still pass through Finally, so the license restore
    ''' and log copy run on every exit.
    ''' </summary>
    Private Function runInstall() As Boolean
        Dim strWebsiteID As String = ""
        ' Starts True and is cleared if any of the three backup copies throws; it is only traced
        ' in Finally.
        Dim boolBackupLicense As Boolean = True
        Dim strInstallPath As String
        trace(" ", boolDebug, strDebugLocation)
        trace("runInstall", boolDebug, strDebugLocation)

        Call getConfirmation()
        trace(" strConfirm: " & vbNewLine & strConfirm, boolDebug, strDebugLocation)

        boolInstallRunning = True
        txtConfirm.Text = " ---------- " & vbNewLine & txtConfirm.Text
        ' StartupPath has no trailing separator, so one is added. For example "C:\Setup" gives
        ' "C:\Setup\JALVIRIOConsoleLicense.xml" below.
        strInstallPath = System.Windows.Forms.Application.StartupPath & "\"

        Try
            ' Set before any work. Only an exception caught below turns it off again; early
            ' Returns leave it True.
            boolAutoClose = True 'turn on the button change

            ' The folder text is replaced with updateFolderName's result before any use, and later
            ' paths are built by appending names such as "Web\" directly to it.
            txtFolder.Text = updateFolderName(txtFolder.Text)

            If Not createFolder(txtFolder.Text) Then
                Return False
            End If

            ' A False result from deleteFiles ends the install before anything is backed up or
            ' stopped.
            If Not deleteFiles(txtFolder.Text, "*.*", True, False) Then
                Return False
            End If

            'Backup License File in case it is corrupted in the deletion of binaries above.
            Try
                trace(" Copy - " & txtFolder.Text & "Web\JALVIRIOConsoleLicense.xml | " & strInstallPath & "JALVIRIOConsoleLicense.xml", boolDebug, strDebugLocation)
                ' The three copies share one Try, so if the license file is missing the two config
                ' backups are skipped as well and boolBackupLicense becomes False. The True
                ' argument overwrites copies left in the startup folder by an earlier run.
                File.Copy(txtFolder.Text & "Web\JALVIRIOConsoleLicense.xml", strInstallPath & "JALVIRIOConsoleLicense.xml", True)

                'Backup webconfig and service.config if it is configured.
                File.Copy(txtFolder.Text & "Web\Web.config", strInstallPath & "Web.config", True)
                File.Copy(txtFolder.Text & "Service\JALVIRIOService.exe.config", strInstallPath & "JALVIRIOService.exe.config", True)
            Catch ex As Exception
                trace("  boolBackupLicense - False", boolDebug, strDebugLocation)
                boolBackupLicense = False
            End Try

            ' And (not AndAlso) evaluates every validator, so all of them run and each can add its
            ' own message to strErr even after an earlier one fails. tempDB always exists on SQL
            ' Server, so this call tests only the server and credentials; the target database may
            ' not exist yet.
            If validateConsoleType() And validateFolder(txtFolder.Text) And validatePolicies() And
               validateSQLServer(ddlServerName.Text, "tempDB", txtUserID.Text, txtPassword.Text) And
               validateURL(txtRFOnlineAPI.Text) Then

                '----------------------------------------------------------------------------------------------------------------------
                'Stop Service, Web Site, Application Pool, SQL, and other resources we will be deleting or overwriting
                '----------------------------------------------------------------------------------------------------------------------
                saveSettings()

                ' All three service names are stopped, covering services left under older names as
                ' well as the current one.
                Call stopService("RoboFormConsole")
                Call stopService("JALVIRIO Service")
                Call stopService("Valrabex Management Console Service")

                ' An empty ID means the site was not found. The value is kept so that a new site
                ' is created later only in that case.
                strWebsiteID = GetWebsiteID(ddlWebsite.Text)
                If strWebsiteID <> "" Then Call stopWebsite(strWebsiteID)

                If Not RunAppPoolCommand("localhost", "stop", ddlAppPool.Text) Then
                    'We aren't clearing strErr so we exit without overwriting which would cause problems.
                    Return False
                End If

                '----------------------------------------------------------------------------------------------------------------------
                'Registry Updates
                '----------------------------------------------------------------------------------------------------------------------
                trace(" strGSPolicySource: " & strGSPolicySource, boolDebug, strDebugLocation)
                ' GroupPolicy needs no registry work here; Registry clears old values before
                ' writing new ones; any other source stops the install with a message.
                Select Case strGSPolicySource
                    Case "GroupPolicy"
                    Case "Registry"

                        If Not cleanRegistry() Then
                            Return False
                        End If

                        createRegistryValues()
                    Case Else
                        strErr += (vbNewLine & "This option not configured; please notify your system administrator.")
                        Return False
                End Select

                'Delete Files from previous install
                If Not deleteFiles(txtFolder.Text & "Web\", "*.*", True, True) Or
                        Not deleteFiles(txtFolder.Text & "RFService\", "*.*", True, True) Or
                        Not deleteFiles(txtFolder.Text & "Service\", "*.*", True, True) Then

                    ' Or evaluates all three calls, so every folder is attempted before this
                    ' Return is decided.
                    Return False 'Locked files in debug mode do not pass
                End If

                ' Directory.Delete without the recursive flag removes only an empty folder, which
                ' is why it follows the emptying above.
                If Directory.Exists(txtFolder.Text & "RFService\") Then Directory.Delete(txtFolder.Text & "RFService\")

                'Replace deleted files
                Try
                    ' Copies the setup folder into the install folder with overwrite. A failure in
                    ' any of these three steps is reported as one permission message naming the
                    ' source and destination.
                    CopyDirectory(strInstallPath, txtFolder.Text, True)
                    ' CopyDirectory deletes all files, then adds them back.  This deletes RoboForm
                    Call deleteFiles(txtFolder.Text, "*.*", True, False)
                    File.Copy(strInstallPath & "ReadMe.txt", txtFolder.Text & "ReadMe.txt", True)
                Catch ex As Exception
                    strErr += vbNewLine & "Unable to copy files. Please check permissions and try again. " & vbNewLine & " Source: " & strInstallPath & vbNewLine & " Dest:   " & txtFolder.Text
                    Return False
                End Try


                ' Database, config, pool, site and service work runs only while no error has been
                ' recorded.
                If strErr = "" Then
                    'Create and/or Update Database
                    If Not validateSQLServer(ddlServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text) Then
                        strErr = "" ' This is necessary to ignore the error in validateSQLServer.
                        createSQLDatabase(ddlServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)
                    Else
                        updateSQLDatabase(ddlServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)
                    End If 'validateSQLServer

                    'Configure Web.Config
                    updateXML(txtFolder.Text & "Web\Web.config", "JALVIRIOWeb")
                    updateXML(txtFolder.Text & "Service\JALVIRIOService.exe.config", "JALVIRIOService")


                    'Create Web Server Application Pool
                    createAppPool("localhost", ddlAppPool.Text)
                    ' The pool is created and then started. A start failure ends the install
                    ' before the site and service are set up.
                    If Not RunAppPoolCommand("localhost", "start", ddlAppPool.Text) Then
                        Return False
                    End If

                    'Create Web Site
                    If strWebsiteID = "" Then
                        ' The site is created only when none was found at the start, pointing at
                        ' the Web subfolder. Its ID is read back so startWebsite below has one in
                        ' both cases.
                        createWebsite(ddlWebsite.Text, txtFolder.Text & "Web\")
                        strWebsiteID = GetWebsiteID(ddlWebsite.Text)
                    End If
                    'Manually start the web site, for new installations.
                    Call startWebsite(strWebsiteID)

                    'Install Service
                    deleteService("RoboFormConsole", txtFolder.Text & "RFService\RFConsoleService.exe")
                    ' Services under the older names and the current name are removed before the
                    ' current one is created, so the name is free when createService registers it.
                    deleteService("JALVIRIO Service", txtFolder.Text & "Service\JALVIRIOService.exe")
                    deleteService("Valrabex Management Console Service", txtFolder.Text & "Service\JALVIRIOService.exe")

                    createService("Valrabex Management Console Service", txtFolder.Text & "Service\JALVIRIOService.exe", "Valrabex Management Console Service")

                    'Start Service
                    startService("Valrabex Management Console Service")
                End If 'strErr = ""

                trace(" Copy - " & strInstallPath & "ConsoleInstall.exe.config | " & txtFolder.Text & "ConsoleInstall.exe.config", boolDebug, strDebugLocation)
                ' This copy runs whenever validation passed, even if a later step in the block
                ' above recorded an error.
                File.Copy(strInstallPath & "ConsoleInstall.exe.config", txtFolder.Text & "ConsoleInstall.exe.config", True)
            End If

        Catch ex As Exception
            ' The exception text goes into strErr and boolAutoClose is turned off; the non-empty
            ' strErr makes the return below False.
            strErr += vbNewLine & ex.Message
            boolAutoClose = False 'turn off the button change
        Finally
            displayErr()
            ' Clearing the flag in Finally resets it on every exit, including early Returns and
            ' exceptions.
            boolInstallRunning = False
            txtInstallLog.Text = txtConfirm.Text

            trace(" boolBackupLicense: " & boolBackupLicense, boolDebug, strDebugLocation)

            ' The backup taken before the binaries were deleted is copied back into Web whenever
            ' it exists in the startup folder. This also happens after a failed install.
            If File.Exists(strInstallPath & "JALVIRIOConsoleLicense.xml") Then
                trace(" Copy - " & strInstallPath & "JALVIRIOConsoleLicense.xml | " & txtFolder.Text & "Web\JALVIRIOConsoleLicense.xml", boolDebug, strDebugLocation)
                File.Copy(strInstallPath & "JALVIRIOConsoleLicense.xml", txtFolder.Text & "Web\JALVIRIOConsoleLicense.xml", True)
            End If

            trace(" Copy - " & strInstallPath & "JALVIRIOConsole.log | " & txtFolder.Text & "JALVIRIOConsole.log", boolDebug, strDebugLocation)
            ' The setup folder's log file is copied into the install folder on every exit.
            File.Copy(strInstallPath & "JALVIRIOConsole.log", txtFolder.Text & "JALVIRIOConsole.log", True)

        End Try

        'Return status
        Return IIf(strErr = "", True, False)
    End Function


    ''' <summary>
    ''' Removes services, site, application pool, registry values, database and files, and returns
    ''' True only when strErr ends empty. Services and the pool are stopped before they are deleted
    ''' and before the files are removed, so nothing holds those files open.
    ''' </summary>
    Private Function runUninstall() As Boolean
        Dim strWebsiteID As String = ""
        trace(" ", boolDebug, strDebugLocation)
        trace("runUninstall", boolDebug, strDebugLocation)
        boolAutoClose = True 'turn on the button change

        Try
            Call stopService("RoboFormConsole")
            Call deleteService("RoboFormConsole", txtFolder.Text & "RFService\RFConsoleService.exe")

            Call stopService("JALVIRIOConsole")
            Call deleteService("JALVIRIOConsole", txtFolder.Text & "Service\JALVIRIOService.exe")

            strWebsiteID = GetWebsiteID(ddlWebsite.Text)
            If strWebsiteID <> "" Then Call stopWebsite(strWebsiteID)

            ' If the pool cannot be stopped, the uninstall ends before the pool, registry,
            ' database or files are touched.
            If Not RunAppPoolCommand("localhost", "stop", ddlAppPool.Text) Then
                Return False
            End If

            Call deleteAppPool(ddlAppPool.Text)

            If Not cleanRegistry() Then
                Return False
            End If

            ' The database is dropped only if a connection to it succeeds; any message the check
            ' adds stays in strErr.
            If validateSQLServer(ddlServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text) Then
                deleteSQLDatabase(ddlServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)
            End If 'validateSQLServer

            If Not deleteFiles(txtFolder.Text, "*.*", True, True) Then
                Return False
            End If

            trace(" Exists - " & txtFolder.Text & " | " & Directory.Exists(txtFolder.Text), boolDebug, strDebugLocation)

            If Directory.Exists(txtFolder.Text) Then
                trace(" Delete - " & txtFolder.Text, boolDebug, strDebugLocation)
                ' Directory.Delete without recursion needs an empty folder, which the deleteFiles
                ' call above is there to produce.
                Call Directory.Delete(txtFolder.Text)
            End If

        Catch ex As Exception
            strErr += vbNewLine & ex.Message
            boolAutoClose = False 'turn off the button change
        Finally
            displayErr()
        End Try

        'Return status
        Return IIf(strErr = "", True, False)
    End Function

    '-------------------------------------------------------------------------------------------------------------------
    'Wizard - Prerequsites
    Private Sub LoadEnvironment()
        ' Builds dt's four columns and eight prerequisite rows, all unvalidated, and binds the
        ' table to the grid. Rows must stay in this order because ValidateEnvironment addresses
        ' them by index 0 to 7. Columns are added unconditionally, so this must run once on an
        ' empty table.
        trace(" LoadEnvironment", boolDebug, strDebugLocation)

        ' Define the column headers,create the data columns for the DataTable
        dt.Columns.Add(New DataColumn("ID", Type.GetType("System.Int32")))
        dt.Columns.Add(New DataColumn("EnvOption", Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("Detail", Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("Validated", Type.GetType("System.Boolean")))

        ' Add each row item
        dRow = dt.NewRow()
        ' The string "0" is converted to Int32 by the ID column's type.
        dRow("ID") = "0"
        dRow("EnvOption") = "Operating System"
        dRow("Detail") = "Windows Server 2003 - 2012"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        dRow = dt.NewRow()
        dRow("ID") = "1"
        dRow("EnvOption") = "Database Server"
        dRow("Detail") = "Microsoft SQL Server 2005 - 2014"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        dRow = dt.NewRow()
        dRow("ID") = "2"
        dRow("EnvOption") = "Web Server"
        dRow("Detail") = "Internet Information Services (IIS) 6 or 7 including all IIS 6 Compatibility options"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        dRow = dt.NewRow()
        dRow("ID") = "3"
        dRow("EnvOption") = "Software Framework"
        dRow("Detail") = "Microsoft .NET Framework 4.0"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        dRow = dt.NewRow()
        dRow("ID") = "4"
        dRow("EnvOption") = "Runtime Package"
        dRow("Detail") = "Microsoft Visual C++ 2005 Redistributable"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        dRow = dt.NewRow()
        dRow("ID") = "5"
        dRow("EnvOption") = "Runtime Package"
        dRow("Detail") = "C++ 2005 Redistributable Service Pack 1"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        dRow = dt.NewRow()
        dRow("ID") = "6"
        dRow("EnvOption") = "Runtime Package"
        dRow("Detail") = "C++ 2005 Redistributable Package ATL Security Update (x86, x64, or IA64)"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        dRow = dt.NewRow()
        dRow("ID") = "7"
        dRow("EnvOption") = "Runtime Package"
        dRow("Detail") = "URL Rewrite 2.0"
        dRow("Validated") = False
        dt.Rows.Add(dRow)

        ' Column 0 is hidden to keep the ID out of view; ValidateEnvironment hides it again after
        ' its refresh.
        dgvEnvironment.DataSource = dt ' bind the datatable to the dataGridView
        dgvEnvironment.Columns(0).Visible = False

    End Sub

    ''' <summary>
    ''' Marks each row of dt that this machine satisfies and returns True only when all eight rows
    ''' are marked. Checks only ever set rows to True, so a row marked by an earlier call stays
    ''' marked.
    ''' </summary>
    Private Function ValidateEnvironment() As Boolean
        Dim v
        trace(" ValidateEnvironment", boolDebug, strDebugLocation)
        Dim boolValid As Boolean = True

        'Operating System
        trace("   Operating System - " & System.Environment.OSVersion.ToString, boolDebug, strDebugLocation)

        ' Accepts Windows version 5.2 or any 6.x up to 6.3. For example, 6.1 passes, while 10.0
        ' fails both tests.
        If (System.Environment.OSVersion.Version.Major = 5 And System.Environment.OSVersion.Version.Minor = 2) Or
                (System.Environment.OSVersion.Version.Major = 6 And System.Environment.OSVersion.Version.Minor <= 3) Then
            dt.Rows(0).Item("Validated") = True
        End If

        'Database Server: SQL Server 2005-2014 (Express, Standard or Enterprise) Name of the SQL Server you will be using (may be a named instance) You must have local administrator rights on this server and SA or SysAdmin Rights on the SQL Server
        trace("   Database Server - " & System.Environment.MachineName, boolDebug, strDebugLocation)

        ' Row 1 passes if any listed SQL Server name starts with this machine's name, for example
        ' machine "SRV01" and item "SRV01\SQLEXPRESS". The placeholder entry is left out of the
        ' trace only.
        For Each v In ddlServerName.Items
            If Mid(v, 1, Len(System.Environment.MachineName)) = System.Environment.MachineName Then
                dt.Rows(1).Item("Validated") = True
            End If

            If v <> " - Please select a SQL Server - " Then
                trace("   - SQL: " & v, boolDebug, strDebugLocation)
            End If
        Next

        'Web Server: IIS/ IIS 6 Compatibility options
        trace("   Web Server", boolDebug, strDebugLocation)
        Dim fvi As FileVersionInfo
        ' IIS is detected through inetinfo.exe under the system directory; major version 6 passes
        ' outright.
        If File.Exists(System.Environment.SystemDirectory & "\inetsrv\inetinfo.exe") Then
            fvi = FileVersionInfo.GetVersionInfo(System.Environment.SystemDirectory & "\inetsrv\inetinfo.exe")
            trace("   - " & fvi.ProductVersion, boolDebug, strDebugLocation)

            If fvi.ProductMajorPart = 6 Then
                dt.Rows(2).Item("Validated") = True
                trace("   - IIS 6 installed", boolDebug, strDebugLocation)

            ElseIf fvi.ProductMajorPart > 6 Then
                'https://msdn.microsoft.com/en-us/library/windows/desktop/aa380064(v=vs.85).aspx
                Dim key As RegistryKey
                ' For IIS 7 or later, the row passes only if the InetStp Components key reports
                ' the legacy snap-in, WMI compatibility and ADSI compatibility values together.
                key = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\InetStp\Components", False)
                If key.GetValue("LegacySnapin") And key.GetValue("WMICompatibility") And key.GetValue("ADSICompatibility") Then
                    dt.Rows(2).Item("Validated") = True
                    trace("   - IIS 6 compatability installed", boolDebug, strDebugLocation)
                End If
            End If

        Else
            trace("   - IIS (or IIS 6 compatability) not installed", boolDebug, strDebugLocation)
        End If

        'Software Framework:
        'https://msdn.microsoft.com/en-us/library/ms994434(v=msdn.10).aspx
        trace("   Software Framework", boolDebug, strDebugLocation)

        Try
            'Verify that .NET is registered in IIS.
            Using serverManager As New ServerManager()
                ' The lambda has no Return for other versions and so yields False; Any is
                ' therefore True only when some pool uses v4.0. If ServerManager cannot be created
                ' or read, the Catch leaves the row unvalidated.
                dt.Rows(3).Item("Validated") = serverManager.ApplicationPools.Any(
                Function(ap)
                    If ap.ManagedRuntimeVersion = "v4.0" Then
                        Return True
                    End If
                End Function)

                If dt.Rows(3).Item("Validated") Then
                    trace("   - .NET registered in IIS", boolDebug, strDebugLocation)
                Else
                    trace("   - IIS not installed, or .NET not registered in IIS", boolDebug, strDebugLocation)
                End If

            End Using
        Catch ex As Exception
            trace("   - IIS not installed, or .NET not registered in IIS", boolDebug, strDebugLocation)
        End Try
        'Reporting / Runtime Package: Full Install, Microsoft Visual C++ Runtime Redistributable (x86.exe)
        '    HKey_Classes_Roots\Installer\Products Lists .NET and Visual C++ installed on system
        '    Look for DisplayName and verify component and version.
        trace("   Reporting / Runtime Package", boolDebug, strDebugLocation)
        ' Each product under Installer\Products is matched by its ProductName prefix. One Visual
        ' C++ 2005 or 2008 redistributable product sets rows 4, 5 and 6 together, and URL Rewrite
        ' Module 2 sets row 7.
        Using rkeyInstaller As RegistryKey = Registry.ClassesRoot.OpenSubKey("Installer\Products")
            Dim sApplnMatch As String

            For Each sInstalledApplication As String In rkeyInstaller.GetSubKeyNames
                Using rkeyApplication As RegistryKey = rkeyInstaller.OpenSubKey(sInstalledApplication)
                    sApplnMatch = "Microsoft Visual C++"
                    If Mid(rkeyApplication.GetValue("ProductName"), 1, Len(sApplnMatch)) = sApplnMatch Then
                        'Microsoft Visual C++ 2005 Redistributable - x64 8.0.61001
                        sApplnMatch = "Microsoft Visual C++ 2008 Redistributable"
                        If rkeyApplication.GetValue("ProductName") = "Microsoft Visual C++ 2005 Redistributable" Or
                                Mid(rkeyApplication.GetValue("ProductName"), 1, Len(sApplnMatch)) = sApplnMatch Then
                            dt.Rows(4).Item("Validated") = True 'Microsoft Visual C++ 2005 Redistributable
                            dt.Rows(5).Item("Validated") = True 'C++ 2005 Redistributable Service Pack 1
                            dt.Rows(6).Item("Validated") = True 'C++ 2005 Redistributable Package ATL Security Update (x86, x64, or IA64)

                        ElseIf rkeyApplication.GetValue("ProductName") = "Microsoft Visual C++ 2005 Redistributable (x64)" Or
                                 rkeyApplication.GetValue("ProductName") = "Microsoft Visual C++ 2008 Redistributable - x64" Then

                        End If

                        trace("   - ProductName: " & rkeyApplication.GetValue("ProductName"), boolDebug, strDebugLocation)
                    End If
                    sApplnMatch = "IIS URL Rewrite"
                    If Mid(rkeyApplication.GetValue("ProductName"), 1, Len(sApplnMatch)) = sApplnMatch Then
                        If rkeyApplication.GetValue("ProductName") = "IIS URL Rewrite Module 2" Then dt.Rows(7).Item("Validated") = True
                        trace("   - ProductName: " & rkeyApplication.GetValue("ProductName"), boolDebug, strDebugLocation)
                    End If

                End Using 'rkeyApplication
            Next 'sInstalledApplication
        End Using 'rkeyInstaller

        trace("   dgvEnvironment.Refresh", boolDebug, strDebugLocation)
        dgvEnvironment.Refresh()
        ' Column 0 is hidden again after the refresh.
        dgvEnvironment.Columns(0).Visible = False

        'Verify Everything was Validated
        Dim dRow As DataRow
        ' Any single False row makes the whole check fail.
        For Each dRow In dt.Rows
            If dRow("Validated") = False Then boolValid = False
        Next
        trace(" ValidateEnvironment - boolValid: " & boolValid, boolDebug, strDebugLocation)
        Return boolValid
    End Function

    Private Sub lnkPrerequisites_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPrerequisites.LinkClicked
        trace(" LoadEnvironment", boolDebug, strDebugLocation)
        ' Opens the target carried by the clicked link with Process.Start, which hands it to its
        ' default handler, such as the browser for a web address.
        Process.Start(TryCast(e.Link.LinkData, String))
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    'Wizard - Console Type
    Private Function validateConsoleType() As Boolean
        ' At least one of the two console type boxes must be ticked; otherwise a message is added
        ' to strErr and False is returned.
        Dim boolValid As Boolean = True

        If Not chkGalraTro.Checked And Not chkRoboForm.Checked Then
            strErr += (vbNewLine & "You must select at least one Console Type.")
            boolValid = False
        End If

        trace(" validateConsoleType - boolValid: " & boolValid, boolDebug, strDebugLocation)
        Return boolValid
    End Function

    '-------------------------------------------------------------------------------------------------------------------

End Class
