' Serves the ~/API/get-jobs.aspx page by adding page setup to API_default. The constructor records
' the page's path and, once per application domain, the two files it depends on.
' FrameworkInitialize then attaches that shared list to each instance and validates input before
' the request runs.
Imports System.Runtime.CompilerServices
Imports System.Web

Namespace ASP
    <CompilerGlobalScope>
    Public Class api_get_jobs_aspx
        Inherits API_default

        ''' <summary>
        ''' This is shared across instances, so only the first construction builds the dependency
        ''' list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/API/get-jobs.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/API/get-jobs.aspx"
                dependencies(1) = "~/API/get-jobs.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so this allows very long-running requests.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' False stops page event methods from being bound automatically by name.
                Return False
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As api_get_jobs_aspx)
            Me.InitializeCulture()
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Request values such as form and query fields are checked for dangerous markup when
            ' they are read.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 5381
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
