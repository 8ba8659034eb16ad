' A two-step wizard form that merges several instrument records into one chosen destination
' instrument. The caller must fill Instruments with ID strings before the form loads. Load fills
' the destination combo from those IDs. Step 2 splits the IDs into source and destination lists
' for review, and the Merge button calls MergeInst for every ID except the destination. mStep
' records which panel is showing and decides what Next does.
Option Explicit On

Namespace BrateNo
Public Class frmMergeInstruments

    ''' <summary>
    ''' Instrument IDs held as strings; LoadInstruments, LoadSummary and DoMerge all iterate it, so
    ''' it must be assigned before the Load event fires.
    ''' </summary>
    Friend Instruments As Collection
    ''' <summary>
    ''' Either 1 or 2, set only by GoToStep; btnNext_Click branches on it.
    ''' </summary>
    Private mStep As Integer

    Private Sub frmMergeInstruments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadInstruments()
        GoToStep(1)
    End Sub

    ''' <summary>
    ''' Only IDs whose name lookup returns text are offered: a missing row gives Nothing, which
    ''' &amp; "" turns into an empty string, so that ID is skipped.
    ''' </summary>
    Public Sub LoadInstruments()
        Dim Conn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Value As NameValuePair
        Dim SQL As String
        Dim Name As String
        Dim I As String

        'Setup connection
        Conn.ConnectionString = DBConStr
        Conn.Open()
        Try
        Cmd.Connection = Conn

        'Create item list
        For Each I In Instruments
            SQL = "SELECT [Name] FROM Instruments WHERE InstrumentID = ?"
            Cmd.CommandText = SQL
            Cmd.Parameters.Clear()
            ' Val reads the leading number of the string, so "12" becomes 12 and a non-numeric
            ' string becomes 0.
            Cmd.Parameters.AddWithValue("@InstrumentID", CInt(Val(I)))
            Name = Cmd.ExecuteScalar & ""
            If Name <> "" Then
                Value = New NameValuePair(Name, I)
                cboMergeInto.Items.Add(Value)
            End If
        Next

        Finally
        'Dispose
        Cmd.Dispose()
        Conn.Close()
        Conn.Dispose()
        End Try

        'Set display properties
        cboMergeInto.DisplayMember = "Name"
        cboMergeInto.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' Rebuilds both review lists from the current combo choice; it needs a selected item, which
    ''' btnNext_Click checks before moving to step 2.
    ''' </summary>
    Public Sub LoadSummary()
        Dim Conn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Value As NameValuePair
        Dim SQL As String
        Dim Name As String
        Dim I As String
        Dim MergeInstID As Integer

        'Setup connection
        lstFrom.Items.Clear()
        lstInto.Items.Clear()
        Value = CType(cboMergeInto.SelectedItem, NameValuePair)
        MergeInstID = CInt(Val(Value.Value))
        Conn.ConnectionString = DBConStr
        Conn.Open()
        Cmd.Connection = Conn

        'Create item list
        For Each I In Instruments
            SQL = "SELECT [Name] FROM Instruments WHERE InstrumentID = ?"
            Cmd.CommandText = SQL
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@InstrumentID", CInt(Val(I)))
            Name = Cmd.ExecuteScalar & ""
            If Name <> "" Then
                Value = New NameValuePair(Name, I)
                ' The comparison is on text, for example I = "7" and MergeInstID = 7 gives "7" =
                ' "7", so that row goes to lstInto.
                If I = MergeInstID.ToString Then
                    lstInto.Items.Add(Value)
                Else
                    lstFrom.Items.Add(Value)
                End If
            End If
        Next

        'Dispose
        Cmd.Dispose()
        Conn.Close()
        Conn.Dispose()

        'Set display properties
        lstFrom.DisplayMember = "Name"
        lstInto.DisplayMember = "Name"
    End Sub

    ''' <summary>
    ''' Moves every document and receipt link from FromID to ToID, then removes the source
    ''' instrument and its department rows; names are read first because the source row is deleted
    ''' later.
    ''' </summary>
    Public Sub MergeInst(ByVal FromID As Integer, ByVal ToID As Integer)
        Dim Conn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Dim SQL As String
        Dim FromInstruments As String
        Dim ToInstrument As String

        'Setup connection
        Conn.ConnectionString = DBConStr
        Conn.Open()
        Try
        Cmd.Connection = Conn

        'Store names for later logging
        SQL = "SELECT [Name] FROM Instruments WHERE InstrumentID = " & FromID
        Cmd.CommandText = SQL
        FromInstruments = Cmd.ExecuteScalar & ""
        SQL = "SELECT [Name] FROM Instruments WHERE InstrumentID = " & ToID
        Cmd.CommandText = SQL
        ToInstrument = Cmd.ExecuteScalar & ""
        SQL = "SELECT DocID FROM DocInstruments WHERE InstrumentID = " & FromID _
                & " AND IsPrimary = 1"
        Cmd.CommandText = SQL
        Reader = Cmd.ExecuteReader
        ' Writes one log event per document whose primary instrument is the source, using the
        ' names read above.
        Do While Reader.Read
            LogEvent("Instrument Change", "Primary instrument changed from " _
                    & SQLSafe(FromInstruments, False) & " to " & SQLSafe(ToInstrument, False) _
                    & " via merge utility.", EventLogItemType.Document, CInt(Reader.Item("DocID")))
        Loop
        ' The reader must be closed before the same command and connection run further statements.
        Reader.Close()
        ' The moves and deletes commit together; an error midway rolls them back when Conn closes.
        Cmd.Transaction = Conn.BeginTransaction()

        'Update Instrument IDs
        SQL = "UPDATE DocInstruments SET InstrumentID = " & ToID _
                & " WHERE InstrumentID = " & FromID
        Cmd.CommandText = SQL
        Cmd.ExecuteNonQuery()
        SQL = "UPDATE ReceiptItems SET InstrumentID = " & ToID _
                & " WHERE InstrumentID = " & FromID
        Cmd.CommandText = SQL
        Cmd.ExecuteNonQuery()
        SQL = "DELETE FROM Instruments WHERE InstrumentID = " & FromID
        Cmd.CommandText = SQL
        Cmd.ExecuteNonQuery()
        ' Department rows for the source are dropped rather than moved to the destination.
        SQL = "DELETE FROM DeptInstruments WHERE InstrumentID = " & FromID
        Cmd.CommandText = SQL
        Cmd.ExecuteNonQuery()
        Cmd.Transaction.Commit()

        Finally
        ' Covers an exception raised while the reader was still open.
        If Reader IsNot Nothing Then Reader.Close()
        'Dispose
        Cmd.Dispose()
        Conn.Close()
        Conn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' On step 1, Next only advances when a destination is chosen; on step 2 it runs the merge.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If mStep = 1 Then
            If cboMergeInto.SelectedIndex > -1 Then
                GoToStep(2)
            Else
                MessageBox.Show("Please select an instrument to merge the others into.", _
                        "Select merge destination", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboMergeInto.Focus()
            End If
        ElseIf mStep = 2 Then
            DoMerge()
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the destination because DoMerge is public and may be called outside the Next
    ''' button.
    ''' </summary>
    Public Sub DoMerge()
        Dim ToID As Integer
        Dim FromID As Integer
        Dim Value As NameValuePair
        Dim From As String

        'Check for destination
        If cboMergeInto.SelectedIndex > -1 Then
            Value = CType(cboMergeInto.SelectedItem, NameValuePair)
            ToID = CInt(Val(Value.Value))
        Else
            MessageBox.Show("Please select an instrument to merge the others into.", _
                        "Select merge destination", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Re-enabled only if a merge throws, because the form closes after the loop. Each source is merged on its
        ' own connection and transaction, so an error midway leaves earlier sources already
        ' merged.
        Me.Enabled = False

        'Update each instrument
        Try
        For Each From In Instruments
            ' With Instruments {"3","5","9"} and ToID 5, this merges 3 into 5 and then 9 into 5,
            ' skipping 5 itself.
            FromID = CInt(Val(From))
            If FromID <> ToID Then
                MergeInst(FromID, ToID)
            End If
        Next
        Catch
            Me.Enabled = True
            Throw
        End Try
        ' Reports success to a caller that opened the form as a dialog.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cboMergeInto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles cboMergeInto.SelectedIndexChanged
        ' Next becomes enabled once a destination is chosen; nothing here disables it again.
        If cboMergeInto.SelectedIndex > -1 Then
            btnNext.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Any StepNum other than 1 or 2 leaves the panels unchanged but is still stored in mStep,
    ''' after which Next does nothing.
    ''' </summary>
    Public Sub GoToStep(ByVal StepNum As Integer)
        Select Case StepNum
            Case Is = 1
                pnlStep1.Visible = True
                pnlStep2.Visible = False
                btnBack.Enabled = False
                btnNext.Text = "Next >"
            Case Is = 2
                pnlStep1.Visible = False
                pnlStep2.Visible = True
                btnBack.Enabled = True
                btnNext.Text = "Merge"
                ' Runs on every entry to step 2, so the summary matches the destination currently
                ' selected.
                LoadSummary()
        End Select
        mStep = StepNum
    End Sub

    ''' <summary>
    ''' Returns to step 1 and keeps the current combo selection.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        GoToStep(1)
    End Sub
End Class
End Namespace
