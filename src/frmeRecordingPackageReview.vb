' Shows one e-recording request package in an embedded review control. The constructor stores the
' package and routes the control's close request to this form. On load, a background worker builds
' the PackageBinding off the UI thread, and the form closes at once if no package was given. When
' the worker completes, the form either shows the error and closes, or binds the control and
' package info and titles itself with the package number. It then selects the first document in
' the list. _packageBinding is read only after the worker has finished writing it.
Imports BrateNo.Automation
Imports BrateNo.Automation.Receipts
Imports BrateNo.Utilities

Namespace BrateNo
Public Class frmeRecordingPackageReview
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach DoWork and RunWorkerCompleted.
    ''' </summary>
    Private WithEvents _loader As New System.ComponentModel.BackgroundWorker()
    Private _package As ERecordingModule.IRequestPackage
    Private _receipt As New Receipt()
    Private _packageBinding As BrateNo.eRecording.UI.PackageBinding


    Public Sub New(ByVal package As ERecordingModule.IRequestPackage)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _package = package
        AddHandler ERecPackageReview1.FormCloseRequest, AddressOf CloseRequest

    End Sub

    Private Sub frmeRecordingPackageReview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        GC.Collect()
    End Sub


    Private Sub frmeRecordingPackageReview_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If Not _package Is Nothing Then
            _loader.RunWorkerAsync()
        Else
            Me.Close()
        End If

    End Sub


    Private Sub _loader_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles _loader.DoWork
        ' Runs on a worker thread, so it only builds the binding and does not touch any controls.
        _packageBinding = New eRecording.UI.PackageBinding(_package)
    End Sub


    Private Sub _loader_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _loader.RunWorkerCompleted
        ' An exception thrown in DoWork arrives here as e.Error; the form reports it and closes
        ' without binding.
        If e.Error IsNot Nothing Then
            MessageBox.Show(Me, e.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Return
        End If
        ERecPackageReview1.DataContext = _packageBinding
        ERecPackageReview1.PackageInfo.DataContext = _package

        Me.Text = "ePackage [" & _package.PackageNumber & "]"
        With ERecPackageReview1.DocList
            ' The check guards an empty document list, where setting SelectedIndex to 0 would be
            ' out of range.
            If .TheList.Items.Count > 0 Then
                .TheList.SelectedIndex = 0
            End If
        End With

    End Sub

    Public Sub CloseRequest()

        Me.Close()

    End Sub
End Class
End Namespace
