Namespace BrateNo

''' <summary>
''' Collects criteria strings and renders them either as a WHERE clause or as extra AND terms.
''' </summary>
Public Class SqlUtil
    Dim mText As String

    Dim mCriteriaCollection As New Collection
    Public Sub ClearCriteria()
        mCriteriaCollection = New Collection
    End Sub
    Public Sub AddCriteria(ByVal Criteria As String)
        ' Empty strings are skipped, and so is Nothing, since VB compares it equal to "".
        If Criteria <> "" Then
            mCriteriaCollection.Add(Criteria)
        End If
    End Sub
    Public ReadOnly Property HasCriteria()
        Get
            Return mCriteriaCollection.Count > 0
        End Get
    End Property
    Public Function GetAndCriteriaString() As String
        Dim c As String
        Dim Ret As String
        For Each c In mCriteriaCollection
            ' For example, "a=1" and "b=2" give " AND a=1 AND b=2"; with no criteria, Nothing is
            ' returned.
            Ret &= " AND " & c
        Next
        Return Ret
    End Function
    Public Function GetCriteriaString() As String
        Dim c As String
        Dim Ret As String
        Dim bfFirst As Boolean = True

        For Each c In mCriteriaCollection
            If bfFirst Then
                ' The first criterion opens with "WHERE " and no leading space, giving "WHERE a=1
                ' AND b=2".
                Ret = "WHERE " & c
                bfFirst = False
            Else
                Ret &= " AND " & c
            End If
        Next
        Return Ret
    End Function

End Class
End Namespace
