' Code-behind for a WPF queue list: a double-click opens the view model's selected package in a
' review form shown as an MDI child of the main form.
Imports System.Windows.Controls
Imports System.Windows.Input
Imports AutoTorrensModule
Imports BrateNo.ViewModel
Imports ERecordingModule


Namespace BrateNo
Partial Public Class ERecordingQueueView

    Public Sub New()
        Me.InitializeComponent()

    End Sub

    Private Sub lstData_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles lstData.MouseDoubleClick
        ' The cast requires the DataContext to be an ERecordingQueueModelView.
        Dim vm As ERecordingQueueModelView = CType(Me.DataContext, ERecordingQueueModelView)
        Dim requestPackage As IRequestPackage = vm.SelectedRecord
        Dim rp As New frmeRecordingPackageReview(requestPackage)

        rp.MdiParent = modMain.MainForm
        rp.Show()
    End Sub
End Class
End Namespace
