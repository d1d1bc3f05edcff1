Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports CALRAZO.Common

Partial Public Class Wizard
    Inherits System.Windows.Forms.Form

#Region "Folders"
    ''' <summary>The path with a trailing separator, as every caller appends names to it; "" for Nothing.</summary>
    Private Function updateFolderName(ByVal strPath As String) As String
        strPath = nz(strPath, "").Trim()
        If strPath = "" OrElse strPath.EndsWith("\") OrElse strPath.EndsWith("/") Then Return strPath
        Return strPath & "\"
    End Function

    Private Function validateFolder(ByVal strPath As String) As Boolean
        If nz(strPath, "") = "" OrElse strPath.IndexOfAny(Path.GetInvalidPathChars()) >= 0 OrElse Not Path.IsPathRooted(strPath.Replace("\", "/")) Then
            strErr &= vbCrLf & "Please enter the full path of the folder to install the console into."
            Return False
        End If
        Return True
    End Function

    Private Function createFolder(ByVal strPath As String) As Boolean
        Try
            Directory.CreateDirectory(strPath)
            Return True
        Catch ex As Exception
            strErr &= vbCrLf & "Unable to create the folder " & strPath & ": " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the folder's files that match the pattern and, with boolSubFolders, its subfolders
    ''' too, leaving the folder itself. A folder that isn't there has nothing to delete. With
    ''' boolReport, a file that can't be deleted (locked) is named in strErr and the result is False.
    ''' </summary>
    Private Function deleteFiles(ByVal strFolder As String, ByVal strPattern As String, ByVal boolReport As Boolean, ByVal boolSubFolders As Boolean) As Boolean
        Dim boolReturn As Boolean = True
        If Not Directory.Exists(strFolder) Then Return True
        For Each strFile As String In Directory.GetFiles(strFolder, strPattern)
            Try
                File.SetAttributes(strFile, FileAttributes.Normal)
                File.Delete(strFile)
            Catch ex As Exception
                If boolReport Then
                    strErr &= vbCrLf & "Unable to delete " & strFile & ": " & ex.Message
                    boolReturn = False
                End If
            End Try
        Next
        If boolSubFolders Then
            For Each strSub As String In Directory.GetDirectories(strFolder)
                If deleteFiles(strSub, "*.*", boolReport, True) Then
                    Directory.Delete(strSub)
                Else
                    boolReturn = False
                End If
            Next
        End If
        Return boolReturn
    End Function

    Private Sub btnFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFolder.Click
        Using dialog As New FolderBrowserDialog()
            dialog.SelectedPath = txtFolder.Text
            If dialog.ShowDialog(Me) = DialogResult.OK Then txtFolder.Text = updateFolderName(dialog.SelectedPath)
        End Using
    End Sub
#End Region

