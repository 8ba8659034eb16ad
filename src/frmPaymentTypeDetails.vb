' Edits one row of the PaymentTypes table in a dialog. The caller sets PaymentTypeID before
' showing the form. Load fills the controls from that row when the ID is above zero, and otherwise
' treats the form as a new entry. OK runs IsFormValid, which collects warnings into one list, then
' SavePaymentType inserts or updates according to bNew. Each database method opens and closes its
' own connection from DBConStr, and the two refund check boxes are kept linked through their
' CheckedChanged handlers.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmPaymentTypeDetails
    ''' <summary>
    ''' The caller sets this before Load; zero or less means a new record. After an insert,
    ''' SavePaymentType replaces it with the looked-up ID so the caller can read it.
    ''' HasNonChargeDefault and HasDefaultRefund use it to leave the current row out of their
    ''' counts.
    ''' </summary>
    Public PaymentTypeID As Integer
    ''' <summary>
    ''' Set only in Load, and it alone decides whether SavePaymentType inserts or updates.
    ''' </summary>
    Private bNew As Boolean

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Public Sub LoadPaymentType()
        Dim Conn As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Temp As OleDbDataReader
        Dim sSQL As String

        'Create Connection and open
        Conn.ConnectionString = DBConStr
        Conn.Open()

        'Assign Connection to Comm
        Comm.Connection = Conn

        ' If no row has this ID, Read returns false and the controls keep their designer values.
        sSQL = "SELECT * FROM PaymentTypes WHERE PaymentTypeID = " & PaymentTypeID
        Comm.CommandText = sSQL

        Temp = Comm.ExecuteReader()

        'Display values
        If Temp.Read Then
            ' Appending "" turns a DBNull field into an empty string so the assignment doesn't
            ' fail.
            txtName.Text = Temp("Name") & ""
            txtReference.Text = Temp("Reference") & ""

            ' A null flag shows as unchecked; otherwise the box is checked only when the stored
            ' value equals SQL_TRUE.
            If Temp("RefRequired") Is DBNull.Value Then chkRefRequired.Checked = False Else chkRefRequired.Checked = (Temp("RefRequired") = SQL_TRUE)
            If Temp("NonChargeDefault") Is DBNull.Value Then chkNonChargeDefault.Checked = False Else chkNonChargeDefault.Checked = (Temp("NonChargeDefault") = SQL_TRUE)
            If Temp("Refund") Is DBNull.Value Then chkRefund.Checked = False Else chkRefund.Checked = (Temp("Refund") = SQL_TRUE)
            ' DefaultRefund is assigned after Refund, so a row with DefaultRefund set but Refund
            ' clear shows both ticked, because chkDefaultRefund_CheckedChanged ticks Refund.
            If Temp("DefaultRefund") Is DBNull.Value Then chkDefaultRefund.Checked = False Else chkDefaultRefund.Checked = (Temp("DefaultRefund") = SQL_TRUE)
        End If
        Temp.Close()

        Comm.Dispose()
        Conn.Close()
        Conn.Dispose()
    End Sub

    Private Sub frmPaymentTypeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This choice fixes bNew for the whole life of the form.
        If PaymentTypeID > 0 Then
            LoadPaymentType()
            bNew = False
        Else
            bNew = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' When IsFormValid returns false, nothing is saved and the form stays open for editing.
        If IsFormValid() Then
            SavePaymentType()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Public Sub SavePaymentType()
        Dim Conn As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim sSQL As String

        'Create Connection and open
        Conn.ConnectionString = DBConStr
        Conn.Open()

        'Assign Connection to Comm
        Comm.Connection = Conn

        If bNew Then
            ' A new row also gets OnAccount and ChargeDefault set false, which this form never
            ' shows; the update path leaves those two columns as they are. The <TRUE /> and <FALSE
            ' /> tokens are passed through SQLCompat before the command runs.
            sSQL = "INSERT INTO PaymentTypes ([Name], [Reference], [RefRequired], [NonChargeDefault], " & _
                    "[Refund], [DefaultRefund], [OnAccount], [ChargeDefault]) VALUES ('" & _
                    SQLSafe(txtName.Text, False) & "', '" & SQLSafe(txtReference.Text, False) & "', " & _
                    IIf(chkRefRequired.Checked, "<TRUE />", "<FALSE />") & ", " & _
                    IIf(chkNonChargeDefault.Checked, "<TRUE />", "<FALSE />") & ", " & _
                    IIf(chkRefund.Checked, "<TRUE />", "<FALSE />") & ", " & _
                    IIf(chkDefaultRefund.Checked, "<TRUE />", "<FALSE />") & ", " & _
                    "<FALSE />, " & _
                    "<FALSE />" & ")"
            Comm.CommandText = SQLCompat(sSQL)
            Comm.ExecuteNonQuery()

            'Retrieve the ID
            sSQL = "SELECT MAX(PaymentTypeID) FROM PaymentTypes WHERE [Name] = '" & SQLSafe(txtName.Text, False) & "'"
            Comm.CommandText = sSQL
            ' The new ID is looked up by name, so if several rows share this name, the highest
            ' ID (the row just added) is taken. Val turns an empty result into 0.
            PaymentTypeID = Val(Comm.ExecuteScalar)
        Else
            'Update the record
            sSQL = "UPDATE PaymentTypes SET [Name] = '" & SQLSafe(txtName.Text, False) & "', " & _
            "[Reference] = '" & SQLSafe(txtReference.Text, False) & "', " & _
            "[RefRequired] = " & IIf(chkRefRequired.Checked, "<TRUE />", "<FALSE />") & ", " & _
            "[NonChargeDefault] = " & IIf(chkNonChargeDefault.Checked, "<TRUE />", "<FALSE />") & ", " & _
            "[Refund] = " & IIf(chkRefund.Checked, "<TRUE />", "<FALSE />") & ", " & _
            "[DefaultRefund] = " & IIf(chkDefaultRefund.Checked, "<TRUE />", "<FALSE />") & " " & _
            "WHERE PaymentTypeID = " & PaymentTypeID
            Comm.CommandText = SQLCompat(sSQL)
            Comm.ExecuteNonQuery()
        End If

        Comm.Dispose()
        Conn.Close()
        Conn.Dispose()

    End Sub

    Public Function IsFormValid() As Boolean
        Dim bValid As Boolean = True
        Dim frmWarn As New frmWarnList
        Dim sName As String
        Dim sReference As String

        sName = txtName.Text
        sReference = txtReference.Text

        ' A name made only of spaces counts as empty, because it is trimmed before the comparison.
        If (txtName.Text.ToString.Trim = "") Then
            frmWarn.AddWarning("Please enter a name for the payment type", True)
            bValid = False
        End If

        ' The length is taken before trimming, so "Cash" followed by nine spaces is 13 characters
        ' and fails this check.
        If sName.Length > 12 Then
            frmWarn.AddWarning("Name entered is longer that 12 characters.", True)
            bValid = False
        End If

        If sReference.Length > 25 Then
            frmWarn.AddWarning("Reference entered is longer than 25 characters.", True)
            bValid = False
        End If

        ' The database is queried only when the box is ticked, so leaving it unticked never
        ' triggers the conflict warning.
        If chkNonChargeDefault.Checked = True Then
            If HasNonChargeDefault() = True Then
                frmWarn.AddWarning("Another payment type is set as the non charge default.", True)
                bValid = False
            End If
        End If

        If chkDefaultRefund.Checked = True Then
            If HasDefaultRefund() = True Then
                frmWarn.AddWarning("Another payment type is set as the default refund.", True)
                bValid = False
            End If
        End If

        If chkDefaultRefund.Checked = True Then
            If chkRefund.Checked = False Then
                frmWarn.AddWarning("Payment type is set as default refund but the Refund box is not checked.", True)
                bValid = False
            End If
        End If

        ' All warnings are shown together in one list. Pressing OK there overrides every one of
        ' them and lets the save go ahead; any other result keeps bValid false.
        If bValid = False Then
            If frmWarn.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                bValid = True
            End If
        End If

        frmWarn.Dispose()
        Return bValid
    End Function


    Public Function HasNonChargeDefault() As Boolean
        Dim Conn As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim sSQL As String
        Dim iTemp As Integer

        'Create Connection and open
        Conn.ConnectionString = DBConStr
        Conn.Open()

        'Assign Connection to Comm
        Comm.Connection = Conn

        ' This counts the other rows flagged as the non-charge default. For a new record
        ' PaymentTypeID is zero or less, so every flagged row is counted. The & "" and Val turn a
        ' null result into 0.
        sSQL = "SELECT COUNT(*) AS TypeCount FROM PaymentTypes WHERE NonChargeDefault =  <TRUE /> AND PaymentTypeID <> " & PaymentTypeID
        Comm.CommandText = SQLCompat(sSQL)
        iTemp += Val(Comm.ExecuteScalar & "")

        Comm.Dispose()
        Conn.Close()
        Conn.Dispose()

        ' Any count of one or more means a conflict.
        If iTemp > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function HasDefaultRefund() As Boolean
        Dim Conn As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim sSQL As String
        Dim iTemp As Integer

        'Create Connection and open
        Conn.ConnectionString = DBConStr
        Conn.Open()

        'Assign Connection to Comm
        Comm.Connection = Conn

        ' This uses the same counting as HasNonChargeDefault, applied to the DefaultRefund flag.
        sSQL = "SELECT COUNT(*) AS TypeCount FROM PaymentTypes WHERE DefaultRefund =  <TRUE /> AND PaymentTypeID <> " & PaymentTypeID
        Comm.CommandText = SQLCompat(sSQL)
        iTemp += Val(Comm.ExecuteScalar & "")

        Comm.Dispose()
        Conn.Close()
        Conn.Dispose()

        If iTemp > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Ticking default refund also ticks refund, so the IsFormValid rule that default refund needs
    ''' refund is normally already met.
    ''' </summary>
    Private Sub chkDefaultRefund_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefaultRefund.CheckedChanged
        If chkDefaultRefund.Checked = True Then
            chkRefund.Checked = True
        End If
    End Sub

    Private Sub chkRefund_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRefund.CheckedChanged
        ' Clearing refund also clears default refund. When the handler above ticks refund, this
        ' one runs but does nothing, because Checked is then True.
        If chkRefund.Checked = False Then
            If chkDefaultRefund.Checked = True Then
                chkDefaultRefund.Checked = False
            End If
        End If
    End Sub
End Class
End Namespace
