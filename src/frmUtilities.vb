' A utilities form that offers two bulk maintenance actions through link labels. Each link asks
' for Yes/No confirmation, runs the matching routine in modMain and then reports completion. The
' public UpdateMagicNumbers and ReleaseDocs methods let other code run the same work without the
' prompts.
Namespace BrateNo
Public Class frmUtilities

    Private Sub frmUtilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Calls modMain.SetAllLegalCompare directly, with no confirmation.
    ''' </summary>
    Public Sub UpdateMagicNumbers()
        modMain.SetAllLegalCompare()


    End Sub
    Public Sub ReleaseDocs()
        modMain.ReleaseDocs()

    End Sub

    Private Sub linkMagicNumbers_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkMagicNumbers.LinkClicked
        If MessageBox.Show("Update all legal magic numbers?", _
            "Update Magic Numbers", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Runs only on Yes. The Done message shows only if the call returns without throwing.
            UpdateMagicNumbers()
            MessageBox.Show("Done!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    Private Sub linkReleaseDocs_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkReleaseDocs.LinkClicked
        If MessageBox.Show("Release all releasable documents?", _
            "Release Docs", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ReleaseDocs()
            MessageBox.Show("Done!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub
End Class
End Namespace
