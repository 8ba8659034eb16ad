' Wraps a transfer control that fills the form, passes the control's close request on through the
' form's own event, then closes the form.
Imports System.Windows.Forms

Namespace BrateNo
Partial Public Class frmTorrensTransferring

    Private _TorrensTransferringControl As AutoTorrensModule.TorrensTransferringControl

    Public Sub New(ByVal transfer As AutoTorrensModule.Domain.ITorrensTransfer, ByVal currentMemorials As System.Collections.Generic.IEnumerable(Of AutoTorrensModule.Domain.ITorrensMemorial))

        InitializeComponent()

        ' Built after InitializeComponent, so the designer setup is done before this control is
        ' added.
        _TorrensTransferringControl = New AutoTorrensModule.TorrensTransferringControl(transfer, currentMemorials)
        Me.Controls.Add(_TorrensTransferringControl)
        _TorrensTransferringControl.Dock = System.Windows.Forms.DockStyle.Fill
        AddHandler _TorrensTransferringControl.CloseTransferDialog, AddressOf CloseDialog

    End Sub

    Public Event CloseTransferDialog As EventHandler(Of AutoTorrensModule.Domain.TorrensEventArgs(Of AutoTorrensModule.Domain.ITorrensTransfer))

    Private Sub CloseDialog(ByVal sender As Object, ByVal e As AutoTorrensModule.Domain.TorrensEventArgs(Of AutoTorrensModule.Domain.ITorrensTransfer))

        ' The control, not the form, is passed on as sender, and listeners run before Close.
        RaiseEvent CloseTransferDialog(sender, e)
        Me.Close()

    End Sub

End Class
End Namespace
