' Lists distinct party names from the Parties table that contain SearchName, optionally limited to
' grantors or grantees, and returns the one the user picks. The caller sets PartyType and
' SearchName before showing the form, because LoadParties reads them when the form loads.
' Double-clicking a row or pressing OK stores the name in PartyMatch and closes with an OK result.
Namespace BrateNo
Public Class frmPartyLookup

    Public PartyType As PartyTypeEnum
    Public SearchName As String
    Public PartyMatch As String

    Public Enum PartyTypeEnum
        Grantor
        Grantee
        Both
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPartyLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadParties()
    End Sub

    Public Sub LoadParties()
        Dim dbConnection As New OleDb.OleDbConnection
        Dim dbCommand As New OleDb.OleDbCommand
        Dim dbDataReader As OleDb.OleDbDataReader = Nothing
        Dim liItem As ListViewItem
        Dim sSQL As String

        lvwParties.Items.Clear()

        sSQL = "SELECT DISTINCT PartyName FROM Parties WHERE PartyName LIKE ? "
        ' Both adds no type filter; the enum's own values are not used in SQL, each case writes
        ' its database code (1 or 2) directly.
        Select Case PartyType
            Case PartyTypeEnum.Grantor
                sSQL &= "AND PartyType = 1 "
            Case PartyTypeEnum.Grantee
                sSQL &= "AND PartyType = 2 "
        End Select
        sSQL &= "ORDER BY PartyName"

        dbConnection.ConnectionString = DBConStr
        Try
            dbConnection.Open()
            dbCommand.Connection = dbConnection
            dbCommand.CommandText = sSQL
            ' OleDb binds parameters by position to the ? placeholder, so the name is ignored.
            ' Wrapping in % makes it a substring match; for example "mit" matches "Smith", and an
            ' empty SearchName matches every name.
            dbCommand.Parameters.AddWithValue("@SearchName", "%" & SearchName & "%")
            dbDataReader = dbCommand.ExecuteReader()
            While dbDataReader.Read()
                liItem = New ListViewItem
                ' Appending "" turns a null name into an empty string.
                liItem.Text = dbDataReader.Item("PartyName") & ""
                lvwParties.Items.Add(liItem)
            End While
        Finally
            If dbDataReader IsNot Nothing Then dbDataReader.Close()
            dbCommand.Dispose()
            dbConnection.Close()
            dbConnection.Dispose()
        End Try
    End Sub

    Public Sub ReturnSelected()
        ' Anything other than exactly one selection does nothing and leaves the dialog open.
        If lvwParties.SelectedItems.Count = 1 Then
            PartyMatch = lvwParties.SelectedItems(0).Text
            DialogResult = Windows.Forms.DialogResult.OK
            Call Close()
        End If
    End Sub

    Private Sub lvwParties_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwParties.SelectedIndexChanged

    End Sub

    Private Sub lvwParties_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwParties.DoubleClick
        Call ReturnSelected()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call ReturnSelected()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing a modal form without setting DialogResult makes it report Cancel, so PartyMatch
        ' is left unchanged.
        Call Me.Close()
    End Sub

End Class
End Namespace
