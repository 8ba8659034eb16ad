' A dialog for viewing and editing one row of the PartyLookup table through OLE DB. On load it
' decides whether the record is new or existing. It either reads the row for PartyID into the text
' boxes or copies in the public string fields set by the caller. OK writes the boxes back with an
' INSERT or UPDATE, refreshes the grantee and grantor lookups on the active document window, and
' closes with DialogResult OK. Callers must set PartyID, or bUpdate with bEdit and the string
' fields, before the form loads, because the Load handler reads them only then.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmPartyLookupDetails
    ''' <summary>
    ''' Key of the row to load or update. After an insert, SaveParty overwrites it with the new
    ''' row's key, so the caller can read it once the dialog returns.
    ''' </summary>
    Public PartyID As Integer
    ''' <summary>
    ''' Set only by the Load handler, and read by SaveParty to choose between INSERT and UPDATE.
    ''' </summary>
    Dim bNew As Boolean
    Public bEdit As Boolean
    ''' <summary>
    ''' When True, Load takes its field values from the public strings below instead of the
    ''' database, and bEdit decides whether saving updates or inserts.
    ''' </summary>
    Public bUpdate As Boolean
    Public sName As String
    Public sCode As String
    Public sAddress1 As String
    Public sAddress2 As String
    Public sCity As String
    Public sState As String
    Public sZip As String

    Friend WithEvents WindowSaver As WindowSaver
    Dim dtStates As New DataTable

    ''' <summary>
    ''' Opens its own connection and reads the first row matching PartyID. If no row matches, the
    ''' text boxes keep whatever text they already had.
    ''' </summary>
    Public Sub LoadParty()
        'Get the Party details from the database and fill the form
        Dim dbConnection As New OleDbConnection
        Dim dbCommand As New OleDbCommand
        Dim dbReader As OleDbDataReader
        Dim sSQL As String

        dbConnection.ConnectionString = DBConStr
        dbConnection.Open()
        dbCommand.Connection = dbConnection
        sSQL = "SELECT * FROM PartyLookup WHERE PartyLookupID = " & PartyID
        dbCommand.CommandText = sSQL
        dbReader = dbCommand.ExecuteReader

        If dbReader.Read Then
            ' Appending an empty string turns a null column into empty text, so each box gets a
            ' string even when the column has no value.
            txtPartyName.Text = dbReader.Item("PartyName") & ""
            txtPartyCode.Text = dbReader.Item("PartyCode") & ""
            txtAddress1.Text = dbReader.Item("Address1") & ""
            txtAddress2.Text = dbReader.Item("Address2") & ""
            txtCity.Text = dbReader.Item("City") & ""
            txtState.Text = dbReader.Item("State") & ""
            txtZip.Text = dbReader.Item("Zip") & ""
        End If
        dbReader.Close()

        dbCommand.Dispose()
        dbConnection.Close()
        dbConnection.Dispose()

    End Sub

    ''' <summary>
    ''' Uses the current text box values and bNew. It opens and releases its own connection, so it
    ''' can run without any prior database state.
    ''' </summary>
    Public Sub SaveParty()
        Dim dbConnection As New OleDbConnection
        Dim dbCommand As New OleDbCommand
        Dim sSQL As String

        dbConnection.ConnectionString = DBConStr
        ' The Finally block releases the command and connection even if a statement throws. The
        ' exception still reaches btnOK_Click, which skips setting DialogResult and closing.
        Try
        dbConnection.Open()
        dbCommand.Connection = dbConnection

        If bNew = True Then
            sSQL = "INSERT INTO PartyLookup ([PartyName], [PartyCode], [Address1], [Address2], [City], [State], [Zip]) " & _
                       "VALUES ('" & SQLSafe(txtPartyName.Text, False) & "', '" & SQLSafe(txtPartyCode.Text, False) & "', '" & _
                       SQLSafe(txtAddress1.Text, False) & "', '" & _
                       SQLSafe(txtAddress2.Text, False) & "', '" & _
                       SQLSafe(txtCity.Text, False) & "', '" & _
                       SQLSafe(txtState.Text, False) & "', '" & _
                       SQLSafe(txtZip.Text, False) & "')"

            dbCommand.CommandText = sSQL
            dbCommand.ExecuteNonQuery()
            'Get the last added party ID
            sSQL = "SELECT MAX(PartyLookupID) FROM PartyLookup WHERE PartyName = ?"
            ' Looks up the new key as the largest PartyLookupID with the same name. For example,
            ' if rows named alike have IDs 12 and 40, PartyID becomes 40. The reused command binds
            ' the single ? to the parameter added next.
            dbCommand.CommandText = sSQL
            dbCommand.Parameters.AddWithValue("@PartyName", txtPartyName.Text)
            PartyID = Val(dbCommand.ExecuteScalar)
        Else
            sSQL = "UPDATE PartyLookup SET [PartyName] = '" & SQLSafe(txtPartyName.Text, False) & _
                    "', [PartyCode] = '" & SQLSafe(txtPartyCode.Text, False) & _
                    "', [Address1] = '" & SQLSafe(txtAddress1.Text, False) & _
                    "', [Address2] = '" & SQLSafe(txtAddress2.Text, False) & _
                    "', [City] = '" & SQLSafe(txtCity.Text, False) & _
                    "', [State] = '" & SQLSafe(txtState.Text, False) & _
                    "', [Zip] = '" & SQLSafe(txtZip.Text, False) & _
                    "' WHERE PartyLookupID = " & PartyID
            dbCommand.CommandText = sSQL
            dbCommand.ExecuteNonQuery()
        End If

        ' After a save, if the active MDI child is a document window, both of its party lookups
        ' are reinitialised so they pick up the saved row. The name check guards the cast below.
        Dim MainForm As frmMain = modMain.MainForm
        If MainForm.ActiveMdiChild IsNot Nothing AndAlso MainForm.ActiveMdiChild.Name = "frmDocument" Then
            Dim DocumentForm As frmDocument = MainForm.ActiveMdiChild
            DocumentForm.pleGrantees.InitLookup()
            DocumentForm.pleGrantors.InitLookup()
        End If

        Finally
            dbCommand.Dispose()
            dbConnection.Close()
            dbConnection.Dispose()
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    Private Sub txtPartyCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartyCode.TextChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub txtPartyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartyName.TextChanged

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub txtAddress2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress2.TextChanged

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub txtCity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub txtAddress1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress1.TextChanged

    End Sub

    Private Sub txtState_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtState.TextChanged

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub txtZip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZip.TextChanged
        Dim szCityState As CityState

        ' The lookup runs only when the zip is exactly five characters and both city and state are
        ' empty, so typing a zip never overwrites values already entered.
        If txtZip.TextLength = 5 Then
            If txtCity.Text = "" And txtState.Text = "" Then
                szCityState = modMain.GetCityStateFromZip(txtZip.Text)
                txtCity.Text = szCityState.City
                txtState.Text = szCityState.State
            End If
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveParty()
        ' DialogResult is set only after SaveParty returns, so a caller that sees OK knows the
        ' write went through.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub frmPartyLookupDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Example: with bUpdate False and PartyID 7, row 7 is loaded and later updated, while
        ' PartyID 0 opens a blank new entry. With bUpdate True and bEdit False, the supplied
        ' values are saved as a new row.
        If bUpdate = False Then
            If PartyID > 0 Then
                LoadParty()
                bNew = False
            Else
                bNew = True
            End If
        Else
            If bEdit = True Then
                bNew = False
            Else
                bNew = True
            End If
            txtPartyName.Text = sName
            txtPartyCode.Text = sCode
            txtAddress1.Text = sAddress1
            txtAddress2.Text = sAddress2
            txtCity.Text = sCity
            txtState.Text = sState
            ' The zip is assigned after city and state, so its TextChanged handler fills them only
            ' when sCity and sState were both empty.
            txtZip.Text = sZip

        End If
        txtPartyCode.Focus()

    End Sub


End Class
End Namespace
