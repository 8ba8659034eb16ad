Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Dialog to add or edit one subdivision. It must be shown with an frmSubdivisions owner, because
''' duplicate checks read that form's list.
''' </summary>
Public Class frmSubdivisionDetails

    ''' <summary>
    ''' Captured on Load, so callers fill the text boxes before showing. An empty original name
    ''' means a new subdivision and skips the rename prompt.
    ''' </summary>
    Private sOriginalName As String
    Private sOriginalCode As String

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' On failed validation the dialog stays open with focus on the bad field.
        If ValidateEntry() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub frmSubdivisionDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sOriginalName = txtSubName.Text
        sOriginalCode = txtSubCode.Text

        'Change tab order/layout based on whether 
        'we are using the STR format or reversed
        'Note: auto tab order changes, so we manually specify
        If GetOption("use_str") = "yes" Then
            'Use STR format
            Label3.Left = 86 : Label3.TabIndex = 6
            ' STR layout moves section to the left slot and tab stops 4-5. The 4-9 range keeps
            ' these fields between code (3) and jurisdiction (10).
            txtTwp.Left = 89 : txtTwp.TabIndex = 7
            Label4.Left = 160 : Label4.TabIndex = 8
            txtRge.Left = 163 : txtRge.TabIndex = 9
            Label5.Left = 12 : Label5.TabIndex = 4
            txtSec.Left = 15 : txtSec.TabIndex = 5
        Else
            'Use reversed format (RST)
            Label3.Left = 12 : Label3.TabIndex = 4
            txtTwp.Left = 15 : txtTwp.TabIndex = 5
            Label4.Left = 86 : Label4.TabIndex = 6
            txtRge.Left = 89 : txtRge.TabIndex = 7
            Label5.Left = 160 : Label5.TabIndex = 8
            txtSec.Left = 163 : txtSec.TabIndex = 9
        End If
    End Sub

    ''' <summary>
    ''' True only if the name is non-blank, name and code are unique in the owner's list, and any
    ''' rename is confirmed.
    ''' </summary>
    Public Function ValidateEntry() As Boolean
        Dim bDupName As Boolean = False
        Dim bDupCode As Boolean = False

        Dim sOrig As String = txtSubName.Text
        Dim sCode As String = txtSubCode.Text

        If txtSubName.Text = "" Then
            MessageBox.Show("Please enter a subdivision name.", "Subdivision name missing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            ' Duplicates are checked against the owner's list view, not the database.
            Dim oParent As frmSubdivisions = Me.Owner
            For Each iItem As ListViewItem In oParent.lvwSubdivs.Items
                'Check for duplicate name
                If sOrig <> sOriginalName Then
                    If iItem.Text = sOrig Then
                        bDupName = True
                    End If
                End If
                'Check for duplicate code
                If sCode <> sOriginalCode And sCode <> "" Then
                    ' Codes are read from the second column.
                    If iItem.SubItems(1).Text = sCode Then
                        bDupCode = True
                    End If
                End If
            Next
            ' If both collide, only the name message is shown.
            If bDupName Then
                'Name already exists
                MessageBox.Show("Subdivision already exists.", "Subdivision name in use", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtSubName.Focus()
                Return False
            ElseIf bDupCode Then
                'Code already exists
                MessageBox.Show("Subdivision code already exists.", "Subdivision code in use", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtSubCode.Focus()
                Return False
            Else
                'Both name & code OK.
                'Ask user if changing subdivision name
                If sOriginalName <> "" And txtSubName.Text <> sOriginalName Then
                    ' The default button is No, so pressing Enter keeps the old name.
                    Dim oRes As MsgBoxResult = MessageBox.Show("Changes to this subdivision name will be reflected on all documents that reference it." & System.Environment.NewLine & System.Environment.NewLine & _
                                   "Would you like to continue with these changes?", "Change Subdivision Name", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    If oRes = MsgBoxResult.No Then
                        'Return focus to subdivision name
                        txtSubName.SelectAll()
                        txtSubName.Focus()
                        Return False
                    End If
                End If
                'Return True if we've made it this far
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Rebinds the combo each call. Items display "Code [Name]" sorted by name, with JurisdictionID
    ''' as the value.
    ''' </summary>
    Public Sub LoadJurisdictions()

        ' *************************************************************************************
        ' Subroutine:
        '   LoadJurisdictions
        ' Description:
        '   Retrieve jurisdiction codes and names from the database
        '   Store the results of the query in an exisiting collection
        '   to be bound to a ComboBox.
        ' *************************************************************************************


        ' Local database connection and command
        ' Query result data reader
        Dim aConn As New OleDbConnection
        Dim aCmd As New OleDbCommand
        Dim aRdr As OleDbDataReader

        ' Collection to hold jurisdictions
        Dim oJurisCollection As New Collection


        ' XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX
        ' Create initial record for when first load combo box 
        ' on frmSubdivisions form.
        oJurisCollection.Add(New NameValuePair("", ""))
        ' XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX


        ' Initialize database
        aConn.ConnectionString = DBConStr
        aConn.Open()
        aCmd.Connection = aConn

        ' Get the date and fill the combo box
        Dim sQ As String = "SELECT * FROM Jurisdictions ORDER BY JurisdictionName"
        aCmd.CommandText = sQ
        aRdr = aCmd.ExecuteReader

        While aRdr.Read
            oJurisCollection.Add(New NameValuePair(aRdr.Item("JurisdictionCode") & " [" & aRdr.Item("JurisdictionName") & "]", aRdr.Item("JurisdictionID")))

        End While


        ' Close and dispose the reader
        aRdr.Close()

        ' Bind the output collection to the combo box
        cboJurisdictionCode.DataSource = oJurisCollection
        ' These names refer to NameValuePair's Name and Value properties.
        cboJurisdictionCode.DisplayMember = "Name"
        cboJurisdictionCode.ValueMember = "Value"


        ' Dispose the db objects and close conn
        aCmd.Dispose()
        aConn.Close()
        aConn.Dispose()

    End Sub

End Class
End Namespace
