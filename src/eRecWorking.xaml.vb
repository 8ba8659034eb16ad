' Dialog that displays a status message. Setting Status stores the string and copies it into the
' StatusText element. ShowDialog only applies the requested size.
Namespace BrateNo
Public Class eRecWorking
    Implements IeRecDialog

    Public Sub New()

        InitializeComponent()

    End Sub

#Region "IeRecDialog Implementation"

    Public Event Closing As IeRecDialog.ClosingEventHandler Implements IeRecDialog.Closing

    Public Sub ShowDialog(width As Integer, height As Integer) Implements IeRecDialog.ShowDialog
        Me.Width = width
        Me.Height = height
    End Sub

    Public ReadOnly Property DialogStatus As eRecDialogStatus Implements IeRecDialog.DialogStatus
        Get

        End Get
    End Property

#End Region

    Private _Status As String

    Public Property Status As String
        Get
            Return _Status
        End Get
        Set(value As String)
            ' The setter writes to a WPF control, so it has to run on the UI thread that owns
            ' StatusText.
            _Status = value
            StatusText.Text = _Status
        End Set
    End Property

End Class
End Namespace
