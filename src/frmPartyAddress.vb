' Edits one postal address in a dialog: the caller fills the five public string fields, the Load
' handler fills the state list from the States table and then copies those fields into the
' controls, and OK copies the controls back and closes with an OK result. Typing a five-character
' ZIP while city and state are both blank fills them from a ZIP lookup.
Namespace BrateNo
Public Class frmPartyAddress

    Public sAddress1 As String
    Public sAddress2 As String
    Public sCity As String
    Public sState As String
    Public sZip As String

    Dim dtStates As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPartyAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowSaver.Attach(Me)

        ' States are bound first so that setting the state text in LoadAddress is not replaced by
        ' the selection the new binding makes.
        Call LoadStates()
        Call LoadAddress()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        sAddress1 = txtAddress1.Text
        sAddress2 = txtAddress2.Text
        sCity = txtCity.Text
        sState = cboState.Text
        sZip = txtZip.Text
        ' Setting DialogResult on a modal form also closes it, so the fields above must be copied
        ' first.
        Me.DialogResult = DialogResult.OK
    End Sub

    Public Sub LoadStates()
        Dim dbConnection As New OleDb.OleDbConnection
        Dim dbCommand As New OleDb.OleDbCommand
        Dim daStates As New OleDb.OleDbDataAdapter
        Dim dtStates As New DataTable
        Dim sSQL As String

        dbConnection.ConnectionString = DBConStr
        Try
        dbConnection.Open()

        sSQL = "SELECT Abbreviation FROM States ORDER BY Abbreviation"
        dbCommand.Connection = dbConnection
        dbCommand.CommandText = sSQL
        daStates.SelectCommand = dbCommand
        daStates.Fill(dtStates)
        cboState.DataSource = dtStates

        Finally
        dbCommand.Dispose()
        dbConnection.Close()
        dbConnection.Dispose()
        End Try

    End Sub

    Public Sub LoadAddress()
        txtAddress1.Text = sAddress1
        txtAddress2.Text = sAddress2
        txtCity.Text = sCity
        cboState.Text = sState
        txtZip.Text = sZip
    End Sub

    Private Sub txtZip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZip.TextChanged
        Dim cityStateInfo As CityState
        ' Only exactly five characters triggers the lookup; a longer ZIP passes through five as it
        ' is typed.
        If txtZip.TextLength = 5 Then
            ' The lookup runs only when both city and state are empty, so values already entered
            ' are never overwritten.
            If txtCity.Text = "" And cboState.Text = "" Then
                cityStateInfo = GetCityStateFromZip(txtZip.Text)
                txtCity.Text = cityStateInfo.City
                cboState.Text = cityStateInfo.State
            End If
        End If
    End Sub
End Class
End Namespace
