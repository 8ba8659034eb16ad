' Lets the user pick one more instrument type for a document, with its book and page, and hands it
' back to the form that opened it. On load, the combo box is filled from the Instruments table,
' limited to the current user's department. On OK, an entry is built from the selection and
' appended to the owner's collection, and the owner is then asked to redraw its list. The form
' must be shown with a frmMoreInstruments as its owner, because AddInstrumentType casts Owner to
' that type.
Namespace BrateNo
Public Class frmMoreInstrumentDetail
    Dim iDeptID As Integer

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call AddInstrumentType()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds a non-primary entry, marked as changed, from the combo box and the text boxes. With
    ''' nothing selected it returns without adding anything, so OK then just closes the form.
    ''' </summary>
    Sub AddInstrumentType()
        With Me.cboInstrumentType
            Dim InstrumentTypeInfo As InstrumentInfo
            Dim frmInstruments As frmMoreInstruments

            If .SelectedValue Is Nothing Then Exit Sub
            InstrumentTypeInfo.Instrument = .Text
            ' SelectedValue holds the InstrumentID column, which LoadInstruments sets as the
            ' ValueMember.
            InstrumentTypeInfo.InstrumentID = CLng(.SelectedValue.ToString())
            InstrumentTypeInfo.Book = Me.txtBook.Text
            InstrumentTypeInfo.Page = Me.txtPage.Text
            ' Primary is set to False so that the owner's list, which skips primary entries, shows
            ' the new row.
            InstrumentTypeInfo.Primary = False
            InstrumentTypeInfo.UseAuto = True
            InstrumentTypeInfo.HasChanged = True

            frmInstruments = Me.Owner

            ''might do the add here instead of in my general instruments form??
            frmInstruments.colInstruments.Add(InstrumentTypeInfo)
            ' The owner's list is redrawn straight away, so the new row is already visible when
            ' this dialog closes.
            frmInstruments.LoadInstruments()

        End With
    End Sub
    Sub LoadInstruments()
        Dim cmdInstrumentTypes As New OleDb.OleDbCommand
        Dim ad As New OleDb.OleDbDataAdapter
        Dim tmpData As New DataTable

        cmdInstrumentTypes.Connection = conMain
        ' Only active document-type instruments linked to the current user's department through
        ' DeptInstruments are offered, sorted by name. The single ? placeholder is filled by
        ' position from the DeptID parameter.
        cmdInstrumentTypes.CommandText = "SELECT * FROM Instruments WHERE Active = 1 AND IsDocumentType = 1 AND InstrumentID IN (SELECT InstrumentID FROM DeptInstruments WHERE DeptID = ?) ORDER BY Name"
        cmdInstrumentTypes.Parameters.AddWithValue("DeptID", CurrentUser.CurrentDeptID)

        ad.SelectCommand = cmdInstrumentTypes
        ad.Fill(tmpData)

        cboInstrumentType.DataSource = tmpData
        cboInstrumentType.DisplayMember = "Name"
        cboInstrumentType.ValueMember = "InstrumentID"
    End Sub

    Private Sub frmMoreInstrumentDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call LoadInstruments()

    End Sub
    ''' <summary>
    ''' When the chosen type uses automatic book numbering, the book comes from GetBookType and both
    ''' boxes are locked, with the page box showing placeholder text instead of a number. Otherwise
    ''' both boxes are cleared and unlocked.
    ''' </summary>
    Sub UpdateAutoBook()
        Dim iInstrumentTypeID As Long
        If cboInstrumentType.SelectedIndex < 0 Then Exit Sub
        iInstrumentTypeID = Val(cboInstrumentType.SelectedValue.ToString())
        If UseAutoBook(iInstrumentTypeID) = True Then
            Me.txtBook.Text = GetBookType(iInstrumentTypeID)
            Me.txtBook.Enabled = False
            Me.txtPage.Enabled = False
            Me.txtPage.Text = "<- auto ->"
        Else
            Me.txtBook.Text = ""
            Me.txtBook.Enabled = True
            Me.txtPage.Enabled = True
            Me.txtPage.Text = ""
        End If
    End Sub
    Private Sub cboInstrumentType_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class
End Namespace
