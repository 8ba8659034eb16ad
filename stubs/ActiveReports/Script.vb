' Stand-in for the report scripting of the ActiveReports for .NET reporting library: a report's script (Visual
' Basic) is compiled through Roslyn into a class that sees the report as rpt and each named item under its name;
' its procedures named ActiveReport_<event> and <section>_<event> run when those events are raised.

Imports System.Reflection
Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic

Namespace DataDynamics.ActiveReports

    Partial Public Class ActiveReport

        Private ReadOnly _namedItems As New Dictionary(Of String, Object)
        Private _scriptObject As Object
        Private _scriptType As Type
        Private _scriptSource As String

        Public Property Script As String = ""
        Public Property ScriptLanguage As String = "VB.NET"

        ''' <summary>Makes an object visible to the script under a name.</summary>
        Public Sub AddNamedItem(ByVal name As String, ByVal item As Object)
            _namedItems(name) = item
            _scriptObject = Nothing
            _scriptType = Nothing
        End Sub

        ''' <summary>Drops the script and its named objects.</summary>
        Public Sub ResetScripts()
            Script = ""
            _namedItems.Clear()
            _scriptObject = Nothing
            _scriptType = Nothing
            _scriptSource = Nothing
        End Sub

        ''' <summary>Runs the script procedure of that name, if the script has one.</summary>
        Private Sub RunScript(ByVal procedure As String)
            If String.IsNullOrEmpty(Script) Then Return
            If _scriptType Is Nothing OrElse _scriptSource <> Script Then
                _scriptType = CompileScript()
                _scriptObject = Nothing
            End If
            If _scriptObject Is Nothing OrElse ReportStartScript(procedure) Then
                _scriptObject = Activator.CreateInstance(_scriptType)
                _scriptType.GetField("rpt").SetValue(_scriptObject, Me)
                For Each kv In _namedItems
                    _scriptType.GetField(kv.Key).SetValue(_scriptObject, kv.Value)
                Next
            End If
            Dim m As MethodInfo = _scriptObject.GetType().GetMethod(procedure, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If m Is Nothing Then Return
            Try
                If m.GetParameters().Length = 2 Then
                    m.Invoke(_scriptObject, New Object() {Me, EventArgs.Empty})
                Else
                    m.Invoke(_scriptObject, Nothing)
                End If
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try
        End Sub

        ''' <summary>A new run starts the script afresh (its own variables included).</summary>
        Private Shared Function ReportStartScript(ByVal procedure As String) As Boolean
            Return String.Equals(procedure, "ActiveReport_ReportStart", StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function CompileScript() As Type
            If Not String.Equals(ScriptLanguage, "VB.NET", StringComparison.OrdinalIgnoreCase) AndAlso Not String.Equals(ScriptLanguage, "VB", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Report scripts in " & ScriptLanguage & " are not supported; use VB.NET.")
            End If
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("Imports System")
            sb.AppendLine("Imports System.Collections.Generic")
            sb.AppendLine("Imports System.Data")
            sb.AppendLine("Imports System.Drawing")
            sb.AppendLine("Imports Microsoft.VisualBasic")
            sb.AppendLine("Imports DataDynamics.ActiveReports")
            sb.AppendLine("Public Class ReportScript")
            sb.AppendLine("Public rpt As DataDynamics.ActiveReports.ActiveReport")
            For Each name As String In _namedItems.Keys
                sb.AppendLine("Public " & name & " As Object")
            Next
            sb.AppendLine(Script)
            sb.AppendLine("End Class")
            Dim tree As SyntaxTree = VisualBasicSyntaxTree.ParseText(sb.ToString())
            Dim refs As New List(Of MetadataReference)
            For Each t As Type In {GetType(Object), GetType(Uri), GetType(Enumerable), GetType(DataTable), GetType(Drawing.Color), GetType(Xml.XmlDocument),
                                   GetType(Microsoft.VisualBasic.Constants), GetType(ComponentModel.Component), GetType(ActiveReport)}
                refs.Add(MetadataReference.CreateFromFile(t.Assembly.Location))
            Next
            Dim options As New VisualBasicCompilationOptions(OutputKind.DynamicallyLinkedLibrary, optionStrict:=OptionStrict.Off, optionExplicit:=False, optionInfer:=True)
            Dim comp As VisualBasicCompilation = VisualBasicCompilation.Create("ReportScript" & Guid.NewGuid().ToString("N"), {tree}, refs, options)
            Using ms As New IO.MemoryStream
                Dim result As Emit.EmitResult = comp.Emit(ms)
                If Not result.Success Then
                    Dim errors As New List(Of String)
                    For Each d As Diagnostic In result.Diagnostics
                        If d.Severity = DiagnosticSeverity.Error Then errors.Add(d.GetMessage())
                    Next
                    Throw New InvalidOperationException("The report script does not compile: " & String.Join("; ", errors))
                End If
                _scriptSource = Script
                Return Assembly.Load(ms.ToArray()).GetType("ReportScript")
            End Using
        End Function

    End Class

End Namespace
