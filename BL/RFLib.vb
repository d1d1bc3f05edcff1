Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' RoboForm master-password recovery. A RoboForm client leaves its user's master password in the
''' company's MPR folder as "Domain-User_*.enp": the password encrypted (RSA, OAEP) with the
''' company's public key pub.rfk, in Base64. The private key pvt.rfk holds the RSA key as XML,
''' encrypted with the company's private-key password.
''' </summary>
Public Class RFLib

    Private blC As New JALVIRIOCommon

    ''' <summary>Puts the user's master password into sbMP, from the newest .enp file; sbMP stays empty when none opens.</summary>
    Public Sub RecoverUserPassword(ByVal strMPRPath As String, ByVal strDomain As String, ByVal strPVTKeyFile As String, ByVal strPVTPass As String, ByVal strUserName As String, ByRef sbMP As StringBuilder, ByVal boolDebug As Boolean, ByVal strDebugLocation As String)
        sbMP.Length = 0
        Try
            Dim enpFiles() As String = Directory.GetFiles(blC.updateFolderName(strMPRPath), strDomain & "-" & strUserName & "_*.enp")
            If enpFiles.Length = 0 Then
                blC.trace("  RecoverUserPassword - no .enp file for " & strUserName & " in " & strMPRPath, boolDebug, strDebugLocation)
                Return
            End If
            Dim strNewest As String = enpFiles.OrderByDescending(Function(f) File.GetLastWriteTime(f)).First
            Using rsa As New RSACryptoServiceProvider
                rsa.FromXmlString(blC.Decrypt(File.ReadAllText(strPVTKeyFile).Trim, strPVTPass))
                sbMP.Append(Encoding.UTF8.GetString(rsa.Decrypt(Convert.FromBase64String(File.ReadAllText(strNewest).Trim), True)))
            End Using
            blC.trace("  RecoverUserPassword - recovered from " & strNewest, boolDebug, strDebugLocation)
        Catch ex As Exception
            sbMP.Length = 0
            blC.trace("  RecoverUserPassword failed: " & ex.Message, boolDebug, strDebugLocation)
        End Try
    End Sub

End Class
