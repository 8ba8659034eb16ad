' Shows each receipt whose ID is in Dependencies as a tree node, with its non-voided transactions
' as children, and reports the user's choice through DialogResult. The caller must fill
' Dependencies before the form loads, because Load calls LoadPOA once per ID. LoadPOA reads the
' receipt row to build the top node. It then reads that receipt's transactions and picks each
' child's wording and icon by whether the receipt's Type is "Receipt" or "POA".
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Namespace BrateNo
Public Class frmVoidPOA
    Private mReceiptID As Integer
    ''' <summary>
    ''' Holds the receipt IDs to show, and each item must convert to Integer for the loop in Load.
    ''' </summary>
    Private colRefs As New Collection

    Property ReceiptID() As Integer
        Get
            Return mReceiptID
        End Get
        Set(ByVal value As Integer)
            mReceiptID = value
        End Set
    End Property
    Property Dependencies() As Collection
        Get
            Return colRefs
        End Get
        Set(ByVal value As Collection)
            colRefs = value
        End Set
    End Property


    Private Sub frmVoidPOA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim intItem As Integer

        ' One top-level node is added per item, in collection order, so an empty collection leaves
        ' the tree empty.
        For Each intItem In Me.colRefs
            LoadPOA(intItem)

        Next intItem


    End Sub

    Sub LoadSubItems(ByVal ReceiptID As Integer)

    End Sub

    ''' <summary>
    ''' Each call opens its own connection and runs two queries on it.
    ''' </summary>
    Sub LoadPOA(ByVal ReceiptID As Integer)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim nr As OleDbDataReader = Nothing
        Dim ndPrimary As System.Windows.Forms.TreeNode
        Dim ndSecondary As System.Windows.Forms.TreeNode
        Dim strCMD As String
        Dim strType As String = ""

        'search for just the POA first
        strCMD = "SELECT * FROM Receipts WHERE ReceiptID = " & ReceiptID
        cn.ConnectionString = modMain.DBConStr

        Try
        cn.Open()
        cmd.Connection = cn
        cmd.CommandText = strCMD

        nr = cmd.ExecuteReader

        ' If no receipt row matches, strType stays empty, so neither branch below adds children
        ' and the unset ndPrimary is never touched.
        If nr.Read Then
            'setup the first node
            strType = nr("Type") & ""
            ndPrimary = New System.Windows.Forms.TreeNode
            ndPrimary.Text = strType & " #" & nr("ReceiptNumber")
            ndPrimary.Tag = ReceiptID
            ndPrimary.ImageIndex = 0
            tvPOAs.Nodes.Add(ndPrimary)

        End If

        nr.Close()
        strCMD = "SELECT * FROM Transactions WHERE ReceiptID = " & ReceiptID & " AND Void = <FALSE />"
        ' Unlike the first query, this one is passed through SQLCompat before it runs.
        cmd.CommandText = SQLCompat(strCMD)
        nr = cmd.ExecuteReader

        While nr.Read
            'add each subnode
            ndSecondary = New System.Windows.Forms.TreeNode
            If strType = "Receipt" Then
                ' Val of an empty string is 0, so a null POAReceiptID is skipped and a plain
                ' receipt shows only transactions linked to a POA.
                If Val(nr("POAReceiptID") & "") > 0 Then
                    ndSecondary.Text = "Applied " & Format(CDbl(nr("Amount") & ""), "Currency") & " towards " & nr("TransactionType")
                    ndSecondary.ImageIndex = 1
                    ndSecondary.SelectedImageIndex = 1

                    ndPrimary.Nodes.Add(ndSecondary)
                End If
            Else
                If strType = "POA" Then
                    'we have a POA so for the pmt transaction paying for this POA
                    'and the alter transaction that we don't want to show
                    If nr("TransactionType") = "POA" Then
                        ndSecondary.Text = "Paid " & Format(CDbl(nr("Amount") & ""), "Currency") & " by " & nr("PaymentType")
                        ndSecondary.ImageIndex = 2
                        ndSecondary.SelectedImageIndex = 2
                    Else
                        ndSecondary.Text = "Applied " & Format(CDbl(nr("Amount") & ""), "Currency") & " towards " & nr("TransactionType")
                        ndSecondary.ImageIndex = 1
                        ndSecondary.SelectedImageIndex = 1
                    End If
                    ndPrimary.Nodes.Add(ndSecondary)
                End If
            End If

        End While
        Finally
        ' nr is still Nothing if opening or the first query failed, hence the check.
        If nr IsNot Nothing Then nr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        End Try

    End Sub

    Private Sub btnVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoid.Click
        ' DialogResult is the form's only output, and neither button changes data itself.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
