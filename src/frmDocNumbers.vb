' Fills the list view with every reserved document number when the form loads, reading each
' reservation joined to its user over the shared connection conMain. Each row shows the document
' ID, status, user and reservation time.
Namespace BrateNo
Public Class frmDocNumbers

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Sub LoadReserved()
        Dim cmdData As New OleDb.OleDbCommand
        Dim rsData As OleDb.OleDbDataReader
        Dim strCmd As String = "SELECT * FROM DocNumberReserve INNER JOIN Users ON Users.UserID = DocNumberReserve.UserID"
        Dim lvItem As ListViewItem

        cmdData.Connection = conMain
        cmdData.CommandText = strCmd

        rsData = cmdData.ExecuteReader
        Try

        ' Clearing first means calling LoadReserved again refreshes the list instead of adding
        ' duplicate rows.
        lvDocNumbers.Items.Clear()

        Do While rsData.Read
            lvItem = lvDocNumbers.Items.Add(rsData.Item("DocumentID"))
            lvItem.SubItems.Add(rsData.Item("Status"))
            ' The user column joins the two user fields as "UserName [FullName]".
            lvItem.SubItems.Add(rsData.Item("UserName") & " [" & rsData.Item("FullName") & "]")
            lvItem.SubItems.Add(Format(rsData.Item("ReservedTime"), "General Date"))
        Loop

        Finally
        ' Closing the reader frees conMain for other commands, since an OleDb connection allows
        ' only one open reader at a time.
        rsData.Close()
        cmdData.Dispose()
        End Try
    End Sub

    Private Sub frmDocNumbers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadReserved()
    End Sub
End Class
End Namespace
