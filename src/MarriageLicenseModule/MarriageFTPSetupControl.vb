Imports MarriageLicenseModule.Data

Namespace MarriageLicenseModule
    ''' <summary>
    ''' How licences are sent to the state: by FTP or to a web service, with the address, folder
    ''' and account the export uses.
    ''' </summary>
    Public Class MarriageFTPSetupControl

        Private _isValid As Boolean = True

        Public Sub New()
            InitializeComponent()
            Dim types As New DataTable
            types.Columns.Add("ID", GetType(Integer))
            types.Columns.Add("Name", GetType(String))
            types.Rows.Add(CInt(BrateNoExternalFactory.ExportType.FTP), "FTP")
            types.Rows.Add(CInt(BrateNoExternalFactory.ExportType.Service), "Web Service")
            ComboLists.Fill(cboExportType, types, "(not sent)")
            BindOption(cboExportType, "license_export_type")
            BindOption(txtAddress, "license_export_address")
            BindOption(txtDirectory, "license_FTP_directory")
            BindOption(txtUserName, "license_export_username")
            BindOption(txtPassword, "license_export_password")
        End Sub

        Private Sub MarriageFTPSetupControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not Me.DesignMode Then LoadOptions(MarriageDataFactory.ConnectionString)
        End Sub

        ''' <summary>
        ''' Whether the last Save found the setup complete.
        ''' </summary>
        Public ReadOnly Property IsValid As Boolean
            Get
                Return _isValid
            End Get
        End Property

        ''' <summary>
        ''' Stores the setup when it is complete: both ways need an address, FTP also a user name.
        ''' </summary>
        Public Sub Save()
            Dim type As Integer = ComboLists.SelectedId(cboExportType)
            lblProblem.Text = String.Empty
            If type <> CInt(BrateNoExternalFactory.ExportType.None) AndAlso txtAddress.Text.Trim = String.Empty Then
                lblProblem.Text = "An address is required."
            ElseIf type = CInt(BrateNoExternalFactory.ExportType.FTP) AndAlso txtUserName.Text.Trim = String.Empty Then
                lblProblem.Text = "A user name is required for FTP."
            End If
            _isValid = lblProblem.Text = String.Empty
            If _isValid Then SaveOptions()
        End Sub

    End Class
End Namespace
