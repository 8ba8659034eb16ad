' Lets the user set the document feeder, threshold, brightness and contrast for a batch scan on
' the TWAIN device in dev, which must be assigned before the form loads. On load, saved
' per-workstation options fill the controls, and each slider is enabled only if the device reports
' that capability. Scan pushes the enabled values to the device, saves all four options and closes
' with DialogResult OK.
Namespace BrateNo
Public Class frmBatchScanDialog
    Inherits System.Windows.Forms.Form
    Friend dev As Atalasoft.Twain.Device

    Private Sub frmBatchScanDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box is ticked unless the stored option is exactly "no", so a missing option leaves
        ' the feeder on.
        chkEnableADF.Checked = (GetOptionByWorkstation("batchscan_adf") <> "no")
        Dim strVal As String = GetOptionByWorkstation("batchscan_threshold")
        ' Empty falls back to mid-scale 50; other text goes through Val, so non-numeric text gives
        ' 0.
        If strVal = "" Then
            Me.tbThreshold.Value = 50
        Else
            Me.tbThreshold.Value = CInt(Val(strVal))
        End If
        strVal = GetOptionByWorkstation("batchscan_brightness")
        If strVal = "" Then
            Me.tbBrightness.Value = 50
        Else
            Me.tbBrightness.Value = CInt(Val(strVal))
        End If
        strVal = GetOptionByWorkstation("batchscan_contrast")
        If strVal = "" Then
            Me.tbContrast.Value = 50
        Else
            Me.tbContrast.Value = CInt(Val(strVal))
        End If
        UpdateLabels()
        ' A slider disabled here is skipped in btnScan_Click, so the device keeps its own value
        ' for that setting.
        tbThreshold.Enabled = dev.QueryCapability(Atalasoft.Twain.DeviceCapability.ICAP_THRESHOLD, True)
        tbBrightness.Enabled = dev.QueryCapability(Atalasoft.Twain.DeviceCapability.ICAP_BRIGHTNESS, True)
        tbContrast.Enabled = dev.QueryCapability(Atalasoft.Twain.DeviceCapability.ICAP_CONTRAST, True)
    End Sub

    ''' <summary>
    ''' One handler serves all three sliders and relabels them all.
    ''' </summary>
    Private Sub tbThreshold_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbThreshold.ValueChanged, tbBrightness.ValueChanged, tbContrast.ValueChanged
        UpdateLabels()
    End Sub

    Public Sub UpdateLabels()
        lblThreshold.Text = "Threshold: [" & tbThreshold.Value & "]"
        lblBrightness.Text = "Brightness: [" & tbBrightness.Value & "]"
        lblContrast.Text = "Contrast: [" & tbContrast.Value & "]"
    End Sub

    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Me.dev.DocumentFeeder.PageOrder = Atalasoft.Twain.DocumentFeederOrder.FirstPageFirst

        ' Turn ADF On
        Me.dev.DocumentFeeder.Enabled = Me.chkEnableADF.Checked

        If tbThreshold.Enabled Then
            ' 100 maps to 255 and 50 to 127.5.
            Me.dev.Threshold = CSng(Me.tbThreshold.Value * 2.55)
        End If
        If tbBrightness.Enabled Then
            ' Subtracting 50 centres on zero: 0 gives -127.5, 100 gives 127.5; contrast is mapped
            ' the same way.
            Me.dev.Brightness = CSng((Me.tbBrightness.Value - 50) * 2.55)
        End If
        If tbContrast.Enabled Then
            Me.dev.Contrast = CSng((Me.tbContrast.Value - 50) * 2.55)
        End If

        ' Every value is saved, even for disabled sliders.
        SetOptionByWorkstation("batchscan_adf", If(Me.chkEnableADF.Checked, "yes", "no"))
        SetOptionByWorkstation("batchscan_threshold", CStr(Me.tbThreshold.Value))
        SetOptionByWorkstation("batchscan_brightness", CStr(Me.tbBrightness.Value))
        SetOptionByWorkstation("batchscan_contrast", CStr(Me.tbContrast.Value))

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without applying settings to the device or saving them.
        Me.Close()
    End Sub

    Private Sub tbThreshold_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbThreshold.MouseUp
        ' Resetting to 50 raises ValueChanged, which refreshes the label.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tbThreshold.Value = 50
        End If
    End Sub
    Private Sub tbBrightness_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbBrightness.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tbBrightness.Value = 50
        End If
    End Sub
    Private Sub tbContrast_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbContrast.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tbContrast.Value = 50
        End If
    End Sub
End Class
End Namespace
