Imports System.IO

''' <summary>
''' Shown by the application framework until the Wizard main form has loaded.
''' </summary>
Public NotInheritable Class SplashScreen
    ''' <summary>
    ''' The designer leaves every label empty, so all visible text is set here at load.
    ''' </summary>
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Set up the dialog text at runtime according to the application's assembly information.  

        'Application title
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'If the application title is missing, use the application name, without the extension
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        'Version
        Version.Text = Wizard.strVersion

        'Copyright info
        Copyright.Text = My.Application.Info.Copyright & " - " & Year(Now)
    End Sub
   
End Class
