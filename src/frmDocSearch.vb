' Keeps the window title in step with the embedded search control's current view.
Namespace BrateNo
Public Class frmDocSearch

	Private Sub frmDocSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Until DocSearch is assigned, its Handles methods below never fire.
		DocSearch=DocumentSearch1
	End Sub

	Private Sub DocSearch_OnShowCriteria() Handles DocSearch.OnShowCriteria
		Me.Text="Document Search"
	End Sub

	Private Sub DocSearch_OnShowResults() Handles DocSearch.OnShowResults
		Me.Text="Search Results"
	End Sub
End Class
End Namespace
