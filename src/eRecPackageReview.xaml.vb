Imports System.Windows

Namespace BrateNo
''' <summary>
''' Review of one e-recording package in frmeRecordingPackageReview: the package header
''' (PackageInfo), its documents (DocList) and the selected document's details. The host sets the
''' DataContexts; Close asks the host to close the window.
''' </summary>
Partial Public Class eRecPackageReview

    Public Event FormCloseRequest()

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub DocList_SelectionChanged(ByVal document As eRecording.UI.DocumentBinding) Handles DocList.SelectionChanged
        DocDetails.DataContext = document
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles CloseButton.Click
        RaiseEvent FormCloseRequest()
    End Sub
End Class
End Namespace
