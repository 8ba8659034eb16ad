' Reads the stored database version from the "db_ver" option and picks the update commands newer
' than it, up to the fixed target in iNewestVersion. CheckDBVersion shows those commands in a
' dialog and returns whether the user confirmed with OK. RequiredUpdateCount only counts them.
Namespace BrateNo
Partial Public Class DatabaseVersion
    Private iNewestVersion As Integer = 217
    Public Function CheckDBVersion(ByVal parent As Form) As Boolean
        Dim currentVersion As Integer
        Dim updates As Collection
        Dim f As frmDBUpdate

        ' A database already at or above the target returns True without showing any dialog.
        CheckDBVersion = True

        ' Val turns text that is not a number into 0, so every update up to the target is then
        ' needed.
        currentVersion = Val(GetOption("db_ver"))

        If currentVersion < iNewestVersion Then
            updates = GetRequiredUpdates(currentVersion)
            f = New frmDBUpdate
            f.colCommands = updates

            If f.ShowDialog(parent) = DialogResult.OK Then
                CheckDBVersion = True
            Else
                CheckDBVersion = False
            End If
        End If
    End Function
    Public Function RequiredUpdateCount() As Integer
        Dim currentVersion As Integer
        Dim updates As New Collection

        currentVersion = Val(GetOption("db_ver"))
        If currentVersion < iNewestVersion Then
            updates = GetRequiredUpdates(currentVersion)
        End If

        RequiredUpdateCount = updates.Count
    End Function
    Private Function GetRequiredUpdates(ByVal CurrentVersion As Integer) As Collection
        Dim updates As Collection
        Dim colToReturn As New Collection
        Dim cmd As DataCommand

        updates = GetAllUpdates()

        For Each cmd In updates
            ' With stored version 215, only commands with versions 216 and 217 are kept.
            If cmd.Version > CurrentVersion And cmd.Version <= iNewestVersion Then
                colToReturn.Add(cmd)
            End If
        Next
        GetRequiredUpdates = colToReturn
    End Function
End Class
End Namespace
