Imports BL
Imports System.IO
Imports System.Web

Partial Public Class cntlDocumentation
    Inherits System.Web.UI.UserControl

    Private bl As New JALVIRIOConsoleBL
    Private blC As New JALVIRIOCommon
    ''' <summary>
    ''' Starts empty; both Finally blocks treat any non-empty text as an error and show it through
    ''' the valAdmin validator.
    ''' </summary>
    Private strErr As String = ""

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            ' Runs only on the first request, so a postback neither re-evaluates the panels nor
            ' re-opens the notes.
            If Not (IsPostBack) Then
                btnReleaseNotes.Text = "View Latest Release Notes"

                Dim infoFile As New System.IO.FileInfo(HttpContext.Current.Request.Url.AbsolutePath)
                ' FileInfo resolves the URL path against the current drive, so dropping the root
                ' removes the drive prefix, e.g. "C:\JALVIRIOConsoleWeb\Docs.aspx" becomes
                ' "JALVIRIOConsoleWeb\Docs.aspx".
                Dim strPage As String = Mid(infoFile.FullName, Len(IO.Path.GetPathRoot(infoFile.FullName)) + 1)


                ' The comparison ignores case because both sides are upper-cased; a missing
                ' SingleConsole session value counts as "False", so the docs page shows both
                ' consoles.
                If (UCase(strPage) = "DOCS.ASPX" Or UCase(strPage) = "SEGCONSOLEWEB\DOCS" Or UCase(strPage) = "SEGCONSOLEWEB\DOCS" Or UCase(strPage) = "SEGCONSOLEWEB\DOCS.ASPX") And Not CBool(blC.nz(Session("SingleConsole"), "False")) Then
                    pnlRFConsoleDoc.Visible = True
                    pnlRFLink.Visible = True
                    pnlRFDoc.Visible = True
                    pnlGSConsoleDoc.Visible = True
                    pnlGSLink.Visible = True
                    pnlGSDoc.Visible = True
                Else
                    ' Each console's three panels follow that console's session flag, which is
                    ' converted to Boolean.
                    pnlRFConsoleDoc.Visible = Session("RFConsole")
                    pnlRFLink.Visible = Session("RFConsole")
                    pnlRFDoc.Visible = Session("RFConsole")
                    pnlGSConsoleDoc.Visible = Session("GSConsole")
                    pnlGSLink.Visible = Session("GSConsole")
                    pnlGSDoc.Visible = Session("GSConsole")

                    'show release notes automatically
                    Dim releaseDate As Date
                    ' BaseDirectory ends with a separator, so "C:\Sites\App\" gives "C:\Sites\App"
                    ' and then "C:\Sites", the folder holding ReadMe.txt.
                    releaseDate = IO.File.GetLastWriteTimeUtc(System.IO.Directory.GetParent(System.IO.Directory.GetParent(System.AppDomain.CurrentDomain.BaseDirectory).ToString()).ToString & "\ReadMe.txt")

                    ' A file written 3 days ago gives a date 4 days ahead of now, so the notes
                    ' open; after 8 days they stay hidden.
                    If DateAdd(DateInterval.Day, 7, releaseDate) >= DateTime.UtcNow Then
                        Me.ShowHideReleaseNotes()
                    End If
                End If


            End If

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)

        Finally ' Display errors to user
            If strErr <> "" Then
                valAdmin.ErrorMessage = strErr
                valAdmin.IsValid = False
            End If

        End Try

    End Sub

    Private Sub ShowHideReleaseNotes()
        ' The caption is the only state; a caption matching neither case leaves everything
        ' unchanged.
        Select Case btnReleaseNotes.Text
            Case "View Latest Release Notes"
                'Read me path
                btnReleaseNotes.Text = "Hide Release Notes"
                txtReleaseNotes.Visible = True
                ' A read failure throws here and is reported by the caller's Catch.
                txtReleaseNotes.Text = My.Computer.FileSystem.ReadAllText(System.IO.Directory.GetParent(System.IO.Directory.GetParent(System.AppDomain.CurrentDomain.BaseDirectory).ToString()).ToString & "\ReadMe.txt")
            Case "Hide Release Notes"
                btnReleaseNotes.Text = "View Latest Release Notes"
                txtReleaseNotes.Visible = False
        End Select

    End Sub

    Protected Sub btnReleaseNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReleaseNotes.Click
        Try
            Me.ShowHideReleaseNotes()

        Catch ex As Exception
            blC.ProcessUnhandledException(ex, strErr)

        Finally
            If strErr <> "" Then
                valAdmin.ErrorMessage = strErr
                valAdmin.IsValid = False
            End If
        End Try
    End Sub
End Class
