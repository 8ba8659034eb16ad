' Wraps a memorial edit control built from the given event arguments, and re-raises that control's
' EditComplete event as EditFinished, with this form as sender and the same arguments.
Namespace BrateNo
Public Class frmTorrensMemorialEdit
    Public Event EditFinished As EventHandler(Of AutoTorrensModule.Domain.TorrensEventArgs(Of AutoTorrensModule.Domain.ITorrensMemorial))

    Public Sub New(ByVal e As AutoTorrensModule.Domain.TorrensMemorialEventArgs)
        InitializeComponent()
        Dim control As New AutoTorrensModule.TorrensMemorialEditControl(e)
        AddHandler control.EditComplete, AddressOf MemorialEdit_Complete
        Me.Controls.Add(control)
    End Sub


    Public Sub MemorialEdit_Complete(ByVal sender As System.Object, ByVal e As AutoTorrensModule.Domain.TorrensEventArgs(Of AutoTorrensModule.Domain.ITorrensMemorial))
        RaiseEvent EditFinished(Me, e)
    End Sub
End Class
End Namespace
