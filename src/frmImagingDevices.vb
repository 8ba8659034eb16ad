' Form whose constructor runs InitializeComponent; its Load handler and LoadDeviceList have empty
' bodies.
Namespace BrateNo
Public Class frmImagingDevices

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub frmImagingDevices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub LoadDeviceList()


    End Sub
End Class
End Namespace
