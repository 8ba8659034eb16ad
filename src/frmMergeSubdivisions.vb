' Merges several subdivision records into one through a three-step wizard. When bCitySubs is True,
' the load handler starts at step 0, which lists the subdivisions of city iCitySubs for the user
' to pick; otherwise the caller must fill SubdivisionList before the form loads, and it opens at
' step 1. Step 1 puts the chosen IDs' names in a combo for choosing the destination, and step 2
' splits them into source and destination lists. The final Next calls DoMerge, which runs
' MergeSubdiv once for each source ID. mStep records the step shown and drives both Back and Next.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmMergeSubdivisions

    ''' <summary>
    ''' Subdivision IDs to merge, either ListView tags or entries set by the caller; loaders compare
    ''' them as text and DoMerge converts them with Val.
    ''' </summary>
    Friend SubdivisionList As Collection
    Friend CitySubs As Collection

    ''' <summary>
    ''' City whose subdivisions LoadCitySubs lists; it is concatenated straight into the SQL.
    ''' </summary>
    Public iCitySubs As Integer
    ''' <summary>
    ''' Picks the starting step at load and decides whether Back is enabled on step 1.
    ''' </summary>
    Public bCitySubs As Boolean

    ''' <summary>
    ''' Current wizard step, 0 to 2, set at the end of GoToStep.
    ''' </summary>
    Dim mStep As Integer

#Region " Form Methods "
    ''' <summary>
    ''' Rebuilds the destination combo with one name lookup per listed ID, all on one open
    ''' connection, so the user can pick any of the selected subdivisions as the target.
    ''' </summary>
    Public Sub LoadSubdivisions()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Dim i As Object
        Dim s As String
        Dim Prop As String
        Dim nvp As NameValuePair

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        cboMergeInto.Items.Clear()
        cboMergeInto.Text = ""

        For Each i In SubdivisionList
            Prop = i
            'checking on the name of the subdivision, regardless of our results
            'we can chose whatever we want to merge the others into
            s = "SELECT SubdivisionName FROM Subdivisions WHERE SubdivisionID = ?"

            cm.CommandText = s
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("SubdivisionID", Prop)

            ' Appending "" turns a missing row (Nothing) or a NULL name into "", so such IDs get
            ' no combo item.
            s = cm.ExecuteScalar & ""

            If s <> "" Then
                nvp = New NameValuePair(s, Prop)
                cboMergeInto.Items.Add(nvp)
            End If
        Next

        cm.Dispose()
        cn.Close()
        cn.Dispose()

        cboMergeInto.DisplayMember = "Name"
        cboMergeInto.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' Needs a combo selection, since nvp.Value is read unchecked; btnNext only calls GoToStep(2)
    ''' when SelectedIndex &gt; -1.
    ''' </summary>
    Public Sub LoadSummary()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Dim i As Object
        Dim s As String
        Dim Prop As String
        Dim nvp As NameValuePair
        Dim iVal As Integer

        lstFrom.Items.Clear()
        lstInto.Items.Clear()

        nvp = CType(cboMergeInto.SelectedItem, NameValuePair)

        iVal = Val(nvp.Value)

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        For Each i In SubdivisionList
            Prop = i

            s = "SELECT SubdivisionName FROM Subdivisions WHERE SubdivisionID = ?"

            cm.CommandText = s
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("SubdivisionID", Prop)

            s = cm.ExecuteScalar & ""

            If s <> "" Then
                nvp = New NameValuePair(s, Prop)

                ' The destination goes to lstInto and every other named ID to lstFrom, matching
                ' the split DoMerge makes by numeric comparison.
                If Prop = iVal.ToString Then
                    lstInto.Items.Add(nvp)
                Else
                    lstFrom.Items.Add(nvp)
                End If
            End If
        Next

        cm.Dispose()
        cn.Close()
        cn.Dispose()

        lstFrom.DisplayMember = "Name"
        lstInto.DisplayMember = "Name"
    End Sub

    ''' <summary>
    ''' Both names are read before the transaction because they are only used in the log text; a
    ''' missing name leaves an empty string in the message.
    ''' </summary>
    Public Sub MergeSubdiv(ByVal FromID As Integer, ByVal ToID As Integer)
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Dim s As String
        Dim Name1 As String
        Dim Name2 As String

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        s = "SELECT SubdivisionName FROM Subdivisions WHERE SubdivisionID = " & FromID

        cm.CommandText = s

        Name1 = cm.ExecuteScalar & ""

        s = "SELECT SubdivisionName FROM Subdivisions WHERE SubdivisionID = " & ToID

        cm.CommandText = s

        Name2 = cm.ExecuteScalar & ""

        'first we have to update all the associated docs
        cm.Transaction = cn.BeginTransaction()
        Try
        ' Writes one 'Document Modified' row per document with any legal in FromID; the DISTINCT
        ' subquery under IN logs each document once. It must run before the UPDATE, since
        ' afterwards no Legals row still has FromID and nothing would be logged.
        s = "INSERT INTO EventLog SELECT 'Document Modified', " & CurrentUser.UserID & ", '" & ServerTime(Now) & _
            "', 'Subdivision changed from " & SQLSafe(Name1, False) & " to " & SQLSafe(Name2, False) & _
            " through merge utility.', 2, DocID, '" & GetMachineName() & "', NULL, NULL, NULL FROM Documents WHERE DocID IN " & _
                "(SELECT DISTINCT DocID FROM Legals WHERE SubdivisionID = " & FromID & ")"
        cm.CommandText = s
        cm.ExecuteNonQuery()

        'now we can update the legals table to merge the subdivisions
        s = "UPDATE Legals SET SubdivisionID = " & ToID & " WHERE SubdivisionID = " & FromID
        cm.CommandText = s
        cm.ExecuteNonQuery()

        'delete the old one
        s = "DELETE FROM Subdivisions WHERE SubdivisionID = " & FromID
        cm.CommandText = s
        cm.ExecuteNonQuery()
        cm.Transaction.Commit()
        Catch
            cm.Transaction.Rollback()
            ' Rethrows after the rollback so the caller sees the failure.
            Throw
        End Try

        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Each source ID is merged in its own transaction, so if one throws, merges already done stay
    ''' committed and the exception leaves DoMerge.
    ''' </summary>
    Public Sub DoMerge()
        Dim iVal As Integer
        Dim MergeInto As Integer
        Dim i As Object
        Dim s As String
        Dim nvp As NameValuePair

        If cboMergeInto.SelectedIndex > -1 Then
            nvp = CType(cboMergeInto.SelectedItem, NameValuePair)
            MergeInto = Val(nvp.Value)
        Else
            'no selection
            MessageBox.Show("Please select a subdivision to merge the others into.", "Select Merge Destination", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Blocks further clicks while the merges run.
        Me.Enabled = False

        For Each i In SubdivisionList
            s = i
            iVal = Val(s)

            ' The destination is skipped by numeric value, so it is never merged into itself.
            If iVal <> MergeInto Then
                MergeSubdiv(iVal, MergeInto)
            End If
        Next

        ' An OK result tells the caller that the merge went through.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

#End Region

    ''' <summary>
    ''' Shows one panel at a fixed spot and collapses the other two to zero height. Step 0 reloads
    ''' the city list, and step 2 rebuilds the summary from the current combo choice.
    ''' </summary>
    Public Sub GoToStep(ByVal StepNum As Integer)
        Select Case StepNum
            Case 0 'Select the subdivisions listed for the city
                pnlStep0.Visible = True
                pnlStep0.Left = 0
                pnlStep0.Top = 66
                pnlStep0.Height = 216
                pnlStep0.Width = 429

                pnlStep1.Visible = False
                pnlStep1.Height = 0

                pnlStep2.Visible = False
                pnlStep2.Height = 0

                btnBack.Enabled = False
                btnNext.Text = "Next >"

                LoadCitySubs()

            Case 1 'Select the subdivision to merge into 
                pnlStep0.Height = 0
                pnlStep0.Visible = False

                pnlStep1.Visible = True
                pnlStep1.Left = 0
                pnlStep1.Top = 66
                pnlStep1.Height = 216
                pnlStep1.Width = 429

                pnlStep2.Visible = False
                pnlStep2.Height = 0

                ' Back on step 1 only leads somewhere when a step 0 exists, which is the city
                ' mode.
                If bCitySubs = True Then
                    btnBack.Enabled = True
                Else
                    btnBack.Enabled = False
                End If
                btnNext.Text = "Next >"

            Case 2 'Review the summary
                pnlStep0.Visible = False
                pnlStep0.Height = 0

                pnlStep1.Visible = False
                pnlStep1.Height = 0

                pnlStep2.Visible = True
                pnlStep2.Left = 0
                pnlStep2.Top = 66
                pnlStep2.Height = 216
                pnlStep2.Width = 429

                btnBack.Enabled = True
                ' At step 2, Next runs DoMerge, so it is relabeled.
                btnNext.Text = "Merge"

                LoadSummary()

        End Select

        mStep = StepNum
    End Sub

    Private Sub cboMergeInto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMergeInto.SelectedIndexChanged
        ' Only ever enables Next; step 0 may have disabled it when the city had fewer than two
        ' subdivisions.
        If cboMergeInto.SelectedIndex > -1 Then
            btnNext.Enabled = True
        End If

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        ' Back walks from step 2 to 1 and from 1 to 0; at step 0 it does nothing.
        If mStep = 2 Then
            GoToStep(1)
            mStep = 1
        ElseIf mStep = 1 Then
            GoToStep(0)
            mStep = 0
        End If

    End Sub

    ''' <summary>
    ''' At step 0 the selected tags replace SubdivisionList and the combo is refilled before step 1;
    ''' step 1 requires a destination; step 2 performs the merge.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        If mStep = 0 Then
            Dim s As Collection
            Dim li As ListViewItem

            s = New Collection

            For Each li In lvwSubdivisions.SelectedItems
                s.Add(li.Tag)
            Next

            If s.Count > 0 Then
                SubdivisionList = s
                LoadSubdivisions()
                GoToStep(1)
            Else
                MessageBox.Show("Please select the subdivisions you want to merge", "Select Merge Items", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                lvwSubdivisions.Focus()
            End If
        ElseIf mStep = 1 Then
            If cboMergeInto.SelectedIndex > -1 Then
                GoToStep(2)
            Else
                MessageBox.Show("Please select a subdivision to merge the others into.", "Select Merge Destination", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboMergeInto.Focus()
            End If
        ElseIf mStep = 2 Then
            DoMerge()
        End If


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Without city mode, the combo is filled from the caller's SubdivisionList and step 0 is
    ''' skipped.
    ''' </summary>
    Private Sub frmMergeSubdivisions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If bCitySubs = True Then
            GoToStep(0)
        Else
            LoadSubdivisions()
            GoToStep(1)
        End If

    End Sub

    ''' <summary>
    ''' Lists the city's subdivisions sorted by name, with each item's Tag holding its SubdivisionID
    ''' for btnNext to collect.
    ''' </summary>
    Public Sub LoadCitySubs()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim rd As OleDbDataReader
        Dim s As String
        Dim li As ListViewItem

        lvwSubdivisions.BeginUpdate()
        lvwSubdivisions.Items.Clear()

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        s = "SELECT * FROM Subdivisions WHERE CityID = " & iCitySubs & " ORDER BY SubdivisionName"

        cm.CommandText = s
        rd = cm.ExecuteReader

        Do While rd.Read
            li = New ListViewItem
            li.Text = rd("SubdivisionName") & ""
            li.Tag = rd("SubdivisionID")
            lvwSubdivisions.Items.Add(li)
        Loop

        lvwSubdivisions.EndUpdate()

        ' A merge needs at least two subdivisions, so with fewer the user cannot move past step 0.
        If lvwSubdivisions.Items.Count < 2 Then
            btnNext.Enabled = False
        End If

        rd.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub

End Class
End Namespace
