Imports DataDynamics.ActiveReports

Namespace BrateNo
''' <summary>
''' Layout and data steps the report classes share.
''' </summary>
Friend Module modReportLayout

    ''' <summary>
    ''' With Shading, colours the rows gray and white by turns (Row counts from 1, so the second row is
    ''' gray); without, shows the section's Separator line instead.
    ''' </summary>
    Friend Sub ShadeRow(ByVal Section As Section, ByVal Separator As Line, ByVal Shading As Boolean, ByVal Row As Integer)
        If Shading Then
            If Row Mod 2 = 0 Then
                Section.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Section.BackColor = Color.White
            End If
        Else
            Separator.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Moves the controls of one column to Left and sizes them to Width, as the legal-paper reports
    ''' widen the columns of their letter-paper base.
    ''' </summary>
    Friend Sub Widen(ByVal Left As Single, ByVal Width As Single, ByVal ParamArray Controls() As ARControl)
        For Each c As ARControl In Controls
            c.Left = Left
            c.Width = Width
        Next
    End Sub

    ''' <summary>
    ''' The child rows of a document through one of the DataSet's relations; none when the caller
    ''' could not add that relation.
    ''' </summary>
    Friend Function ChildRows(ByVal row As DataRow, ByVal Relation As String) As DataRow()
        If row.Table.DataSet.Relations.Contains(Relation) Then Return row.GetChildRows(Relation)
        Return New DataRow() {}
    End Function

End Module
End Namespace
