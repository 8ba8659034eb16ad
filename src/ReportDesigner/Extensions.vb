' Adds an ordinal suffix to a positive integer for report text.
Namespace BrateNo.ReportDesigner
Module Extensions

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Suffixed(ByVal value As Integer) As String
        ' Zero and negative numbers come back as plain digits with no suffix.
        If value > 0 Then
            Select Case True
                ' The teens are checked first: 112 gives "112th" because 112 Mod 100 is 12, while
                ' 21 falls through to give "21st".
                Case value Mod 100 = 11 Or value Mod 100 = 12 Or value Mod 100 = 13
                    Return value.ToString & "th"
                Case value Mod 10 = 1
                    Return value.ToString & "st"
                Case value Mod 10 = 2
                    Return value.ToString & "nd"
                Case value Mod 10 = 3
                    Return value.ToString & "rd"
                Case Else
                    Return value.ToString & "th"
            End Select
        Else
            Return value
        End If

    End Function
End Module
End Namespace
