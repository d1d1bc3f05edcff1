Imports BL
Public Class Admin_ValidatePasscards
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents valUser As System.Web.UI.WebControls.CustomValidator
    Protected WithEvents lblInfo As System.Web.UI.WebControls.Label
    Protected WithEvents btnValidate As System.Web.UI.WebControls.Button
    Protected WithEvents lblResults As System.Web.UI.WebControls.Label
    Protected WithEvents boxResults As System.Web.UI.WebControls.TextBox
    Protected WithEvents pnlResults As System.Web.UI.WebControls.Panel

    Dim bl As New JALVIRIOConsoleBL
    Dim blC As New JALVIRIOCommon
    Dim strErr As String = ""
    ''' <summary>
    ''' Shared by every request for this page, so concurrent clicks queue for the single report file
    ''' that each run deletes, rewrites and reads back.
    ''' </summary>
    Private Shared ReadOnly validationFileLock As New Object

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Builds one CSV line per stored file, holding its FID, its file name, whether the server
    ''' master password opened it and a strength verdict for each password field, then shows the
    ''' whole report in boxResults.
    ''' </summary>
    Protected Sub validateFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim passcard As New ROBOFORMLib.RfPasscard
        Dim i As Integer
        Dim ds, dsComp As DataSet
        Dim listFile, listFileAppend, listFileStart As String
        Dim serverFilePath, serverMP As String

        i = 1

        ' Both the file list and the company settings are selected by the session's company ID;
        ' the company query must return at least one row, because row 0 is read without a check.
        ds = bl.selRFFile(0, CInt(Session("CID")), "")
        dsComp = bl.selJALVIRIOCompany(CInt(Session("CID")))
        ' The path value is joined directly to the file name, so it must already end with a
        ' separator.
        listFile = dsComp.Tables(0).Rows(0).Item("RFPVTPath").ToString & "validationFile.csv"
        serverFilePath = dsComp.Tables(0).Rows(0).Item("RFServerFilePath")
        serverMP = dsComp.Tables(0).Rows(0).Item("RFServerMP")

        SyncLock validationFileLock
            'Clean earlier passcard file (if it exists)
            If My.Computer.FileSystem.FileExists(listFile) Then My.Computer.FileSystem.DeleteFile(listFile)

            ' The loop index starts at 1, so rows are read at i - 1; with no rows the body never
            ' runs.
            For i = 1 To ds.Tables(0).Rows.Count

                listFileAppend = ds.Tables(0).Rows(i - 1).Item("FID") & ", " & ds.Tables(0).Rows(i - 1).Item("FileName")

                Try
                    ' A COM exception while opening the file with the server master password is
                    ' recorded as a wrong password for that file, and the loop moves on, so one
                    ' unreadable file does not stop the report.
                    passcard.LoadFromFile(serverFilePath & ds.Tables(0).Rows(i - 1).Item("FileName"), dsComp.Tables(0).Rows(0).Item("RFServerMP"))
                Catch ex As System.Runtime.InteropServices.COMException
                    My.Computer.FileSystem.WriteAllText(listFile, listFileAppend & ", WRONG_SERVER_MASTER_PW" & vbCrLf, True)
                    Continue For
                End Try

                listFileAppend = listFileAppend & ", VALID_SERVER_MASTER_PW, "
                ' Kept so the code can check afterwards whether any password field matched.
                listFileStart = listFileAppend
                'For each field that holds a password we check if it's a strong pw
                'The result is added to the check file
                For Each fld As ROBOFORMLib.RfPasscardField In passcard.Fields
                    ' Matching is a case-sensitive substring test on the field name; a passcard
                    ' with several matching fields gets its verdicts joined with no separator, for
                    ' example "STRONGWEAK".
                    If fld.Name.ToString.Contains("password") Or fld.Name.ToString.Contains("_pass") Or fld.Name.ToString.Contains("pswrd") Then
                        If blC.ValidatePassword(fld.Value.ToString, 4, 1, 1, 1, 0) Then
                            listFileAppend = listFileAppend & "STRONG"
                        Else : listFileAppend = listFileAppend & "WEAK"
                        End If
                    End If
                Next
                ' If the line is unchanged, no password-like field was found.
                If listFileAppend = listFileStart Then listFileAppend = listFileAppend & "NOT_FOUND"
                listFileAppend = listFileAppend & vbCrLf
                My.Computer.FileSystem.WriteAllText(listFile, listFileAppend, True)

            Next
            ' The file can only be missing here when no line was written, which means the file
            ' list was empty.
            If Not My.Computer.FileSystem.FileExists(listFile) Then My.Computer.FileSystem.WriteAllText(listFile, "ERROR: Could not read any files!" & vbCrLf, True)

            ' Reading inside the lock makes the box show this request's report rather than one
            ' rewritten by another click.
            boxResults.Text = My.Computer.FileSystem.ReadAllText(listFile)
        End SyncLock
        pnlResults.Visible = True

    End Sub

End Class
