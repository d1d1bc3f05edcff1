Imports CALRAZO.Common
Imports Microsoft.Win32
Imports System.Math
Imports System.Security.Principal
Imports System.DirectoryServices
Imports System.ServiceProcess
Imports System.Management
Imports System.Data.OleDb
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices
Imports Microsoft.Web.Administration
Imports System.Xml


Imports Trinet.Core.IO.Ntfs 'Added 04/29/2016


Partial Public Class Wizard
    Inherits System.Windows.Forms.Form

#Region " Update Web.config and saving "

    ''' <summary>
    ''' Loads the file, rewrites the entries that match strFileType ("Config", "JALVIRIOService" or
    ''' "JALVIRIOWeb") and saves it back to the same path. Any other type value saves the file with no
    ''' entries changed.
    ''' </summary>
    Private Sub updateXML(ByVal strFileLocation As String, ByVal strFileType As String) ' Updates web.config
        trace(" updateXML - strFileLocation: " & strFileLocation & " | strFileType: " & strFileType, boolDebug, strDebugLocation)
        Dim oXmlDoc As Xml.XmlDocument
        Dim oXmlNodeList As Xml.XmlNodeList
        Dim oXmlNode As Xml.XmlNode

        oXmlDoc = New Xml.XmlDocument()
        ' Load throws on a missing or malformed file before anything has been changed.
        oXmlDoc.Load(strFileLocation)

        Select Case strFileType
            Case "Config"   'Configure RoboForm
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/appSettings")

                For Each oXmlNode In oXmlNodeList
                    ' A section is touched only when its path matches exactly one element. With
                    ' none, or with duplicates, the whole section is skipped without an error.
                    If oXmlNodeList.Count = 1 Then
                        For Each node In oXmlNode.ChildNodes
                            ' Every child here must be an element carrying both key and value
                            ' attributes. A comment child or a missing attribute throws, and then
                            ' nothing is saved. Keys not listed keep their current value.
                            Select Case node.Attributes.GetNamedItem("key").Value
                                Case "LatestVersionInstalled"
                                    ' Attributes are only overwritten, never created, so the file
                                    ' must already contain every attribute this method writes.
                                    node.Attributes.GetNamedItem("value").Value = strLatestVersionInstalled
                                Case "GalraTro"
                                    ' Non-string fields are converted implicitly when assigned. A
                                    ' Boolean True is written as "True" and an Integer 30000 as
                                    ' "30000".
                                    node.Attributes.GetNamedItem("value").Value = boolGalraTro
                                Case "RoboForm"
                                    node.Attributes.GetNamedItem("value").Value = boolRoboForm
                                Case "InstallLocation"
                                    node.Attributes.GetNamedItem("value").Value = strInstallLocation
                                Case "GSPolicySource"
                                    node.Attributes.GetNamedItem("value").Value = strGSPolicySource
                                Case "CID" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = intCID
                                Case "ServerName" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strServerName
                                Case "DatabaseName" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strDatabaseName
                                Case "UserID" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strUserID
                                Case "Password" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strPassword
                                Case "TimerInterval" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = intTimerInterval
                                Case "RFDebugMode" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = intRFDebugMode
                                Case "RFDebugLocation" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strRFDebugLocation
                                Case "CPUThrottle" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = intCPUThrottle
                                Case "RFOnlineAPI" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strRFOnlineAPI
                                Case "LiceFileLoc" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strLiceFileLoc
                                Case "ProcessBundle" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = intProcessBundle
                                Case "ProcessLimit" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = intProcessLimit
                                Case "Website" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strWebsite
                                Case "AppPool" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strAppPool
                                Case "WebDebugMode" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = intWebDebugMode
                                Case "WebDebugLocation" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strWebDebugLocation
                                Case "GSOnlineAPI" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strGSOnlineAPI
                                Case "ADServer" 'SEGRM needs this
                                    ' This branch formats the stored strADServer. The two
                                    ' connectionStrings sections format txtADServer.Text instead.
                                    node.Attributes.GetNamedItem("value").Value = FormatADServer(strADServer)
                                Case "ADUserName" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strADUserName
                                Case "ADPassword" 'SEGRM needs this
                                    node.Attributes.GetNamedItem("value").Value = strADPassword
                                Case "SMTPFrom"
                                    node.Attributes.GetNamedItem("value").Value = strSMTPFrom
                                Case "SMTPHost"
                                    node.Attributes.GetNamedItem("value").Value = strSMTPHost
                                Case "SMTPUserName"
                                    node.Attributes.GetNamedItem("value").Value = strSMTPUserName
                                Case "SMTPPassword"
                                    node.Attributes.GetNamedItem("value").Value = strSMTPPassword
                            End Select
                        Next
                    End If
                Next

                'UPDATE /configuration/connectionStrings *********************************************************************************
            Case "JALVIRIOService"
                trace("  connectionStrings", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/connectionStrings")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        For Each node In oXmlNode.ChildNodes
                            Select Case node.Attributes.GetNamedItem("name").Value
                                Case "JALVIRIO"
                                    ' JALVIRIO receives the full SQL connection string. Entries with
                                    ' other names are left unchanged but are still traced below.
                                    node.Attributes.GetNamedItem("connectionString").Value = strSQLConnection
                                Case "ADServer"
                                    node.Attributes.GetNamedItem("connectionString").Value = FormatADServer(txtADServer.Text)
                            End Select
                            trace("   name: " & node.Attributes.GetNamedItem("name").Value, boolDebug, strDebugLocation)
                        Next
                    End If
                Next

                'UPDATE /configuration/appSettings *********************************************************************************
                trace("  appSettings", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/appSettings")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        For Each node In oXmlNode.ChildNodes
                            Select Case node.Attributes.GetNamedItem("key").Value
                                Case "TimerInterval"
                                    ' The service and web types read straight from the text boxes
                                    ' rather than from the fields used by "Config". The controls
                                    ' must still hold the chosen values when this runs.
                                    node.Attributes.GetNamedItem("value").Value = txtTimerInterval.Text
                                Case "DebugMode"
                                    node.Attributes.GetNamedItem("value").Value = txtRFDebugMode.Text
                                Case "DebugLocation"
                                    ' Plain concatenation with no separator added, so
                                    ' txtFolder.Text must end in a backslash: "C:\JALVIRIO\" & "Logs\"
                                    ' gives "C:\JALVIRIO\Logs\".
                                    node.Attributes.GetNamedItem("value").Value = txtFolder.Text & txtRFDebugLocation.Text
                                Case "CPUThrottle"
                                    node.Attributes.GetNamedItem("value").Value = txtCPUThrottle.Text
                                Case "RFOnlineAPI"
                                    node.Attributes.GetNamedItem("value").Value = txtRFOnlineAPI.Text
                                Case "LiceFileLoc"
                                    node.Attributes.GetNamedItem("value").Value = txtFolder.Text & txtLiceFileLoc.Text
                                Case "ProcessBundle"
                                    node.Attributes.GetNamedItem("value").Value = txtProcessBundle.Text
                                Case "ProcessLimit"
                                    node.Attributes.GetNamedItem("value").Value = txtProcessLimit.Text
                            End Select
                            ' Traced after the Select, so the value shown is the one about to be
                            ' saved, or the untouched old value for keys not listed.
                            trace("   Key: " & node.Attributes.GetNamedItem("key").Value & " | value: " & node.Attributes.GetNamedItem("value").Value, boolDebug, strDebugLocation)
                        Next
                    End If
                Next


                'UPDATE /configuration/system.web/membership/providers *********************************************************************************
                trace("  membership/providers", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/system.web/membership/providers")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        For Each node In oXmlNode.ChildNodes
                            ' AndAlso reads the name attribute only on add elements, so other
                            ' children are skipped. Only the provider named
                            ' MembershipProvider is changed.
                            If node.Name = "add" AndAlso node.Attributes.GetNamedItem("name").Value = "MembershipProvider" Then
                                node.Attributes.GetNamedItem("connectionUsername").Value = txtADUserName.Text
                                node.Attributes.GetNamedItem("connectionPassword").Value = txtADPassword.Text
                                ' The password is masked in the trace; the user name is written as
                                ' entered.
                                trace("   connectionUsername: " & node.Attributes.GetNamedItem("connectionUsername").Value & " | connectionPassword: " & "********", boolDebug, strDebugLocation)
                            End If
                        Next
                    End If
                Next

                'UPDATE /configuration/system.net/mailSettings/smtp *********************************************************************************
                trace("  smtp", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/system.net/mailSettings/smtp")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        ' The from attribute sits on the smtp element itself. Host, userName and
                        ' password go on each of its children, so every child must carry all
                        ' three.
                        oXmlNode.Attributes.GetNamedItem("from").Value = txtSMTPFrom.Text

                        For Each node In oXmlNode.ChildNodes
                            node.Attributes.GetNamedItem("host").Value = txtSMTPHost.Text
                            node.Attributes.GetNamedItem("userName").Value = txtSMTPUserName.Text
                            node.Attributes.GetNamedItem("password").Value = txtSMTPPassword.Text

                            trace("   from: " & oXmlNode.Attributes.GetNamedItem("from").Value & " | host: " & node.Attributes.GetNamedItem("host").Value & " | userName: " & node.Attributes.GetNamedItem("userName").Value & " | password: " & "********", boolDebug, strDebugLocation)
                        Next
                    End If
                Next

            Case "JALVIRIOWeb"   'Configure WEB RoboForm
                'UPDATE /configuration/connectionStrings *********************************************************************************
                trace("  connectionStrings", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/connectionStrings")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        For Each node In oXmlNode.ChildNodes
                            Select Case node.Attributes.GetNamedItem("name").Value
                                Case "JALVIRIO"
                                    node.Attributes.GetNamedItem("connectionString").Value = strSQLConnection
                                Case "ADServer"
                                    node.Attributes.GetNamedItem("connectionString").Value = FormatADServer(txtADServer.Text)
                            End Select
                            trace("   name: " & node.Attributes.GetNamedItem("name").Value, boolDebug, strDebugLocation)
                        Next
                    End If
                Next

                'UPDATE /configuration/appSettings *********************************************************************************
                trace("  appSettings", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/appSettings")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        For Each node In oXmlNode.ChildNodes
                            Select Case node.Attributes.GetNamedItem("key").Value
                                Case "RFOnlineAPI"
                                    node.Attributes.GetNamedItem("value").Value = txtRFOnlineAPI.Text
                                Case "GSOnlineAPI"
                                    node.Attributes.GetNamedItem("value").Value = txtGSOnlineAPI.Text
                                Case "DebugMode"
                                    node.Attributes.GetNamedItem("value").Value = txtRFDebugMode.Text
                                Case "DebugLocation"
                                    ' Same joining rule as the service file: "C:\JALVIRIO\" yields
                                    ' "C:\JALVIRIO\Web\".
                                    node.Attributes.GetNamedItem("value").Value = txtFolder.Text & "Web\"
                            End Select

                            trace("   Key: " & node.Attributes.GetNamedItem("key").Value & " | value: " & node.Attributes.GetNamedItem("value").Value, boolDebug, strDebugLocation)
                        Next
                    End If
                Next

                'UPDATE /configuration/system.net/mailSettings/smtp *********************************************************************************
                trace("  smtp", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/system.net/mailSettings/smtp")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        oXmlNode.Attributes.GetNamedItem("from").Value = txtSMTPFrom.Text

                        For Each node In oXmlNode.ChildNodes
                            node.Attributes.GetNamedItem("host").Value = txtSMTPHost.Text
                            node.Attributes.GetNamedItem("userName").Value = txtSMTPUserName.Text
                            node.Attributes.GetNamedItem("password").Value = txtSMTPPassword.Text

                            trace("   from: " & oXmlNode.Attributes.GetNamedItem("from").Value & " | host: " & node.Attributes.GetNamedItem("host").Value & " | userName: " & node.Attributes.GetNamedItem("userName").Value & " | password: " & "********", boolDebug, strDebugLocation)
                        Next
                    End If
                Next


                'UPDATE /configuration/system.web/membership/providers *********************************************************************************
                trace("  membership/providers", boolDebug, strDebugLocation)
                oXmlNodeList = oXmlDoc.SelectNodes("/configuration/system.web/membership/providers")

                For Each oXmlNode In oXmlNodeList
                    If oXmlNodeList.Count = 1 Then
                        For Each node In oXmlNode.ChildNodes
                            ' Unlike the service file, every add element here receives the
                            ' directory credentials, whatever its name.
                            If node.Name = "add" Then
                                node.Attributes.GetNamedItem("connectionUsername").Value = txtADUserName.Text
                                node.Attributes.GetNamedItem("connectionPassword").Value = txtADPassword.Text
                                trace("   connectionUsername: " & node.Attributes.GetNamedItem("connectionUsername").Value & " | connectionPassword: " & "********", boolDebug, strDebugLocation)
                            End If
                        Next
                    End If
                Next
        End Select

        ' Save runs only after every section has been edited. An exception anywhere above leaves
        ' the file on disk as it was, so no partial update is ever written.
        oXmlDoc.Save(strFileLocation)


    End Sub
#End Region

End Class