#Region "Settings"
    ''' <summary>The AD server as the ADServer connection string: LDAP://server/..., whether or not it was typed with its scheme.</summary>
    Private Function FormatADServer(ByVal strServer As Object) As String
        Dim strReturn As String = nz(strServer, "").Trim()
        If strReturn = "" OrElse strReturn.StartsWith("LDAP://", StringComparison.OrdinalIgnoreCase) Then Return strReturn
        Return "LDAP://" & strReturn
    End Function

    ''' <summary>The GS policies page: the policy source from its buttons, and with GalraTro a company ID and the console's address.</summary>
    Private Function validatePolicies() As Boolean
        strGSPolicySource = IIf(radGroupPolicy.Checked, "GroupPolicy", "Registry")
        If Not chkGalraTro.Checked Then Return True
        Dim intValue As Integer
        If Not Integer.TryParse(txtCID.Text, intValue) OrElse intValue < 1 Then
            strErr &= vbCrLf & "Company ID must be a whole number of 1 or more."
            Return False
        End If
        If Not Uri.IsWellFormedUriString(txtGSOnlineAPI.Text, UriKind.Absolute) Then
            strErr &= vbCrLf & "Console Website Location must be a full URL, such as http://console.example/API/."
            Return False
        End If
        Return True
    End Function

    ''' <summary>Removes the GalraTro policy values that an earlier install wrote.</summary>
    Private Function cleanRegistry() As Boolean
        Try
            Registry.LocalMachine.DeleteSubKeyTree(strPolicySubKey, False)
            Return True
        Catch ex As Exception
            strErr &= vbCrLf & "Unable to clean the registry: " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>Writes the GalraTro policy values, which the clients read from the registry.</summary>
    Private Sub createRegistryValues()
        Using regKey As RegistryKey = Registry.LocalMachine.CreateSubKey(strPolicySubKey)
            regKey.SetValue("CID", txtCID.Text)
            regKey.SetValue("GSOnlineAPI", txtGSOnlineAPI.Text)
        End Using
    End Sub

    ''' <summary>The summary shown on the Confirm page and kept in the log.</summary>
    Private Sub getConfirmation()
        strConfirm = "Install folder: " & txtFolder.Text & vbCrLf &
            "Consoles: " & IIf(chkRoboForm.Checked, "RoboForm ", "") & IIf(chkGalraTro.Checked, "GalraTro", "") & vbCrLf
        If chkGalraTro.Checked Then
            strConfirm &= "GS policy source: " & IIf(radGroupPolicy.Checked, "Group Policy", "Registry") & ", Company ID: " & txtCID.Text &
                ", Console Website Location: " & txtGSOnlineAPI.Text & vbCrLf
        End If
        strConfirm &= "SQL Server: " & ddlServerName.Text & ", database: " & txtDatabaseName.Text & ", user: " &
                IIf(txtUserID.Text = "", "(Windows authentication)", txtUserID.Text & " / " & obfuscatePassword(txtPassword.Text)) & vbCrLf &
            "Service: timer " & txtTimerInterval.Text & ", debug " & txtRFDebugMode.Text & " (" & txtRFDebugLocation.Text & "), CPU throttle " &
                txtCPUThrottle.Text & ", bundle " & txtProcessBundle.Text & ", limit " & txtProcessLimit.Text & ", RF Online API " & txtRFOnlineAPI.Text & vbCrLf &
            "Website: " & ddlWebsite.Text & ", app pool: " & ddlAppPool.Text & vbCrLf &
            "AD server: " & FormatADServer(txtADServer.Text) & ", user: " & txtADUserName.Text & " / " & obfuscatePassword(txtADPassword.Text) & vbCrLf &
            "SMTP: " & txtSMTPHost.Text & ", from " & txtSMTPFrom.Text & ", user: " & txtSMTPUserName.Text & " / " & obfuscatePassword(txtSMTPPassword.Text)
    End Sub
#End Region

#Region "SQL Database"
    ''' <summary>The connection string's credentials: Windows authentication for a blank user.</summary>
    Private Function SQLCredentials(ByVal strUser As String, ByVal strPass As String) As String
        Return IIf(strUser = "", "Integrated Security=true", "User ID=" & strUser & ";Password=" & strPass & ";Integrated Security=false")
    End Function

    ''' <summary>
    ''' Sets strSQLConnection for the server and database, whether or not they answer, then opens it.
    ''' A blank user connects with Windows authentication.
    ''' </summary>
    Private Function validateSQLServer(ByVal strServer As String, ByVal strDatabase As String, ByVal strUser As String, ByVal strPass As String) As Boolean
        strSQLConnection = "server=" & strServer & ";database=" & strDatabase & ";" & SQLCredentials(strUser, strPass)
        If nz(strServer, "").Trim() = "" OrElse strServer.StartsWith(" - ") Then
            strErr &= vbCrLf & "Please select or enter a SQL Server."
            Return False
        End If
        Try
            Using connection As New SqlConnection(strSQLConnection)
                connection.Open()
            End Using
            Return True
        Catch ex As Exception
            strErr &= vbCrLf & "Unable to connect to the database " & strDatabase & " on " & strServer & ": " & ex.Message
            Return False
        End Try
    End Function

    Private Sub deleteSQLDatabase(ByVal strServer As String, ByVal strDatabase As String, ByVal strUser As String, ByVal strPass As String)
        trace("deleteSQLDatabase - " & strDatabase, boolDebug, strDebugLocation)
        Using connection As New SqlConnection("server=" & strServer & ";" & SQLCredentials(strUser, strPass))
            connection.Open()
            Using command As New SqlCommand("DROP DATABASE [" & strDatabase.Replace("]", "]]") & "]", connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
