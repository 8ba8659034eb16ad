' Lets the user pick classes from the Classes table and keeps the picks as a comma-separated ID
' string in ClassFilterList. On load it fills the list view from the database and then ticks the
' items whose IDs are already in ClassFilterList. OK rebuilds the string from the ticked items,
' while Cancel closes and leaves it unchanged.
Imports System.Data.Odbc
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmExportClassFilter
    ''' <summary>
    ''' Comma-separated ClassID values, such as "3,7". It is read when the form loads and rewritten
    ''' only by OK.
    ''' </summary>
    Friend ClassFilterList As String
    Public Sub LoadClasses()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim rs As OleDbDataReader
        Dim strSQL As String
        Dim itmX As ListViewItem
        With lvwClasses
            .BeginUpdate()
            .Items.Clear()

            cn.ConnectionString = DBConStr
            cn.Open()

            cm.Connection = cn
            strSQL = "SELECT * FROM Classes ORDER BY ClassName"
            cm.CommandText = strSQL
            rs = cm.ExecuteReader

            While rs.Read
                itmX = New ListViewItem
                ' Concatenating with "" turns a DBNull column into an empty string.
                itmX.Text = rs("ClassName") & ""
                ' The ID is stored as text, so LoadFilterSet can compare it directly with the
                ' split filter parts.
                itmX.Tag = rs("ClassID") & ""

                lvwClasses.Items.Add(itmX)
            End While
            .EndUpdate()
            rs.Close()
            cm.Dispose()
            cn.Close()
            cn.Dispose()
        End With

    End Sub

    Public Sub LoadFilterSet()
        If ClassFilterList <> "" Then
            'Populate based on class filter list.
            Dim strArray As String() = ClassFilterList.Split(New [Char]() {","})
            Dim strTemp As String
            For Each strTemp In strArray
                For Each itmX As ListViewItem In lvwClasses.Items
                    If itmX.Tag = strTemp Then
                        itmX.Checked = True
                        ' Leaves only the inner loop, so the next ID is still searched.
                        Exit For
                    End If
                Next
            Next

        End If
    End Sub

    Public Sub SetFilterList()
        Dim strTemp As String
        For Each itmX As ListViewItem In lvwClasses.Items
            If itmX.Checked = True Then
                ' Puts a comma only between IDs. If nothing is ticked, strTemp stays Nothing, and
                ' that still compares equal to "" in LoadFilterSet.
                If strTemp <> "" Then
                    strTemp += ","
                End If
                strTemp &= itmX.Tag
            End If
        Next
        ClassFilterList = strTemp
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        SetFilterList()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmExportClassFilter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The items must exist before LoadFilterSet can tick them.
        LoadClasses()
        LoadFilterSet()
    End Sub
End Class
End Namespace
