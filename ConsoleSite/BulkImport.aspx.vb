' Uploads a ZIP archive to the company's server folder, unpacks it and records in the database
' each unpacked file whose extension starts with ".rf", except ".rfk". btnContinue_Click saves and
' unpacks the archive. It keeps the returned XML file list in Session("strFiles") and the file
' count in Session("intTotalCount"), then calls ProcessRFFiles. ProcessRFFiles checks every listed
' file before it writes any database record, and it stops at the first file that needs a master
' password by showing the password panel. btnConfirmPass_Click checks that one file and then
' reruns ProcessRFFiles from the same session list, so the upload handler must run first in the
' session.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Configuration

Partial Class Admin_BulkImport
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Dim bl As New BL.JALVIRIOConsoleBL
    Dim blC As New BL.JALVIRIOCommon
    ''' <summary>
    ''' Collects a message for btnContinue_Click; its Finally block shows the message through the
    ''' validator only when the field is not empty.
    ''' </summary>
    Dim strErr As String = ""
    ''' <summary>
    ''' True only when the DebugMode setting is exactly "1"; every blC.trace call receives this
    ''' flag.
    ''' </summary>
    Dim boolDebug As Boolean = ConfigurationManager.AppSettings.Item("DebugMode") = "1"
    Dim strDebugLocation As String = ConfigurationManager.AppSettings.Item("DebugLocation")

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Dim xmldoc As New XmlDocument
        ' Keeps the XML loader from fetching external resources named in the file list.
        xmldoc.XmlResolver = Nothing
        Dim intTotalCount As Integer
        Try
            blC.trace("BulkImport - btnContinue_Click", boolDebug, strDebugLocation)
            ' The folder comes from the first row of the company record for Session("CID"), and
            ' the upload, the unpacking and the validation all use it.
            Dim RFServerFilePath As String = bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0).Item("RFServerFilePath").ToString
            Dim fileName, fileExt As String
            ' Slashes become backslashes so the loop below only has to search for one separator
            ' character.
            fileName = UploadFile.PostedFile.FileName.Replace("/", "\")
            ' Cuts everything up to the last backslash or forward slash, so a full client path such as
            ' "C:\data\set.zip" becomes "set.zip".
            intTotalCount = InStr(fileName, "\")
            Do While intTotalCount > 0
                fileName = Mid(fileName, intTotalCount + 1)
                intTotalCount = InStr(fileName, "\")
            Loop

            ' Takes the last three characters in upper case, so "set.zip" gives "ZIP" and
            ' "data.tar.gz" gives ".GZ", which falls to Case Else.
            fileExt = UCase(Right(fileName, 3))
            blC.trace(" RFMPRPath: " & RFServerFilePath & " | fileName: " & fileName & " | fileExt: " & fileExt & " | FileLength: " & UploadFile.PostedFile.InputStream.Length, boolDebug, strDebugLocation)

            ' An empty upload does nothing and sets no error message.
            If Not UploadFile.PostedFile.InputStream.Length <= 0 Then
                Select Case fileExt

                    Case "ZIP"
                        Dim strFiles As String
                        blC.trace(" blC.UploadFile", boolDebug, strDebugLocation)
                        blC.UploadFile(UploadFile, blC.updateFolderName(RFServerFilePath) & fileName)
                        pnlResults.Visible = True
                        lblResults.Text = "Your file (" & fileName & ") has been succesfully uploaded."

                        blC.trace(" blC.Decompress", boolDebug, strDebugLocation)
                        ' The returned string is XML whose /Files/File elements carry FileName and
                        ' path attributes, and ProcessRFFiles reads those attributes later.
                        strFiles = blC.Decompress(blC.updateFolderName(RFServerFilePath), fileName, boolDebug, strDebugLocation)
                        ' Kept in session because ProcessRFFiles runs again from
                        ' btnConfirmPass_Click on a later postback, and the file list is not
                        ' stored anywhere else.
                        Session("strFiles") = strFiles
                        xmldoc.Load(New StringReader(strFiles))
                        Dim nodes As XmlNodeList = xmldoc.SelectNodes("/Files/File")
                        Session("intTotalCount") = nodes.Count

                        lblResults.Text = "Your file (" & fileName & ") has been succesfully uploaded and " & Session("intTotalCount") & " Files unpacked."
                        ' The archive name is kept in a control so the final result message can
                        ' still show it after a password postback.
                        txtZIPFileName.Text = fileName

                        blC.trace(" ProcessRFFiles - RFMPRPath: " & RFServerFilePath, boolDebug, strDebugLocation)
                        ProcessRFFiles(RFServerFilePath)

                    Case Else
                        strErr = " Invalid File Name or Type"
                End Select

            End If

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)
        Finally
            If strErr <> "" Then
                Me.valUser.ErrorMessage = strErr
                Me.valUser.IsValid = False
            End If
        End Try
    End Sub

    Private Sub ProcessRFFiles(ByVal RFServerFilePath As String)
        Dim boolValidate As Boolean = True
        Dim intTotalCount As Integer = 0

        Dim masterPass As String = passwordField.text
        Dim fileSpecs As Data.DataSet
        Dim extension As String
        Dim fileName As String
        Dim dirInfo As DirectoryInfo
        Dim nodes As XmlNodeList
        Dim doc As New XmlDocument
        fileSpecs = New DataSet

        blC.trace(" DirectoryInfo - RFMPRPath: " & blC.updateFolderName(RFServerFilePath), boolDebug, strDebugLocation)
        dirInfo = New DirectoryInfo(blC.updateFolderName(RFServerFilePath))
        doc = New XmlDocument
        doc.XmlResolver = Nothing

        doc.Load(New StringReader(Session("strFiles")))
        nodes = doc.SelectNodes("/Files/File")
        ' First pass: checks files only. For example, "a.rf1" gives the extension ".rf1", whose
        ' first three characters are ".rf", so it is checked, while ".rfk" files and all other
        ' extensions are skipped.
        For Each node As Object In nodes
            fileName = node.Attributes.GetNamedItem("FileName").Value

            extension = Path.GetExtension(node.Attributes.GetNamedItem("path").Value & node.Attributes.GetNamedItem("FileName").Value)
            blC.trace("   Validating File - Name : " & fileName & " | Extension: " & extension, boolDebug, strDebugLocation)
            Select Case Left(extension, 3)
                Case ".rf"
                    If extension <> ".rfk" Then
                        blC.trace("    bl.ValidateFile - CID : " & Session("CID") & " | RFMPRPath: " & blC.updateFolderName(RFServerFilePath) & " | Name: " & fileName, boolDebug, strDebugLocation)
                        ' A file that passes with an empty password needs no further step. A file
                        ' that passes only with the entered master password is transferred,
                        ' together with the server master password from the company record.
                        If bl.ValidateFile(Session("CID"), valUser, blC.updateFolderName(RFServerFilePath), fileName, "") = False Then
                            If bl.ValidateFile(Session("CID"), valUser, blC.updateFolderName(RFServerFilePath), fileName, masterPass) = True Then
                                bl.transferFile(RFServerFilePath, RFServerFilePath, fileName, File.GetLastWriteTime(RFServerFilePath & fileName).ToString, masterPass, bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0).Item("RFServerMP").ToString, False, True, True, boolDebug, strDebugLocation)
                            Else
                                ' The first file that fails both checks ends the run, and its name
                                ' is kept in txtRFFileName for btnConfirmPass_Click. Because of
                                ' this early exit, no database record is written until every file
                                ' in the list passes.
                                boolValidate = False
                                lblFilePassword.Text = "The Master Password on one or more Files within this ZIP does not match the Server Master Password." & "<br /><br />Please enter the Master Password for this file ( " & fileName & " ):"
                                lblResults.Text = ""
                                pnlPassword.Visible = True
                                txtRFFileName.Text = fileName
                                ' The validator is reset so the password panel appears without an
                                ' error message left over from the ValidateFile calls.
                                Me.valUser.ErrorMessage = ""
                                Me.valUser.IsValid = True
                                Exit Sub
                            End If
                        Else
                        End If
                    End If
                Case Else
            End Select
        Next

        If boolValidate = True Then
            ' Second pass, reached only when the first pass found no file that needs a password.
            ' It uses the same extension filter to insert or update one record per file.
            For Each node As Object In nodes
                fileName = node.Attributes.GetNamedItem("FileName").Value

                extension = Path.GetExtension(node.Attributes.GetNamedItem("path").Value & node.Attributes.GetNamedItem("FileName").Value)
                Select Case Left(extension, 3)
                    Case ".rf"
                        If extension <> ".rfk" Then
                            ' If no row comes back, FID 0 with the uploaded name is sent.
                            ' Otherwise the existing FID and its stored FileName are reused, so
                            ' uploading the same name again updates the record and does not add a
                            ' second one.
                            fileSpecs = bl.findDupRFFile(0, CInt(Session("CID")), fileName)
                            If fileSpecs.Tables(0).Rows.Count = 0 Then
                                blC.trace("    bl.updRFFile - FID: 0", boolDebug, strDebugLocation)
                                ' FilePath.Text holds the folder chosen in ddlFilePath or typed in
                                ' after btnEditFilePath_Click.
                                bl.updRFFile(0, CInt(Session("CID")), FilePath.Text, fileName, fileName, "", "", "", "")
                                intTotalCount += 1
                            Else
                                blC.trace("    bl.updRFFile - FID: " & fileSpecs.Tables(0).Rows(0).Item("FID").ToString, boolDebug, strDebugLocation)
                                bl.updRFFile(fileSpecs.Tables(0).Rows(0).Item("FID"), CInt(Session("CID")), FilePath.Text, fileName, fileSpecs.Tables(0).Rows(0).Item("FileName"), "", "", "", "")
                                intTotalCount += 1
                            End If
                        End If
                    Case Else
                End Select
            Next


            blC.trace(" Record Count: " & intTotalCount, boolDebug, strDebugLocation)
            ' Session("intTotalCount") counts every unpacked file, while intTotalCount counts only
            ' the ".rf" files written to the database, so the two numbers can differ.
            lblResults.Text = "Your file (" & txtZIPFileName.Text & ") has been succesfully uploaded, " & Session("intTotalCount") & " Files unpacked, and " & intTotalCount & " Files added/updated in the database."
        End If


    End Sub

    Protected Sub btnConfirmPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfirmPass.Click
        Dim boolValidate As Boolean
        Dim RFMPRPath As String = bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0).Item("RFServerFilePath").ToString
        blC.trace(" BulkImport - btnConfirmPass_Click", boolDebug, strDebugLocation)
        Dim masterPass As String = passwordField.Text
        ' The file name is read from a text box posted back by the browser. It is used only if it
        ' has no characters that are invalid in a file name, such as a backslash, and is not "."
        ' or "..".
        If IsPlainFileName(txtRFFileName.Text) Then
            boolValidate = bl.ValidateFile(Session("CID"), valUser, RFMPRPath, txtRFFileName.Text, masterPass)
        Else
            boolValidate = False
        End If
        ' On success the file is transferred first and then the whole list is processed again.
        ' Files checked before are checked again, and the next file that fails brings the panel
        ' back.
        If boolValidate = True Then
            pnlPassword.Visible = False
            bl.transferFile(RFMPRPath, RFMPRPath, txtRFFileName.Text, File.GetLastWriteTime(RFMPRPath & txtRFFileName.Text).ToString, masterPass, bl.selJALVIRIOCompany(Session("CID")).Tables(0).Rows(0).Item("RFServerMP").ToString, False, True, True, boolDebug, strDebugLocation)
            ProcessRFFiles(RFMPRPath)
        Else
            ' On failure the panel stays open and the password box is cleared for another try.
            Me.valUser.ErrorMessage = "Master Password does not match File. Please try again."
            passwordField.Text = ""
        End If
    End Sub

    Private Function IsPlainFileName(ByVal name As String) As Boolean
        ' For example, "a.rf1" returns True, while "..\a.rf1", "" and ".." return False.
        Return Not String.IsNullOrEmpty(name) AndAlso name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso name <> "." AndAlso name <> ".."
    End Function

    Protected Sub btnCancelPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelPass.Click
        passwordField.Text = ""
        ' Closing the panel ends the run, and the second pass never starts for this upload.
        pnlPassword.Visible = False
    End Sub

    Protected Sub btnEditFilePath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditFilePath.Click
        pnlFilePath.Visible = False
        FilePath.Visible = True
    End Sub

    Protected Sub ddlFilePath_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlFilePath.SelectedIndexChanged
        FilePath.Text = ddlFilePath.SelectedValue
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack = False Then
            ' The folder list is filled only on the first request, so postbacks keep the user's
            ' selection.
            bl.loadChildObject(Session("CID"), ddlFilePath, "FilePath", 0, "")
        End If
    End Sub

End Class
