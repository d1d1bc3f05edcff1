Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class fileparser_aspx
        Inherits Global.FileParser

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/FileParser.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(4) {}
                dependencies(0) = "~/FileParser.aspx"
                dependencies(1) = "~/Default.master"
                dependencies(2) = "~/Default.master.vb"
                dependencies(3) = "~/FileParser.aspx.vb"
                dependencies(4) = "~/UserControls/tix-parser.ascx"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf)
            literal.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 221
            traceData(3) = 4
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Runtime, Version=1.3.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim literal As LiteralControl = __BuildControl__control2()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <div class=""header"">" & vbCrLf & "            <div class=""title"">" & vbCrLf & "                <h1>Welcome to the GalraTro TIX Parser</h1>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div align=""center"">" & vbCrLf & "            ")
            literal.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 314
            traceData(3) = 204
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltix() As usercontrols_tix_parser_ascx
            Dim control As New usercontrols_tix_parser_ascx()
            tix = control
            control.InitializeAsUserControl(Me.Page)
            control.ID = "tix"
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 518
            traceData(3) = 34
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </div>" & vbCrLf)
            literal.TemplateControl = Me
            Dim traceData As Object() = New Object(4) {}
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 552
            traceData(3) = 18
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim header As LiteralControl = __BuildControl__control3()
            Dim control As usercontrols_tix_parser_ascx
            Dim footer As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(header)
            control = __BuildControltix()
            parser.AddParsedSubObject(control)
            footer = __BuildControl__control4()
            parser.AddParsedSubObject(footer)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As fileparser_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/Default.master"
            InitializeCulture()
            AddContentTemplate("cphHead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            AddContentTemplate("cphMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1145193245
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
