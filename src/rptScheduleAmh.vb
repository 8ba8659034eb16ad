' Before each page header prints, sets its county text box from two stored options.
Namespace BrateNo
Public Class rptScheduleAmh

    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        ' Joins the county and office names with a single space.
        Me.txtCounty.Text = GetOption("county_name") + " " + GetOption("office_name")
    End Sub
End Class
End Namespace
