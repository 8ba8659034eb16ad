' Lets the user pick departments from the Departments table and keeps the ticked DeptIDs in
' FilterList as a comma-separated string. The load handler first fills the list view from the
' database, then ticks the items whose Tag matches an ID in FilterList, and this order is
' required. OK rewrites FilterList from the ticked items, while Cancel leaves it as it was.
Imports System.Data.Odbc
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmExportDeptFilter
    ''' <summary>
    ''' Comma-separated DeptID text, such as "2,5".
    ''' </summary>
    Friend FilterList As String
    Private Sub frmExportDeptFilter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDepts()
        ' This runs after LoadDepts, because ticking needs the items to exist.
        LoadFilterSet()
    End Sub

    Public Sub LoadDepts()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String
        Dim itmX As ListViewItem
        With lvwDepts
            .BeginUpdate()
            .Items.Clear()

            cn.ConnectionString = DBConStr
            cn.Open()

            cm.Connection = cn
            strSQL = "SELECT * FROM Departments ORDER BY DeptName"
            cm.CommandText = strSQL
            rs = cm.ExecuteReader

            While rs.Read
                itmX = New ListViewItem
                ' Appending "" turns a DBNull name into an empty string.
                itmX.Text = rs("DeptName") & ""
                ' The Tag holds the ID as text, which is matched against the FilterList parts.
                itmX.Tag = rs("DeptID") & ""

                lvwDepts.Items.Add(itmX)
            End While
            .EndUpdate()
            rs.Close()
            cm.Dispose()
            cn.Close()
            cn.Dispose()
        End With
    End Sub

    Public Sub LoadFilterSet()
        If FilterList <> "" Then
            'Populate based on filter list.
            Dim strArray As String() = FilterList.Split(New [Char]() {","})
            Dim strTemp As String
            For Each strTemp In strArray
                For Each itmX As ListViewItem In lvwDepts.Items
                    ' Duplicate IDs only tick the same item again. Unknown IDs tick nothing.
                    If itmX.Tag = strTemp Then
                        itmX.Checked = True
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    Public Sub SetFilterList()
        Dim strTemp As String
        For Each itmX As ListViewItem In lvwDepts.Items
            If itmX.Checked = True Then
                ' Ticked IDs 2 and 5 give "2,5". If nothing is ticked, FilterList becomes Nothing.
                If strTemp <> "" Then
                    strTemp += ","
                End If
                strTemp &= itmX.Tag
            End If
        Next
        FilterList = strTemp
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Set the filterlist
        SetFilterList()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing without SetFilterList keeps the earlier FilterList.
        Me.Close()
    End Sub
End Class
End Namespace
