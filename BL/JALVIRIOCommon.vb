Imports System.IO
Imports System.IO.Compression
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Web.UI.WebControls
Imports System.Xml.Linq

''' <summary>
''' Helpers shared by the console's pages, services and data access.
''' </summary>
Public Class JALVIRIOCommon

    ''' <summary>The value as text, or replace when it is Nothing, DBNull or empty.</summary>
    Public Function nz(ByVal val As Object, Optional ByVal replace As Object = "") As String
        If val Is Nothing OrElse IsDBNull(val) OrElse val.ToString = "" Then
            Return IIf(replace Is Nothing, "", replace.ToString)
        End If
        Return val.ToString
    End Function

    Public Sub trace(ByVal strMessage As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String)
        CALRAZO.Common.trace(strMessage, boolDebug, strDebugLocation)
    End Sub

    ''' <summary>Adds the error's text to strErr for the page to show; a redirect's thread abort is no error.</summary>
    Public Sub ProcessUnhandledException(ByVal ex As Exception, ByRef strErr As String)
        If TypeOf ex Is Threading.ThreadAbortException Then Return
        strErr = nz(strErr, "") & IIf(nz(strErr, "") = "", "", "<br />") & "An unexpected error occurred: " & ex.Message
    End Sub

    ''' <summary>
    ''' Sends an HTML mail through the SMTP server and sender of system.net/mailSettings. errOut
    ''' stays "" when the mail went, else it holds the reason.
    ''' </summary>
    Public Sub SendMailMessage(ByVal strTo As String, ByVal strCC As String, ByVal strBCC As String, ByVal strSubject As String, ByVal strBody As String, ByRef errOut As Object, ByVal strFormat As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String)
        errOut = ""
        Try
            Using message As New MailMessage()
                message.To.Add(strTo)
                If nz(strCC) <> "" Then message.CC.Add(strCC)
                If nz(strBCC) <> "" Then message.Bcc.Add(strBCC)
                message.Subject = strSubject
                message.Body = strBody
                message.IsBodyHtml = True
                Using client As New SmtpClient()
                    client.Send(message)
                End Using
            End Using
            trace("  SendMailMessage - sent to " & strTo, boolDebug, strDebugLocation)
        Catch ex As Exception
            errOut = "The message could not be sent: " & ex.Message
            trace("  SendMailMessage - " & errOut.ToString, boolDebug, strDebugLocation)
        End Try
    End Sub

    Public Sub UploadFile(ByVal ctl As FileUpload, ByVal strFullPath As String)
        ctl.SaveAs(strFullPath)
    End Sub

    ''' <summary>This server's id, the same on every call on one machine.</summary>
    Public Function createID() As String
        Using hash As MD5 = MD5.Create()
            Return BitConverter.ToString(hash.ComputeHash(Text.Encoding.UTF8.GetBytes(Environment.MachineName.ToUpperInvariant))).Replace("-", "")
        End Using
    End Function

    ''' <summary>The company's time zone (a Windows zone name), or this server's when the name is unknown here.</summary>
    Private Function CompanyTimeZone(ByVal CID As Integer) As TimeZoneInfo
        Dim company As DataTable = New DataAccess().JALVIRIOCompany("SELECT", CID).Tables(0)
        Try
            Return TimeZoneInfo.FindSystemTimeZoneById(company.Rows(0)("TimeZone").ToString)
        Catch ex As Exception
            Return TimeZoneInfo.Local
        End Try
    End Function

    ''' <summary>A server time shown in the company's time zone; "" for an empty or unreadable value.</summary>
    Public Function displayUserTimeZone(ByVal value As Object, ByVal CID As Integer) As String
        If Not IsDate(value) Then Return ""
        Return TimeZoneInfo.ConvertTime(DateTime.SpecifyKind(CDate(value), DateTimeKind.Unspecified), TimeZoneInfo.Local, CompanyTimeZone(CID)).ToString
    End Function

    ''' <summary>A time typed in the company's time zone, as server time for storage; "" for an empty or unreadable value.</summary>
    Public Function saveTime(ByVal value As String, ByVal CID As Integer) As String
        If Not IsDate(value) Then Return ""
        Return TimeZoneInfo.ConvertTime(DateTime.SpecifyKind(CDate(value), DateTimeKind.Unspecified), CompanyTimeZone(CID), TimeZoneInfo.Local).ToString
    End Function

    ''' <summary>The folder with one closing backslash, so a file name can follow it.</summary>
    Public Function updateFolderName(ByVal strPath As String) As String
        strPath = nz(strPath, "")
        If strPath = "" Or strPath.EndsWith("\") Or strPath.EndsWith("/") Then Return strPath
        Return strPath & "\"
    End Function

    ''' <summary>The password as asterisks, for the logs.</summary>
    Public Function obfuscatePassword(ByVal strPassword As String) As String
        Return New String("*"c, Len(strPassword))
    End Function

    ''' <summary>Unpacks the ZIP into the folder and lists what it held as Files/File elements with path and FileName.</summary>
    Public Function Decompress(ByVal strFolder As String, ByVal strZipName As String, ByVal boolDebug As Boolean, ByVal strDebugLocation As String) As String
        Dim files As New XElement("Files")
        Using archive As ZipArchive = ZipFile.OpenRead(updateFolderName(strFolder) & strZipName)
            For Each entry As ZipArchiveEntry In archive.Entries
                If entry.Name = "" Then Continue For
                ' An entry at the root of the archive goes into strFolder itself; "" is the current folder.
                Dim strPath As String = Path.Combine(strFolder, Path.GetDirectoryName(entry.FullName))
                If strPath <> "" Then
                    strPath = strPath.TrimEnd("\"c, "/"c) & Path.DirectorySeparatorChar
                    Directory.CreateDirectory(strPath)
                End If
                entry.ExtractToFile(strPath & entry.Name, True)
                files.Add(New XElement("File", New XAttribute("path", strPath), New XAttribute("FileName", entry.Name)))
            Next
        End Using
        trace("  Decompress - " & strZipName & ": " & files.Elements.Count & " file(s)", boolDebug, strDebugLocation)
        Return files.ToString
    End Function

    ''' <summary>True when the password has the length and at least the counts of upper, lower, digit and other characters asked for.</summary>
    Public Function ValidatePassword(ByVal strPassword As String, ByVal intMinLength As Integer, ByVal intUpper As Integer, ByVal intLower As Integer, ByVal intDigit As Integer, ByVal intSpecial As Integer) As Boolean
        strPassword = nz(strPassword, "")
        Return strPassword.Length >= intMinLength _
            And strPassword.Count(AddressOf Char.IsUpper) >= intUpper _
            And strPassword.Count(AddressOf Char.IsLower) >= intLower _
            And strPassword.Count(AddressOf Char.IsDigit) >= intDigit _
            And strPassword.Count(Function(c) Not Char.IsLetterOrDigit(c)) >= intSpecial
    End Function

    ''' <summary>The column cipher, the same as CALRAZO.Encryption, since both read and write the same columns.</summary>
    Public Function Encrypt(ByVal strText As String, ByVal strKey As String) As String
        Return CALRAZO.Encryption.Encrypt(strText, strKey)
    End Function

    Public Function Decrypt(ByVal strText As String, ByVal strKey As String) As String
        Return CALRAZO.Encryption.Decrypt(strText, strKey)
    End Function

End Class
