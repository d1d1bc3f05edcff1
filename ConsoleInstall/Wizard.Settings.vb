Imports System.IO
Imports System.Configuration.Install
Imports System.Management
Imports System.ServiceProcess
Imports System.Xml
Imports CALRAZO.Common


Partial Public Class Wizard
    Inherits System.Windows.Forms.Form


    'Variables to store setting from registry


    Private Sub displayErr()
        ' The header is cleared first, so an earlier error message does not stay on screen when
        ' strErr is now empty.
        lblHeader.Text = ""

        If strErr <> "" Then
            ' Only one leading vbCrLf is removed. For strErr = vbCrLf & "Disk full" the label
            ' shows "Disk full". A string that starts with two line breaks still keeps one of
            ' them.
            If Mid(strErr, 1, Len(vbCrLf)) = vbCrLf Then
                strErr = Mid(strErr, Len(vbCrLf) + 1)
                trace("*** strErr: " & strErr, boolDebug, strDebugLocation)
            End If
            lblHeader.Text = strErr
            ' The red colour marks the header text as an error.
            lblHeader.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Both DBNull and anything with zero length count as missing, and the replacement is returned
    ''' instead. Len(Nothing) is 0, so an absent registry value also yields replace. The result is a
    ''' String, so callers that assign it to numeric or Boolean fields rely on VB's implicit
    ''' conversion. For example, nz(Nothing, 1) gives "1", which becomes integer 1.
    ''' </summary>
    Private Function nz(val As Object, Optional replace As String = "") As String
        If val Is DBNull.Value Then
            nz = replace
        ElseIf Len(val) = 0 Then
            nz = replace
        Else
            nz = val
        End If
    End Function

    Private Sub saveSettings()

        'cleanup old installations

        Dim strMainKey As String = "SOFTWARE\Valrabex Systems\JALVIRIOConsole\ServerInstall"

        trace(" saveSettings", boolDebug, strDebugLocation)

        Dim baseKey As Microsoft.Win32.RegistryKey
        ' On 64-bit Windows the 64-bit registry view is chosen, so a 32-bit process writes the
        ' same key that 64-bit code reads, not the redirected WOW6432Node copy.
        If Environment.Is64BitOperatingSystem Then
            baseKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
        Else
            baseKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry32)
        End If

        Try
            ' Passing False means no error is raised when the key is absent. Other failures, such
            ' as the key having subkeys, are swallowed so saving still goes ahead. CreateSubKey
            ' applies its security only to a newly created key, so deleting first lets the
            ' restricted access rules take effect. It also drops values that are no longer
            ' written.
            baseKey.DeleteSubKey(strMainKey, False)
        Catch ex As Exception
        End Try


        'Save the setting in the registry at the end of install
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing

        Try
            ' The key holds the passwords below, so only administrators and the system may open it.
            Dim regSecurity As New Security.AccessControl.RegistrySecurity
            ' Inheritance from the parent key is blocked and inherited rules are discarded, so
            ' only the two rules added below apply.
            regSecurity.SetAccessRuleProtection(True, False)
            For Each sid As Security.Principal.WellKnownSidType In {Security.Principal.WellKnownSidType.BuiltinAdministratorsSid, Security.Principal.WellKnownSidType.LocalSystemSid}
                ' ContainerInherit carries each rule down to any subkey created under this key. No
                ' domain SID is needed for these two well-known SIDs.
                regSecurity.AddAccessRule(New Security.AccessControl.RegistryAccessRule(New Security.Principal.SecurityIdentifier(sid, Nothing), Security.AccessControl.RegistryRights.FullControl, Security.AccessControl.InheritanceFlags.ContainerInherit, Security.AccessControl.PropagationFlags.None, Security.AccessControl.AccessControlType.Allow))
            Next
            ' If this throws, regKey stays Nothing and the Finally block still closes baseKey.
            regKey = baseKey.CreateSubKey(strMainKey, Microsoft.Win32.RegistryKeyPermissionCheck.Default, regSecurity)

            regKey.SetValue("LatestVersionInstalled", strVersion)
            ' SetValue writes Booleans as REG_SZ strings "True" or "False". getSettings converts
            ' them back through nz.
            regKey.SetValue("GalraTro", chkGalraTro.Checked)
            regKey.SetValue("RoboForm", chkRoboForm.Checked)
            regKey.SetValue("InstallLocation", txtFolder.Text)
            regKey.SetValue("GSPolicySource", strGSPolicySource)
            ' Numeric settings such as CID, TimerInterval and ProcessLimit are stored as the raw
            ' text box strings, not as DWORDs.
            regKey.SetValue("CID", txtCID.Text)
            regKey.SetValue("ServerName", ddlServerName.Text)
            regKey.SetValue("DatabaseName", txtDatabaseName.Text)
            regKey.SetValue("UserID", txtUserID.Text)
            regKey.SetValue("Password", txtPassword.Text)
            regKey.SetValue("TimerInterval", txtTimerInterval.Text)
            regKey.SetValue("RFDebugMode", txtRFDebugMode.Text)
            regKey.SetValue("RFDebugLocation", txtRFDebugLocation.Text)
            regKey.SetValue("CPUThrottle", txtCPUThrottle.Text)
            regKey.SetValue("RFOnlineAPI", txtRFOnlineAPI.Text)
            regKey.SetValue("LiceFileLoc", txtLiceFileLoc.Text)
            regKey.SetValue("ProcessBundle", txtProcessBundle.Text)
            regKey.SetValue("ProcessLimit", txtProcessLimit.Text)
            regKey.SetValue("Website", ddlWebsite.Text)
            regKey.SetValue("AppPool", ddlAppPool.Text)
            regKey.SetValue("WebDebugMode", txtWebDebugMode.Text)
            regKey.SetValue("WebDebugLocation", txtWebDebugLocation.Text)
            regKey.SetValue("GSOnlineAPI", txtGSOnlineAPI.Text)
            ' FormatADServer is applied on save and again on every load, whether from the registry
            ' or from a config file, so stored values go through the same formatting.
            regKey.SetValue("ADServer", FormatADServer(txtADServer.Text))
            regKey.SetValue("ADUserName", txtADUserName.Text)
            regKey.SetValue("ADPassword", txtADPassword.Text)
            regKey.SetValue("SMTPFrom", txtSMTPFrom.Text)
            regKey.SetValue("SMTPHost", txtSMTPHost.Text)
            regKey.SetValue("SMTPUserName", txtSMTPUserName.Text)
            regKey.SetValue("SMTPPassword", txtSMTPPassword.Text)

        Finally
            ' Both keys are closed even if a SetValue call throws, and that exception still
            ' reaches the caller.
            If regKey IsNot Nothing Then regKey.Close()
            baseKey.Close()
        End Try

    End Sub


    ''' <summary>
    ''' The result is one asterisk per character, so only the length is revealed. Nothing or an
    ''' empty string is returned unchanged.
    ''' </summary>
    Function obfuscatePassword(ByVal pwd As String) As String
        If nz(pwd, "") = "" Then Return pwd
        Return New String("*"c, Len(pwd))
    End Function

    ''' <summary>
    ''' Settings are read from the key that saveSettings writes. If no installed version comes back,
    ''' a config file is tried next to strDebugLocation, and otherwise one chosen by the user.
    ''' </summary>
    Private Sub getSettings()

        ' strSettingsType becomes "Registry" only if every registry read succeeds. The final trace
        ' therefore shows an empty type when the fallback path was taken.
        Dim strSettingsType As String = ""

        Dim strMainKey As String = "SOFTWARE\Valrabex Systems\JALVIRIOConsole\ServerInstall"

        'get data from registry
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing
        Dim baseKey As Microsoft.Win32.RegistryKey = Nothing
        Dim fdialog As New OpenFileDialog

        trace(" getSettings", boolDebug, strDebugLocation)

        Try
            'getting the settings from the registry
            If Environment.Is64BitOperatingSystem Then
                baseKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
            Else
                baseKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry32)
            End If
            ' OpenSubKey returns Nothing when the key is absent. The next GetValue then throws,
            ' and the Catch turns that into the file fallback.
            regKey = baseKey.OpenSubKey(strMainKey, False)

            strLatestVersionInstalled = regKey.GetValue("LatestVersionInstalled")
            ' A stored "True" or "False" converts to Boolean. A missing value gives "0", which
            ' converts to False.
            boolGalraTro = nz(regKey.GetValue("GalraTro"), 0)
            boolRoboForm = nz(regKey.GetValue("RoboForm"), 0)
            strInstallLocation = regKey.GetValue("InstallLocation")
            strGSPolicySource = regKey.GetValue("GSPolicySource")
            intCID = nz(regKey.GetValue("CID"), 1)
            strServerName = regKey.GetValue("ServerName")
            strDatabaseName = regKey.GetValue("DatabaseName")
            strUserID = regKey.GetValue("UserID")
            strPassword = regKey.GetValue("Password")
            ' Each numeric field falls back to its replacement when missing. For example, an
            ' absent TimerInterval becomes "3600000" and then the integer 3600000.
            intTimerInterval = nz(regKey.GetValue("TimerInterval"), 3600000)
            intRFDebugMode = nz(regKey.GetValue("RFDebugMode"), 0)
            ' Only a stored value of exactly "RFService\" is mapped to "Service\". Any other
            ' value, including Nothing, passes through unchanged.
            strRFDebugLocation = IIf(regKey.GetValue("RFDebugLocation") = "RFService\", "Service\", regKey.GetValue("RFDebugLocation"))
            intCPUThrottle = nz(regKey.GetValue("CPUThrottle"), 300)
            strRFOnlineAPI = regKey.GetValue("RFOnlineAPI")
            strLiceFileLoc = regKey.GetValue("LiceFileLoc")
            intProcessBundle = nz(regKey.GetValue("ProcessBundle"), 10)
            intProcessLimit = nz(regKey.GetValue("ProcessLimit"), 3)
            strWebsite = regKey.GetValue("Website")
            strAppPool = regKey.GetValue("AppPool")
            intWebDebugMode = nz(regKey.GetValue("WebDebugMode"), 0)
            strWebDebugLocation = regKey.GetValue("WebDebugLocation")
            strGSOnlineAPI = regKey.GetValue("GSOnlineAPI")
            strADServer = FormatADServer(regKey.GetValue("ADServer"))
            strADUserName = regKey.GetValue("ADUserName")
            strADPassword = regKey.GetValue("ADPassword")
            strSMTPFrom = regKey.GetValue("SMTPFrom")
            strSMTPHost = regKey.GetValue("SMTPHost")
            strSMTPUserName = regKey.GetValue("SMTPUserName")
            strSMTPPassword = regKey.GetValue("SMTPPassword")

            strSettingsType = "Registry"

        Catch ex As Exception
            trace(" getSettings - registry read error: " & ex.Message, boolDebug, strDebugLocation)
            ' Clearing the version is what triggers the fallback below. Fields assigned before the
            ' failure keep the values they got from the registry.
            strLatestVersionInstalled = ""
        Finally
            If regKey IsNot Nothing Then regKey.Close()
            If baseKey IsNot Nothing Then baseKey.Close()
        End Try

        If nz(strLatestVersionInstalled, "") = "" Then
            ' The path is built by plain concatenation, so strDebugLocation must end with a path
            ' separator for the file to be found.
            If File.Exists(strDebugLocation + "ConsoleInstall.exe.config") Then
                parseInput(strDebugLocation + "ConsoleInstall.exe.config")
            Else
                'Open an existing config file
                With fdialog
                    .Title = "Select your previous Config file"
                    .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
                    .Filter = "config files (*.config)|*.config|All files (*.*)|*.*"
                    .FilterIndex = 1
                    .RestoreDirectory = True
                End With

                ' If the user cancels, nothing is loaded and the fields keep whatever the registry
                ' read left in them.
                If fdialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Try
                        parseInput(fdialog.FileName)

                    Catch ex As Exception
                        ' A failure here shows a message. Fields assigned before the failing
                        ' element keep their new values.
                        MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
                    End Try

                End If
            End If
        End If


        trace(" getSettings - SettingsType: " & strSettingsType, boolDebug, strDebugLocation)
    End Sub


    Private Sub parseInput(ByVal strInput As String)

        trace(" parseInput - strInput: " & strInput, boolDebug, strDebugLocation)

        Dim xnode As XmlNode
        Dim xmlFile As XmlDocument

        xmlFile = New XmlDocument()
        ' With no resolver, Load does not fetch external DTDs or entities that the file
        ' references.
        xmlFile.XmlResolver = Nothing
        xmlFile.Load(strInput)

        Dim xnList As XmlNodeList = xmlFile.SelectNodes("/configuration/appSettings")
        For Each xnode In xnList

            ' Fields are read only when exactly one appSettings element exists. With none or
            ' several, nothing is assigned.
            If xnList.Count = 1 Then

                ' Each setting is taken by position: child N, attribute index 1, which is the
                ' second attribute, after the key. Key names are never checked, so the 30 entries
                ' (indexes 0 to 29) must appear in exactly this order. XmlDocument keeps comment
                ' nodes as children, so a comment inside appSettings would shift every index. A
                ' missing entry or attribute throws.
                strLatestVersionInstalled = xnode.ChildNodes.Item(0).Attributes.Item(1).Value
                boolGalraTro = nz(xnode.ChildNodes.Item(1).Attributes.Item(1).Value, 0)
                boolRoboForm = nz(xnode.ChildNodes.Item(2).Attributes.Item(1).Value, 0)
                strInstallLocation = xnode.ChildNodes.Item(3).Attributes.Item(1).Value
                strGSPolicySource = xnode.ChildNodes.Item(4).Attributes.Item(1).Value
                intCID = nz(xnode.ChildNodes.Item(5).Attributes.Item(1).Value, 1)
                strServerName = xnode.ChildNodes.Item(6).Attributes.Item(1).Value
                strDatabaseName = xnode.ChildNodes.Item(7).Attributes.Item(1).Value
                strUserID = xnode.ChildNodes.Item(8).Attributes.Item(1).Value
                strPassword = xnode.ChildNodes.Item(9).Attributes.Item(1).Value
                intTimerInterval = nz(xnode.ChildNodes.Item(10).Attributes.Item(1).Value, 3600000)
                intRFDebugMode = nz(xnode.ChildNodes.Item(11).Attributes.Item(1).Value, 0)
                ' This applies the same "RFService\" to "Service\" mapping used for registry
                ' values.
                strRFDebugLocation = IIf(xnode.ChildNodes.Item(12).Attributes.Item(1).Value = "RFService\", "Service\", xnode.ChildNodes.Item(12).Attributes.Item(1).Value)
                intCPUThrottle = nz(xnode.ChildNodes.Item(13).Attributes.Item(1).Value, 300)
                strRFOnlineAPI = xnode.ChildNodes.Item(14).Attributes.Item(1).Value
                strLiceFileLoc = xnode.ChildNodes.Item(15).Attributes.Item(1).Value
                intProcessBundle = nz(xnode.ChildNodes.Item(16).Attributes.Item(1).Value, 10)
                intProcessLimit = nz(xnode.ChildNodes.Item(17).Attributes.Item(1).Value, 3)
                ' The positional order differs from the registry save order, because GSOnlineAPI
                ' comes before Website and AppPool here.
                strGSOnlineAPI = xnode.ChildNodes.Item(18).Attributes.Item(1).Value
                strWebsite = xnode.ChildNodes.Item(19).Attributes.Item(1).Value
                strAppPool = xnode.ChildNodes.Item(20).Attributes.Item(1).Value
                intWebDebugMode = nz(xnode.ChildNodes.Item(21).Attributes.Item(1).Value, 0)
                strWebDebugLocation = xnode.ChildNodes.Item(22).Attributes.Item(1).Value
                strADServer = FormatADServer(xnode.ChildNodes.Item(23).Attributes.Item(1).Value)
                strADUserName = xnode.ChildNodes.Item(24).Attributes.Item(1).Value
                strADPassword = xnode.ChildNodes.Item(25).Attributes.Item(1).Value
                strSMTPFrom = xnode.ChildNodes.Item(26).Attributes.Item(1).Value
                strSMTPHost = xnode.ChildNodes.Item(27).Attributes.Item(1).Value
                strSMTPUserName = xnode.ChildNodes.Item(28).Attributes.Item(1).Value
                strSMTPPassword = xnode.ChildNodes.Item(29).Attributes.Item(1).Value
            End If
        Next

    End Sub

End Class
