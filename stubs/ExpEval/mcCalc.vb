' Stand-in for the expression evaluator library ExpEval (class mcCalc) that evaluates fee formulas, auto file-number
' conditions and label calc() expressions. It hands the expression on to the Flee expression evaluator (NuGet).
Imports Flee.PublicTypes

Namespace ExpEval

    ''' <summary>
    ''' Evaluates an arithmetic expression such as "(min(5,6)*10)+(max(6-5,0)*6)" or
    ''' "Iif(1, 4*10, 4*6)". Numbers are computed as Double; names are not case-sensitive; the
    ''' functions of System.Math (min, max, abs, round, floor, ceiling ...) and Iif can be called.
    ''' A comparison gives -1 when true and 0 when false. An expression that does not compile
    ''' throws Flee's ExpressionCompileException.
    ''' </summary>
    Public Class mcCalc

        Public Function evaluate(ByVal expression As String) As Double
            Dim context As New ExpressionContext()
            context.Options.IntegersAsDoubles = True
            context.Options.CaseSensitive = False
            context.Options.ParseCulture = Globalization.CultureInfo.InvariantCulture
            context.Imports.AddType(GetType(Math))
            context.Imports.AddType(GetType(CalcFunctions))

            Dim result As Object = context.CompileDynamic(expression).Evaluate()
            If TypeOf result Is Boolean Then Return If(CBool(result), -1.0, 0.0)
            Return Convert.ToDouble(result, Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class

    ''' <summary>
    ''' Functions of the formulas that System.Math lacks.
    ''' </summary>
    Public NotInheritable Class CalcFunctions

        ''' <summary>
        ''' truePart when the condition is non-zero, otherwise falsePart.
        ''' </summary>
        Public Shared Function Iif(ByVal condition As Double, ByVal truePart As Double, ByVal falsePart As Double) As Double
            Return If(condition <> 0, truePart, falsePart)
        End Function

        Public Shared Function Iif(ByVal condition As Boolean, ByVal truePart As Double, ByVal falsePart As Double) As Double
            Return If(condition, truePart, falsePart)
        End Function

    End Class

End Namespace
