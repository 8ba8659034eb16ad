' Lists warning messages in a list view; a critical warning switches the form to critical mode,
' which disables continuing and shows the critical notice.
Namespace BrateNo
Public Class frmWarnList
    Private Sub frmWarnList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Public Sub AddWarning(ByVal Message As String, ByVal Critical As Boolean)

        Dim index As Integer
        'display critical notice if necessary
        If Critical = True Then
            ' Image index 1 marks critical entries and 0 marks ordinary ones.
            index = 1
            CriticalMode(True)
        Else
            index = 0
        End If


        'Create the new listview entry
        With lvwIssues.Items.Add(Message, index)

        End With

    End Sub

    ''' <summary>
    ''' The continue button is disabled exactly while the critical label and picture show.
    ''' </summary>
    Public Sub CriticalMode(ByVal IsCritical As Boolean)

        If IsCritical Then
            btnContinue.Enabled = False
            lblCritical.Visible = True
            picCritical.Visible = True
        Else
            btnContinue.Enabled = True
            lblCritical.Visible = False
            picCritical.Visible = False
        End If
    End Sub
End Class
End Namespace
