Namespace BrateNo
''' <summary>
''' About box of the Help menu: product, version and the database in use.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The product's name as the program itself reports it at run time.
        Me.Text = "About " & Application.ProductName
        lblProduct.Text = Application.ProductName
        lblVersion.Text = "Version " & Application.ProductVersion
        lblServer.Text = conMain.DataSource
        lblDatabase.Text = conMain.Database
    End Sub
End Class
End Namespace
