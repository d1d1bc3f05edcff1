' Handles the upload button by looking up the destination folder for the company held in session,
' stripping the client path from the posted file name, and storing the file in that folder. ZIP
' uploads are then unpacked through Decompress, ENP uploads are only stored, and any other
' extension is rejected. Results go to the panel built by the page class, and problems are
' reported through the valUser validator in the Finally block.
Imports System
Imports System.IO
Imports System.IO.Compression
Imports System.Configuration
Imports BL
Imports System.Net.Mail
Imports System.Data

Public Class Admin_UploadMPR
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    ' Declares.
    Dim boolDebug As Boolean
    ''' <summary>
    ''' Both debug fields are refreshed from AppSettings on each click and passed on to Decompress.
    ''' </summary>
    Dim strDebugLocation As String

    Protected Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        ' Initialize variables
        Dim strMsg As String = ""
        ' Created outside the Try so the Catch block can still use it to report errors.
        Dim objJalvirioCommon As New JALVIRIOCommon()
        ' Try to upload file
        Try
            ' Create new instance of the Console object.
            Dim objJalvirioConsoleBL As New JALVIRIOConsoleBL()
            Dim intLengthFname As Integer
            Dim strFileExtension As String
            Dim strFileName As String
            Dim strFolder As String
            ' Load company information. 
            Dim objJalvirioCompany As DataSet = objJalvirioConsoleBL.selJALVIRIOCompany(CInt(Session("CID")))
            strFolder = objJalvirioCompany.Tables(0).Rows(0).Item("RFMPRPath").ToString()

            ' Forward slashes become backslashes first, so the loop below only has to look for one
            ' separator.
            strFileName = Replace(Me.UploadENC.PostedFile.FileName, "/", "\")
            intLengthFname = InStr(strFileName, "\")
            ' Get Debug info from webconfig
            boolDebug = CBool(System.Configuration.ConfigurationManager.AppSettings("DebugMode"))
            strDebugLocation = System.Configuration.ConfigurationManager.AppSettings("DebugLocation")

            ' Keeps only the text after the last backslash or forward slash, because some browsers
            ' send the full client path; "C:\a\b.zip" becomes "b.zip". Names without one pass unchanged.
            While (intLengthFname > 0)
                strFileName = Mid(strFileName, intLengthFname + 1)
                intLengthFname = InStr(strFileName, "\")
            End While

            ' Takes the last three characters, uppercased: "Keys.zip" gives "ZIP" and "user.Enp"
            ' gives "ENP".
            strFileExtension = UCase(Microsoft.VisualBasic.Right(strFileName, 3))

            ' An empty or absent file skips every branch and leaves strMsg empty, so the page
            ' shows neither a result nor an error.
            If (Me.UploadENC.PostedFile.InputStream.Length > 0) Then
                Select Case strFileExtension
                    Case "ZIP"
                        objJalvirioCommon.UploadFile(Me.UploadENC, objJalvirioCommon.updateFolderName(strFolder) & strFileName)

                        Me.pnlResults.Visible = True
                        Me.lblResults.Text = "Your file: " & Server.HtmlEncode(strFileName) & " has been succesfully uploaded."

                        Dim di As New DirectoryInfo(objJalvirioCommon.updateFolderName(strFolder))
                        ' The saved name is used as a search pattern in the folder; each match
                        ' triggers one Decompress call.
                        Dim fiArr As FileInfo() = di.GetFiles(strFileName)
                        Dim fri As FileInfo

                        For Each fri In fiArr
                            objJalvirioCommon.Decompress(objJalvirioCommon.updateFolderName(strFolder), strFileName, boolDebug, strDebugLocation)
                        Next fri
                        ' Replaces the earlier message once unpacking has returned without
                        ' throwing.
                        Me.lblResults.Text = "Your file (" & Server.HtmlEncode(strFileName) & ") has been succesfully uploaded and unpacked."
                    Case "ENP"
                        objJalvirioCommon.UploadFile(Me.UploadENC, objJalvirioCommon.updateFolderName(strFolder) & strFileName)
                        Me.pnlResults.Visible = True
                        Me.lblResults.Text = "Your file (" & Server.HtmlEncode(strFileName) & ") has been succesfully uploaded."
                    Case Else
                        ' Only recorded here; the Finally block turns it into a visible validation
                        ' error.
                        strMsg = " Invalid File Name or Type"
                End Select
            End If

        Catch ex As Exception
            ' Create an error message.
            objJalvirioCommon.ProcessUnhandledException(ex, strMsg)
        Finally
            ' If error, display error message on page.
            If strMsg <> "" Then
                ' Runs whether or not an exception occurred; setting IsValid to False makes the
                ' validator show its asterisk and expose this message.
                valUser.ErrorMessage = strMsg
                valUser.IsValid = False
            End If
        End Try
    End Sub
End Class
