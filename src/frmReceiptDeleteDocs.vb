' Shows the caller's Docs name/value pairs as pre-checked list items, lets the user change the
' ticks, and on closing rebuilds the checked ones into DocsToDelete. A user-initiated close, such
' as the close box, still records the selection but is cancelled unless OK was pressed. The prompt
' and title depend on the change_instrument option and sInstrument.
Namespace BrateNo
Public Class frmReceiptDeleteDocs
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#End Region

	''' <summary>
	''' Docs must be set before Load, since LoadDocs iterates it and treats each item as a
	''' NameValuePair.
	''' </summary>
	Friend Docs As Collection
	Friend DocsToDelete As Collection

	''' <summary>
	''' Only btnOK sets this, letting FormClosing allow a user-initiated close.
	''' </summary>
	Dim bClosing As Boolean = False

	Public sInstrument As String

	Private Sub frmReceiptDeleteDocs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' This runs even when the close is then cancelled, so DocsToDelete tracks the latest close
		' attempt.
		Call ReturnDocs()
		If e.CloseReason = CloseReason.UserClosing And bClosing = False Then
			e.Cancel = True
		End If
	End Sub

	Private Sub frmReceiptDeleteDocs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call LoadDocs()
		If GetOption("change_instrument") = "yes" Then
			Me.Label1.Text = "Which documents would you like to remove indexing information for and reclassify as " & sInstrument & "?"
			Me.Text = "Reclassify Documents"
		Else
			Me.Label1.Text = "Which documents would you like to delete?"
			Me.Text = "Delete Documents"
		End If
	End Sub

	Sub LoadDocs()
		Dim thisDoc As NameValuePair
		Dim docItem As System.Windows.Forms.ListViewItem
		For Each thisDoc In Docs
			docItem = New System.Windows.Forms.ListViewItem
			docItem.Text = thisDoc.Name
			' Keeping the value in Tag lets ReturnDocs rebuild the pair.
			docItem.Tag = thisDoc.Value
			docItem.Checked = True
			lvDocs.Items.Add(docItem)
		Next
	End Sub

	Private Sub linkAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkAll.LinkClicked
		Dim i As System.Windows.Forms.ListViewItem
		For Each i In lvDocs.Items
			i.Checked = True
		Next
	End Sub

	Private Sub linkNone_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkNone.LinkClicked
		Dim i As System.Windows.Forms.ListViewItem
		For Each i In lvDocs.Items
			i.Checked = False
		Next
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		bClosing = True
		Me.Close()
	End Sub

	Sub ReturnDocs()

		Dim col As New Collection
		Dim i As System.Windows.Forms.ListViewItem
		Dim doc As NameValuePair
		For Each i In lvDocs.CheckedItems
			doc = New NameValuePair(i.Text, CStr(i.Tag))
			col.Add(doc)
		Next

		' Each call replaces the old collection; with nothing checked it is empty rather than
		' Nothing.
		DocsToDelete = col

	End Sub

End Class
End Namespace
