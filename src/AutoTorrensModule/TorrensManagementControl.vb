Imports MarriageLicenseModule
Imports MarriageLicenseModule.Data

Namespace AutoTorrensModule
    ''' <summary>
    ''' The Torrens options: numbering, the certificate report, how certificates are recorded,
    ''' memorial signature, notes heading and owner defaults.
    ''' </summary>
    Public Class TorrensManagementControl

        Public Sub New()
            InitializeComponent()
            BindOption(chkCustomNumber, "torrens_is_custom_number")
            BindOption(txtFormat, "torrens_format")
            BindOption(txtNextNumber, "torrens_nextnumber")
            BindOption(cboDefaultReport, "torrens_default_report")
            BindOption(cboDepartment, "torrens_recording_department")
            BindOption(cboInstrument, "torrens_recording_instrument")
            BindOption(txtGrantor, "torrens_grantor_name")
            BindOption(txtSignature, "torrens_memorial_signature")
            BindOption(txtNotesHeader, "torrens_notes_header")
            BindOption(chkAttachRecording, "torrens_attach_recording")
            BindOption(chkUseDeedDate, "torrens_use_deeddate")
            BindOption(chkOwnerBlank, "torrens_ownerName_isblank")
        End Sub

        Private Sub TorrensManagementControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Me.DesignMode Then Return
            Using session As DataSession = DataController.OpenSession()
                ComboLists.Fill(cboDefaultReport, session.Query("SELECT ReportDefinitionID AS ID, [Name] FROM ReportDefinitions WHERE ReportType = @p0 ORDER BY [Name]",
                                                                CInt(BrateNo.ReportDesigner.ReportTypeEnum.Torrens)), "(none)")
                ComboLists.Fill(cboDepartment, session.Query("SELECT DeptID AS ID, DeptName AS [Name] FROM Departments WHERE Active = 1 ORDER BY DeptName"), "(none)")
                ComboLists.Fill(cboInstrument, session.Query("SELECT InstrumentID AS ID, [Name] FROM Instruments WHERE Active = 1 ORDER BY [Name]"), "(none)")
            End Using
            LoadOptions(DataController.ConnectionString)
        End Sub

        ''' <summary>
        ''' Stores the options; a next number that is not a whole number stops the save.
        ''' </summary>
        Public Sub Save()
            Dim nextNumber As Integer
            If Not Integer.TryParse(txtNextNumber.Text.Trim, nextNumber) OrElse nextNumber < 0 Then
                MessageBox.Show("The next number must be a whole number; the options were not saved.", "Torrens Options",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            SaveOptions()
        End Sub

    End Class
End Namespace
