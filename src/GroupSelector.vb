' Lets the user pick a customer group and turns that choice into an SQL filter fragment for
' customer queries. On load it registers the group combo box for state serialization and restores
' that user's saved state. LoadGroups fills the combo's binding source with groups.
Namespace BrateNo

Public Class GroupSelector

    ''' <summary>
    ''' The group(s) currently selected in the combobox
    ''' </summary>
    Public ReadOnly Property GroupSelectionCriteria() As String
        Get
            Return getGroupSelection()
        End Get
    End Property

    Private css As New ControlStateSerialization


    Private Sub GroupSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        css.AddControl(comboGroups)
        Dim state = GetOptionByUser("customer_statements_state", CurrentUser.UserID)
        ' An empty stored option means nothing was saved, so the combo keeps its default.
        If state <> "" Then
            css.SetState(state)

        End If


    End Sub

    Private Function getGroupSelection() As String
        If comboGroups.SelectedValue IsNot Nothing Then 'If the there is indeed a group selected
            ' Starts with " AND " so it can be appended to an existing WHERE clause; for example,
            ' SelectedValue 7 ends the subquery with "GroupID = 7))".
            Return " AND CustomerID in (SELECT Customers.CustomerID FROM Customers INNER JOIN " & _
                  "CustomerGroups ON Customers.CustomerID = CustomerGroups.CustomerID INNER JOIN " & _
                  "Groups ON CustomerGroups.GroupID = Groups.GroupID WHERE(CustomerGroups.GroupID = " & comboGroups.SelectedValue.ToString & "))"
        Else
            Return String.Empty
        End If
    End Function

    Protected Sub LoadGroups()
        GroupBindingSource.DataSource = Group.GetGroups(True)

    End Sub

End Class
End Namespace
