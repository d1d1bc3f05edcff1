' Drives the installer wizard's SQL Server, IIS website, app pool and Windows service steps, and
' fills the wizard's tabs with saved settings. buildTabs loads the settings first, hides the tab
' headers, then fills the dropdowns from the network SQL Server enumeration, the IIS metabase and
' WMI before applying saved values. The IIS helpers use three interfaces side by side:
' ServerManager to create and delete pools and sites, ADSI DirectoryEntry paths for site IDs,
' start/stop and the site's AppPoolId, and the microsoftiisv2 WMI namespace for pool commands and
' the pool list. GetWebsiteID supplies the ID that startWebsite and stopWebsite expect, and
' createWebsite reads the pool name from ddlAppPool.Text, so a pool must be chosen before a site
' is created. Errors meant for the user are appended to the shared strErr.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing


Imports CALRAZO.Common
Imports CALRAZO.Database

Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Configuration.Install
Imports System.Management
Imports System.ServiceProcess

Imports Microsoft.Web.Administration
Imports Microsoft.Win32



Partial Public Class Wizard
   Inherits System.Windows.Forms.Form

#Region " SQL UI "
   ''' <summary>
   ''' Rebuilds the server dropdown from the network enumeration of SQL Server instances, with a
   ''' prompt as item 0 so real servers start at index 1.
   ''' </summary>
   Private Sub loadSQLServerList()
      Dim dt As DataTable = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()

      Dim strServerName As String = ""
      '============================================================================================
      trace("  loadServerList", boolDebug, strDebugLocation)

      ddlServerName.Items.Clear()
      ddlServerName.Items.Add(" - Please select a SQL Server - ")

      ' Columns are walked in table order: the name is started when ServerName is seen and added
      ' only when InstanceName is reached, so one entry is added per row. For example, ServerName
      ' "DB01" with InstanceName "SQLEXPRESS" gives "DB01\SQLEXPRESS".
      For Each dr As DataRow In dt.Rows
         For Each dc As DataColumn In dt.Columns
            If dc.ColumnName = "ServerName" Then
               strServerName = dr(dc)
            ElseIf dc.ColumnName = "InstanceName" Then
               ' A blank instance adds nothing, so a default instance shows as the bare server
               ' name, such as "DB01".
               strServerName = strServerName & IIf(nz(dr(dc), "") = "", "", "\" & dr(dc))

               ddlServerName.Items.Add(strServerName)
            End If
         Next
      Next dr
   End Sub

   Private Sub btnRefreshSQLServer_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshSQLServer.Click
      ' Cleared first so only errors from this refresh are shown; displayErr sits in Finally, so
      ' it runs whether or not the load throws.
      strErr = ""
      '============================================================================================
      Try
         Call loadSQLServerList()
      Catch ex As Exception
         strErr &= vbCrLf & ex.Message
      Finally
         displayErr()
      End Try
   End Sub

#End Region

#Region " Validation Functions "
   ''' <summary>
   ''' An empty value counts as valid, so the API setting may be left blank. A non-empty value must
   ''' be a well-formed absolute URL; otherwise a message is appended to strErr and False is
   ''' returned.
   ''' </summary>
   Private Function validateURL(ByVal strURL As String) As Boolean
      Dim boolReturn As Boolean = True
      '============================================================================================
      If strURL <> "" Then
         boolReturn = IsPathAURL(strURL)

         If boolReturn = False Then
            strErr &= vbCrLf & "RFOnline API must be a valid URL; please confirm your settings."
         End If
      End If
      trace(" validateURL - strURL: " & strURL & " | boolValid: " & CStr(boolReturn), boolDebug, strDebugLocation)

      'Return all ok
      Return boolReturn
   End Function

   ''' <summary>
   ''' Scans the W3SVC children for IIsWebServer entries whose ServerComment equals the given name
   ''' exactly and returns that entry's Name, which is the site ID, such as "1". Returns "" when
   ''' nothing matches. The loop does not exit early, so with duplicate names the last match wins.
   ''' </summary>
   Private Function GetWebsiteID(ByVal strWebsiteName As String) As String
      Dim rtn As String = ""

      Dim de As DirectoryEntry
      Dim deChild As DirectoryEntry
      '============================================================================================
      trace(" GetWebsiteID - strWebsiteName: " & strWebsiteName, boolDebug, strDebugLocation)

      de = New DirectoryEntry("IIS://localhost/W3SVC")
      For Each deChild In de.Children
         ' AndAlso keeps ServerComment from being read on children that are not web servers.
         If deChild.SchemaClassName = "IIsWebServer" AndAlso deChild.Properties("ServerComment").Item(0).ToString = strWebsiteName Then
            rtn = deChild.Name
         End If
         ' Every child is disposed, matched or not, and the copied Name string outlives it.
         deChild.Dispose()
      Next
      de.Dispose()
      trace("  strWebsiteID: " & rtn, boolDebug, strDebugLocation)

      Return rtn
   End Function

   ''' <summary>
   ''' Writing ServerCommand on the site's metabase node and committing makes IIS act on it: 2 stops
   ''' the site here, and startWebsite writes 1 to start it. The ID must come from GetWebsiteID.
   ''' </summary>
   Private Sub stopWebsite(ByVal strWebsiteID As String)
      trace(" stopWebsite - strWebsiteID: " & strWebsiteID, boolDebug, strDebugLocation)

      Dim deWebsite As New DirectoryEntry("IIS://localhost/W3SVC/" & strWebsiteID)
      '============================================================================================
      deWebsite.Properties("ServerCommand")(0) = 2 'ServerCommand.StopServer
      deWebsite.CommitChanges()
   End Sub

#End Region

#Region " Website & App Pool Functions "
   ''' <summary>
   ''' Binds to the WMI IIsApplicationPool object for the named pool and invokes the method named by
   ''' strCommand. It returns True unless the call throws. A failed "stop" is ignored, so stopping a
   ''' pool that is already stopped does not show an error.
   ''' </summary>
   Private Function RunAppPoolCommand(ByVal strHostname As String, ByVal strCommand As String, ByVal strAppPool As String) As Boolean
      Dim boolReturn As Boolean = True

      ' For host "localhost" and pool "MyPool" the path is
      ' \\localhost\root\microsoftiisv2:IIsApplicationPool='W3SVC/AppPools/MyPool'.
      Dim strPath As String = "\\" & strHostname & "\root\microsoftiisv2:IIsApplicationPool='W3SVC/AppPools/" & strAppPool & "'"
      Dim inParams, outParams As ManagementBaseObject
      Dim opts As New InvokeMethodOptions()
      Dim mo As ManagementObject
      Dim err As Exception
      '============================================================================================
      Try
         trace(" RunAppPoolCommand - strHostname: " & strHostname & " | strCommand: " & strCommand & " | strAppPool: " & strAppPool, boolDebug, strDebugLocation)

         mo = New ManagementObject(strPath)
         ' The input parameters are fetched only to be traced and disposed; the invoke below
         ' passes no parameters.
         inParams = mo.GetMethodParameters(strCommand)

         ' Hours, minutes, seconds: the method call is given 10 seconds.
         opts.Timeout = New TimeSpan(0, 0, 10)
         trace("  WmiObject.InvokeMethod: " & strCommand, boolDebug, strDebugLocation)
         outParams = mo.InvokeMethod(strCommand, CType(Nothing, ManagementBaseObject), opts)

         If inParams IsNot Nothing Then
            trace("  InParams: " & inParams.ToString, boolDebug, strDebugLocation)
            inParams.Dispose()
         End If

         If outParams IsNot Nothing Then
            trace("  OutParams: " & outParams.ToString, boolDebug, strDebugLocation)
            outParams.Dispose()
         End If
      Catch err
         If strCommand <> "stop" Then
            strErr &= vbCrLf & err.Message

            boolReturn = False
         End If
      End Try

      trace("  boolValid: " & CStr(boolReturn), boolDebug, strDebugLocation)
      Return boolReturn
   End Function

   ''' <summary>
   ''' Creates the pool only when no pool has that name, so an existing pool keeps its settings. A
   ''' new pool auto-starts, allows 32-bit code on 64-bit Windows, uses the Integrated pipeline,
   ''' runs as LocalSystem, idles out after 60 minutes and targets CLR v4.0. The commit happens
   ''' inside the Using block, before the manager is disposed.
   ''' </summary>
   Private Sub createAppPool(ByVal strHostname As String, ByVal strAppPool As String)
      trace(" createAppPool - strAppPool: " & strAppPool, boolDebug, strDebugLocation)
      Using manager As New ServerManager
         Dim appPool As ApplicationPool = manager.ApplicationPools(strAppPool)

         If appPool Is Nothing Then
            trace("  manager.ApplicationPools.Add", boolDebug, strDebugLocation)
            appPool = manager.ApplicationPools.Add(strAppPool)

            appPool.AutoStart = True
            appPool.Enable32BitAppOnWin64 = True
            appPool.ManagedPipelineMode = ManagedPipelineMode.Integrated
            appPool.ProcessModel.IdentityType = ProcessModelIdentityType.LocalSystem
            appPool.ProcessModel.IdleTimeout = TimeSpan.FromMinutes(60)
            appPool.ManagedRuntimeVersion = "v4.0"

            manager.CommitChanges()
         End If
      End Using

      ' Runs after the commit so WMI can see a newly created pool. It runs for new and existing
      ' pools alike, which leaves the pool stopped.
      RunAppPoolCommand(strHostname, "stop", strAppPool)
   End Sub

   ''' <summary>
   ''' Binding to the ADSI path is the existence test. Any exception, including one for a missing
   ''' pool, gives False. The return type is Object, so callers receive a boxed Boolean.
   ''' </summary>
   Public Shared Function AppPoolExists(ByVal strAppPool As String) As Object
      Dim iisApplicationPool As Object

      Try
         iisApplicationPool = GetObject("IIS://localhost/w3svc/AppPools/" & strAppPool)
      Catch ex As Exception
         Return False
      End Try

      Return True
   End Function

   ''' <summary>
   ''' First deletes every site whose applications all use this pool, compared case-insensitively,
   ''' then deletes the pool, and commits both with one CommitChanges. A site where one application
   ''' uses another pool is kept. For example, a site with apps in "Pool" and "Other" survives.
   ''' </summary>
   Private Sub deleteAppPool(ByVal strAppPool As String)
      trace(" deleteAppPool - strAppPool: " & strAppPool, boolDebug, strDebugLocation)
      Using manager As New ServerManager
         ' ToList takes a snapshot, so deleting a site does not change the collection being
         ' enumerated.
         For Each site As Microsoft.Web.Administration.Site In manager.Sites.ToList()
            trace("  Website: " & site.Name, boolDebug, strDebugLocation)

            Dim apps = site.Applications

            ' All is True for an empty collection, so the Any check keeps sites with no
            ' applications from being deleted.
            If apps.All(Function(a) a.ApplicationPoolName.ToLower = strAppPool.ToLower) AndAlso apps.Any Then
               trace("  Website.Delete", boolDebug, strDebugLocation)
               site.Delete()
            End If
         Next

         Dim appPool As ApplicationPool = manager.ApplicationPools(strAppPool)
         If appPool IsNot Nothing Then
            trace("  AppPool.Delete", boolDebug, strDebugLocation)
            appPool.Delete()
         End If

         manager.CommitChanges()

      End Using
   End Sub

   ''' <summary>
   ''' Adds the site on port 80 with the given physical path and auto-start, then uses ADSI to point
   ''' it at the pool named in ddlAppPool.
   ''' </summary>
   Private Sub createWebsite(ByVal strWebsiteName As String, ByVal strPath As String)
      trace(" createWebsite - strWebsiteName: " & strWebsiteName & " | strPath: " & strPath, boolDebug, strDebugLocation)

      Dim iis As Object
      Dim obj As Object
      '============================================================================================
      Using manager As New ServerManager()
         Dim site As Site

         ' Add an site
         site = manager.Sites.Add(strWebsiteName, strPath, 80)
         ' Makes IIS start the site whenever the web service starts.
         site.ServerAutoStart = True

         ' Commit the settings
         manager.CommitChanges()
      End Using

      ' This runs after the ServerManager commit so the new site already exists in the metabase.
      ' AppPoolId is set to the pool that the install has just created. The name match ignores
      ' case, and only the first match is changed.
      iis = GetObject("IIS://LocalHost/W3SVC")
      For Each obj In iis
         ' Both sides are lowercased, so the class test and the name match ignore case. The
         ' objects are late-bound, so a missing property fails only at run time.
         Select Case LCase(obj.class)
            Case LCase("IIsWebServer")
               Select Case LCase(obj.ServerComment)
                  Case LCase(strWebsiteName)
                     obj.AppPoolId = ddlAppPool.Text

                     ' SetInfo writes the cached AppPoolId back to the metabase; without it the
                     ' assignment stays in the local property cache.
                     obj.SetInfo()

                     Exit Sub
               End Select
         End Select
      Next
   End Sub

   ''' <summary>
   ''' Always returns True. A failure comes out as an exception from CommitChanges rather than as a
   ''' False result.
   ''' </summary>
   Private Function startWebsite(ByVal strWebsiteID As String) As Boolean
      Dim boolReturn As Boolean = True

      Dim deWebsite As DirectoryEntry
      '============================================================================================
      deWebsite = New DirectoryEntry("IIS://localhost/W3SVC/" & strWebsiteID)
      trace(" startWebsite - strWebsiteID: " & strWebsiteID, boolDebug, strDebugLocation)
      ' 1 starts the site; stopWebsite uses 2 on the same property.
      deWebsite.Properties("ServerCommand")(0) = 1 'ServerCommand.StartServer
      deWebsite.CommitChanges()

      Return boolReturn
   End Function


#End Region

#Region " Global arrays"

   ''' <summary>
   ''' Lists the pools as instances of the WMI IIsApplicationPoolSetting class, with a prompt as
   ''' item 0. Errors are only traced, so the list may be left with just the prompt or partly
   ''' filled.
   ''' </summary>
   Private Sub loadAppPools(ByVal strHostname As String)
      Dim strPath As String = "\\" & strHostname & "\root\microsoftiisv2:IIsApplicationPoolSetting"
      Dim oPath As Char()
      Dim mc As ManagementClass
      Dim mo As ManagementObject
      Dim err As Exception
      '============================================================================================
      Try
         trace("  loadAppPools", boolDebug, strDebugLocation)

         mc = New ManagementClass(strPath)

         ddlAppPool.Items.Clear()
         ddlAppPool.Items.Add(" - Please select an App Pool - ")

         For Each mo In mc.GetInstances()
            oPath = "/".ToCharArray()

            ' Each instance's ToString is its WMI path ending in the pool's key. The text after
            ' the last "/" with the quotes removed is the pool name, so
            ' ...Name="W3SVC/AppPools/DefaultAppPool" becomes DefaultAppPool.
            ddlAppPool.Items.Add(mo.ToString.Split(oPath)(mo.ToString.Split(oPath).Length() - 1).Replace("""", ""))
         Next

      Catch err
         trace("  Error - loadAppPools", boolDebug, strDebugLocation)
      End Try
   End Sub

   ''' <summary>
   ''' Lists the display names (ServerComment) of the host's IIS sites through ADSI, with a prompt
   ''' as item 0. Errors are only traced, so the list can be left partly filled.
   ''' </summary>
   Private Sub loadWebsiteList(ByVal strHostname As String)
      Dim deWebsite As New DirectoryEntry()
      Dim deChild As DirectoryEntry
      Dim err As Exception
      '============================================================================================
      Try
         trace("  loadWebsiteList", boolDebug, strDebugLocation)

         deWebsite = New DirectoryEntry("IIS://" & strHostname & "/w3svc")

         ddlWebsite.Items.Clear()
         ddlWebsite.Items.Add(" - Please select a Website - ")

         For Each deChild In deWebsite.Children
            If deChild.SchemaClassName = "IIsWebServer" Then
               ddlWebsite.Items.Add(deChild.Properties("ServerComment").Item(0).ToString())
            End If
         Next
      Catch err
         trace("  Error - loadWebsiteList", boolDebug, strDebugLocation)
      End Try
   End Sub

   ''' <summary>
   ''' Conditions short-circuit in order. Both relative and absolute forms pass, so "folder/page"
   ''' returns True.
   ''' </summary>
   Public Shared Function IsUri(ByVal source As String) As Boolean
      Dim result As Uri

      Return Not String.IsNullOrEmpty(source) _
               AndAlso Uri.IsWellFormedUriString(source, UriKind.RelativeOrAbsolute) _
               AndAlso Uri.TryCreate(source, UriKind.RelativeOrAbsolute, result)
   End Function

   Function IsPathAURL(ByVal sPath As String) As Boolean
      Return IsUri(sPath) AndAlso Uri.IsWellFormedUriString(sPath, UriKind.Absolute)
   End Function

#End Region

#Region " Services & Processes "
   ''' <summary>
   ''' Finds the service by exact, case-sensitive ServiceName among all installed services. It stops
   ''' the service only if it is Running and can stop, then blocks until Stopped with no timeout.
   ''' Services in other states, such as StartPending, are left as they are.
   ''' </summary>
   Private Sub stopService(ByVal strServiceName As String)
      trace(" stopService - strServiceName: " & strServiceName, boolDebug, strDebugLocation)

      Dim svc As ServiceController
      '============================================================================================
      For Each svc In ServiceController.GetServices
         If svc.ServiceName = strServiceName Then
            trace("  svc.Status: " & CStr(svc.Status.ToString) & " | svc.CanStop: " & svc.CanStop, boolDebug, strDebugLocation)

            If svc.Status = ServiceControllerStatus.Running And svc.CanStop = True Then
               trace("  svc.Stop", boolDebug, strDebugLocation)
               svc.Stop()
               svc.WaitForStatus(ServiceControllerStatus.Stopped)
               trace("  svc.Status: " & CStr(svc.Status.ToString), boolDebug, strDebugLocation)
            End If
         End If
      Next
   End Sub

   ''' <summary>
   ''' Uninstalls the named service through a ServiceInstaller whose context carries /assemblypath.
   ''' Any exception is swallowed, so the method never reports a failure.
   ''' </summary>
   Private Sub deleteService(ByVal strServiceName As String, ByVal strServiceExecutablePath As String)
      Dim installer As ServiceInstaller = New ServiceInstaller()

      Dim pathParm As String = String.Format("/assemblypath={0}", strServiceExecutablePath)
      Dim commandLineParameters As String() = {pathParm}
      Dim context As InstallContext
      Dim err As Exception
      '============================================================================================
      Try
         trace(" deleteService - strServiceName: " & strServiceName & " | strServiceExecutablePath: " & strServiceExecutablePath, boolDebug, strDebugLocation)

         context = New InstallContext(String.Empty, commandLineParameters)

         installer.Context = context
         installer.ServiceName = strServiceName

         ' Nothing is passed as the saved install state.
         installer.Uninstall(Nothing)
      Catch err
         'Service not installed.  We'll be installing it later anyways
      End Try
   End Sub

   ''' <summary>
   ''' Runs InstallUtil only when no installed service has this exact name, so the name must match
   ''' what the executable's installer classes register, or InstallUtil runs again. The exit code is
   ''' not checked.
   ''' </summary>
   Private Sub createService(ByVal strServiceName As String, ByVal strServiceExecutablePath As String, ByVal strDisplayName As String)
      trace(" createService - strServiceName: " & strServiceName & " | strServiceExecutablePath: " & strServiceExecutablePath & " | strDisplayName: " & strDisplayName, boolDebug, strDebugLocation)

      Dim svc, myService As ServiceController
      '============================================================================================
      For Each svc In ServiceController.GetServices
         If svc.ServiceName = strServiceName Then
            trace("  myService", boolDebug, strDebugLocation)
            myService = svc

            Exit For
         End If
      Next

      If myService Is Nothing Then
         Using mp As New Process
            With mp.StartInfo
               ' Built from the Windows folder plus the 32-bit .NET 4 Framework path (Framework,
               ' not Framework64).
               .FileName = updateFolderName(Environment.GetFolderPath(Environment.SpecialFolder.Windows)) & "Microsoft.NET\Framework\v4.0.30319\InstallUtil.exe "
               ' The executable path is quoted so that paths with spaces reach InstallUtil as one
               ' argument.
               .Arguments = """" & strServiceExecutablePath & """"

               .CreateNoWindow = True
               ' UseShellExecute must be False for stream redirection, and CreateNoWindow keeps
               ' the console window hidden.
               .UseShellExecute = False
               .RedirectStandardInput = True
               .WindowStyle = ProcessWindowStyle.Hidden

               trace("  mp.Start | .FileName: " & .FileName & " | .Arguments: " & .Arguments, boolDebug, strDebugLocation)
            End With

            mp.Start()
            ' Blocks the wizard's thread until InstallUtil exits.
            mp.WaitForExit()
            mp.Close()
         End Using
      End If
   End Sub

   ''' <summary>
   ''' Returns True only when it found the service Stopped and started it. An absent or already
   ''' running service gives False. The wait for Running has no timeout.
   ''' </summary>
   Private Function startService(ByVal strServiceName As String) As Boolean
      Dim boolReturn As Boolean = False
      Dim svc As ServiceController
      '============================================================================================
      trace(" startService - strServiceName: " & strServiceName.ToString, boolDebug, strDebugLocation)

      For Each svc In ServiceController.GetServices
         If svc.ServiceName = strServiceName Then
            trace("  svc.ServiceName: " & svc.ServiceName & " | svc.Status:" & svc.Status.ToString, boolDebug, strDebugLocation)
            If svc.Status = ServiceControllerStatus.Stopped Then
               trace("  svc.Start", boolDebug, strDebugLocation)
               svc.Start()
               trace("  svc.WaitForStatus", boolDebug, strDebugLocation)
               svc.WaitForStatus(ServiceControllerStatus.Running)

               boolReturn = True
            End If
         End If
      Next

      trace("  boolReturn: " & CStr(boolReturn), boolDebug, strDebugLocation)
      Return boolReturn
   End Function


#End Region

#Region " Build Tabs "
   ''' <summary>
   ''' Loads the saved settings, then fills each tab's controls with them; the order matters because
   ''' the dropdowns must be filled before their saved values are applied.
   ''' </summary>
   Private Sub buildTabs()
      Dim myLink As LinkLabel.Link
      Dim strFolder As String = ""
      '============================================================================================
      trace("buildTabs", boolDebug, strDebugLocation)

      getSettings()

      '=====================================
      tabWizard.Appearance = TabAppearance.FlatButtons
      ' FlatButtons, Fixed size mode and a 0x1 item size together shrink the tab headers to a
      ' one-pixel strip, so the user cannot click between pages and the wizard moves between them
      ' in code.
      tabWizard.SizeMode = TabSizeMode.Fixed
      tabWizard.ItemSize = New Size(0, 1)
      tabWizard.Alignment = TabAlignment.Top

      Call tabNavigation("Display")

      '=====================================
      trace(" tabConsoleType.TabIndex = 0", boolDebug, strDebugLocation)
      tabWelcome.TabIndex = 0
      '----------------------------------
      strLatestVersionInstalled = strLatestVersionInstalled

      ' With no earlier version recorded, the welcome note is left blank.
      If strLatestVersionInstalled = "" Then
         lblWelcomeVersion.Text = ""
      Else
         lblWelcomeVersion.Text = "It appears you have previously installed version ( " & strLatestVersionInstalled & " )." &
                                  vbCrLf & vbCrLf & _
                                  "The settings from that previous installation will be used as default values for this installation."
      End If
      '=====================================
      trace(" tabFolder.TabIndex = 2", boolDebug, strDebugLocation)
      tabTypeFolder.TabIndex = 2
      '----------------------------------
      boolGalraTro = nz(boolGalraTro, 0)
      chkGalraTro.Checked = boolGalraTro

      boolRoboForm = nz(boolRoboForm, 0)
      chkRoboForm.Checked = boolRoboForm

      strFolder = updateFolderName(strInstallLocation)
      txtFolder.Text = strFolder

      '=====================================
      trace(" tabGSPolicies.TabIndex = 3", boolDebug, strDebugLocation)
      tabGSPolicies.TabIndex = 3
      '----------------------------------
      strGSPolicySource = strGSPolicySource

      ' "GroupPolicy" selects the group policy option, and "Registry" or an empty value selects
      ' the registry option. Any other value leaves both options as the designer set them.
      If strGSPolicySource = "GroupPolicy" Then
         radGroupPolicy.Checked = True
      ElseIf strGSPolicySource = "Registry" Or strGSPolicySource = "" Then
         radRegistry.Checked = True
      End If

      ' Set on every run, whatever the saved settings contain.
      radSingle.Checked = True
      '=====================================
      trace(" tabDatabase.TabIndex = 4", boolDebug, strDebugLocation)
      tabDatabase.TabIndex = 4
      '----------------------------------
      loadSQLServerList()
      ' The server list is loaded just above, so a saved server name can match one of its entries.
      ddlServerName.Text = nz(strServerName, " - Please select a SQL Server - ")
      txtDatabaseName.Text = strDatabaseName
      txtUserID.Text = strUserID
      txtPassword.Text = strPassword

      '=====================================
      trace(" tabService.TabIndex = 5", boolDebug, strDebugLocation)
      tabService.TabIndex = 5
      '----------------------------------
      txtTimerInterval.Text = intTimerInterval
      txtRFDebugMode.Text = intRFDebugMode
      txtRFDebugLocation.Text = strRFDebugLocation
      txtCPUThrottle.Text = intCPUThrottle
      txtRFOnlineAPI.Text = strRFOnlineAPI
      txtLiceFileLoc.Text = strLiceFileLoc
      txtProcessBundle.Text = intProcessBundle
      txtProcessLimit.Text = intProcessLimit

      '=====================================
      trace(" tabWebsite.TabIndex = 6", boolDebug, strDebugLocation)
      tabWebsite.TabIndex = 6
      '----------------------------------
      Call loadWebsiteList("localhost")
      ddlWebsite.Text = nz(strWebsite, " - Please select a Website - ")

      Call loadAppPools("localhost")
      ddlAppPool.Text = nz(strAppPool, " - Please select an App Pool - ")

      txtWebDebugMode.Text = intWebDebugMode
      txtWebDebugLocation.Text = strWebDebugLocation

      txtGSOnlineAPI.Text = strGSOnlineAPI
      txtADServer.Text = FormatADServer(strADServer)
      txtADUserName.Text = strADUserName
      txtADPassword.Text = strADPassword

      txtSMTPFrom.Text = strSMTPFrom
      txtSMTPHost.Text = strSMTPHost
      txtSMTPUserName.Text = strSMTPUserName
      txtSMTPPassword.Text = strSMTPPassword

      '=====================================
      trace(" tabConsoleType.TabIndex = 1", boolDebug, strDebugLocation)
      ' The environment tab is filled last but gets TabIndex 1. TabIndex sets the keyboard focus
      ' order, not the order in which the pages are shown.
      tabEnvironment.TabIndex = 1
      '----------------------------------
      Call LoadEnvironment()
      Call ValidateEnvironment()

      myLink = New LinkLabel.Link
      myLink.LinkData = "http://enterprise.vendor.example/support/management-console/prerequisites"
      lnkPrerequisites.Links.Add(myLink)

      '=====================================
      trace(" tabConfirm.TabIndex = 7", boolDebug, strDebugLocation)
      tabConfirm.TabIndex = 7

      '=====================================
      trace(" tabComplete.TabIndex = 8", boolDebug, strDebugLocation)
      tabComplete.TabIndex = 8

      '=====================================
      trace(" ", boolDebug, strDebugLocation)
   End Sub

   ''' <summary>
   ''' The only rule: tab number 3 is invalid while chkGalraTro is unchecked. Every other tab number
   ''' returns True.
   ''' </summary>
   Private Function validateTab(ByVal intTabNum As Integer) As Boolean
      Dim boolReturn As Boolean = True
      '============================================================================================
      If chkGalraTro.Checked = False And intTabNum = 3 Then
         boolReturn = False
      End If

      trace(" validateTab - intTabNum: " & intTabNum & " | boolValid: " & CStr(boolReturn), boolDebug, strDebugLocation)

      Return boolReturn
   End Function

#End Region

End Class
