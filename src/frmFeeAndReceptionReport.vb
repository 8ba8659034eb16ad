' Designer half of a report form, where the constructor builds the controls, Dispose frees the
' designer's component container, and private fields hold three collections, a criteria string, a
' decimal total starting at zero and a serializer object.
Imports System.ComponentModel
Imports DevExpress.XtraReports
Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFeeAndReceptionReport
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only disposed on explicit disposal, and the check skips it when it was
        ' never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, after the components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variables"
    Private colClasses As New Collection
    Private colBookTypes As New Collection
    Private colDeptUser As New Collection
    Private sCriteria As String
    Private dTotalApplied As Decimal = 0
    Private css As ControlStateSerialization = New ControlStateSerialization()

#End Region

End Class
End Namespace
