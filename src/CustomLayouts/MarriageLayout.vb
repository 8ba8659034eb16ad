' Fills a custom marriage license layout with a single row of placeholder values and prints it.
' Load(adapter) must run first: it stores the adapter, which Print later reads for the report type
' and printer, and opens the design file. Print then builds the data table from the license and
' stores it in _marriageTable before calling the base Print. During printing the base class raises
' DataBinding, and the handler hands back that stored table. GetDataSource and its small helpers
' turn missing dates, SSNs and numbers into blanks or "Unknown" so the template never receives a
' raw null date.
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition
Imports MarriageLicenseModule
Imports MarriageLicenseModule.Data

Namespace BrateNo.CustomLayouts
    Public Class MarriageLayout
        Inherits CustomLayoutBase
        Implements MarriageLicenseModule.Domain.ILicenseReportForm


        ''' <summary>
        ''' Holds the one-row table built by the latest Print call. The DataBinding handler returns
        ''' it, so it is Nothing until Print has run.
        ''' </summary>
        Private _marriageTable As LayoutDataTable
        ''' <summary>
        ''' Empty unless New(path) received a non-empty path. When empty, Load keeps the adapter's
        ''' own DesignFilePath.
        ''' </summary>
        Private _reportPath As String = String.Empty
        ''' <summary>
        ''' Set only by Load(adapter). Print reads _adapter.Report, so Load(adapter) must be called
        ''' before any Print.
        ''' </summary>
        Private _adapter As MarriageReportAdapter
#Region "Implementation"

        Public Overrides ReadOnly Property CanPrintAndPreview() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property FileExtension() As String
            Get
                Return ".license"
            End Get
        End Property

        Public Overrides ReadOnly Property LayoutTypeName() As String
            Get
                Return "Marriage License"
            End Get
        End Property

        Public Overrides ReadOnly Property ResourceDirectoryName() As String
            Get
                Return "Marriage"
            End Get
        End Property

        Public Sub Load(ByVal license As MarriageLicenseModule.Domain.MarriageLicense) Implements MarriageLicenseModule.Domain.ILicenseReportForm.Load
            Throw New NotImplementedException("Loading a Custom License without a MarriageReportAdapter is not valid")
        End Sub

        ''' <summary>
        ''' Stores the adapter for Print. A path given to New(path) overwrites the adapter's
        ''' DesignFilePath, so the caller's adapter object itself is changed. The base Open then
        ''' loads whichever path the adapter ends up with.
        ''' </summary>
        Public Sub Load(ByVal adapter As MarriageReportAdapter)
            Me._adapter = adapter
            If Not String.IsNullOrEmpty(_reportPath) Then
                adapter.DesignFilePath = _reportPath
            End If
            Open(adapter.DesignFilePath)
        End Sub
        Public Property CriteriaSelected As String Implements ILicenseReportForm.CriteriaSelected
            Get
                Throw New NotImplementedException
            End Get
            Set(value As String)
                Throw New NotImplementedException
            End Set
        End Property
        Public Property DoShading As Boolean Implements ILicenseReportForm.DoShading
            Get
                Throw New NotImplementedException
            End Get
            Set(value As Boolean)
                Throw New NotImplementedException
            End Set
        End Property
#End Region
        ''' <summary>
        ''' Chains to New() so the size and display name defaults are always set. A null or empty
        ''' path leaves _reportPath empty, and the adapter's path wins in Load.
        ''' </summary>
        Public Sub New(path As String)
            Me.New()
            If Not String.IsNullOrEmpty(path) Then
                _reportPath = path
            End If
        End Sub

        Public Sub New()
            Width = 850
            Height = 1100
            DisplayName = "Marriage License"
        End Sub

        ''' <summary>
        ''' The data table is built before the base Print, because the base raises DataBinding
        ''' during printing and the handler only returns what is already stored. Marriage_Custom
        ''' reports take the printer definition stored on the report for this machine's name. Every
        ''' other report type looks up a workstation option through the key that PrinterOptionKeys
        ''' maps to that type. Only the resolved PrinterName is passed on, with the fixed job title
        ''' and the preview flag.
        ''' </summary>
        Public Sub Print(ByVal license As MarriageLicenseModule.Domain.MarriageLicense, ByVal preview As Boolean) Implements MarriageLicenseModule.Domain.ILicenseReportForm.Print
            Dim printerDefinition As New PrinterDefinition
            _marriageTable = GetDataSource(license)
            If _adapter.Report.TypeOfReport = ReportType.Marriage_Custom Then
                printerDefinition.SetValue(_adapter.Report.PrinterDefintionByWorkstation((modMain.GetMachineName)))
            Else
                printerDefinition.SetValue(modMain.GetOptionByWorkstation(PrinterOptionKeys.Keys(_adapter.Report.TypeOfReport)))
            End If
            MyBase.Print("Document Pro Marriage License", preview, printerDefinition.PrinterName)
        End Sub

        ''' <summary>
        ''' sectionName is ignored, so every section of the layout binds to the same single-row
        ''' table. The ByRef assignment replaces whatever table the base supplied.
        ''' </summary>
        Private Sub ReceiptLayoutNew_DataBinding(ByVal sectionName As String, ByRef data As LayoutDataTable) Handles MyBase.DataBinding
            data = _marriageTable
        End Sub

        Private Function LoadData(licenseID As Integer) As List(Of MarriageLicenseModule.Domain.MarriageLicense)
            Return Nothing
        End Function
        ''' <summary>
        ''' Builds one LayoutDataRow keyed by bracketed template tokens and wraps it in a new table.
        ''' Parent and witness keys are added only when matching entries exist. A template token for
        ''' an absent parent or a second witness may therefore have no entry at all, rather than an
        ''' empty one.
        ''' </summary>
        Private Function GetDataSource(ByVal license As MarriageLicenseModule.Domain.MarriageLicense) As LayoutDataTable
            Dim groom As MarriageParty
            Dim bride As MarriageParty
            Dim bride_parents As MarriagePartyParent
            Dim groomParent As MarriagePartyParent
            Dim marriageWitness As MarriageWitness
            Dim witnessOrderNumber As Integer
            Dim groomGuardian As String
            Dim dataBase As New LayoutDataTable
            Dim dataRow As New LayoutDataRow

            ' The auto-number marker is printed as blank rather than shown literally.
            dataRow.Add("[licensenum]", processNumber(license.Number))
            dataRow.Add("[app_date]", If(license.ApplicationDate.HasValue, license.ApplicationDate.Value.ToShortDateString, ""))
            dataRow.Add("[app_date_day]", license.ApplicationDay(True))
            dataRow.Add("[app_date_month]", license.ApplicationMonth)
            dataRow.Add("[app_date_year]", license.ApplicationYear)
            dataRow.Add("[app_date_time]", license.ApplicationTime)
            ' The nullable application date is passed straight through here. The valid date below
            ' checks HasValue itself and prints empty when the application date is missing.
            dataRow.Add("[expiration_date]", MarriageDataFactory.GetExpirationDate(license.ApplicationDate))
            dataRow.Add("[license_valid_date]", If(license.ApplicationDate.HasValue, MarriageDataFactory.GetValidDateForLicense(license.ApplicationDate.Value).ToShortDateString(), String.Empty))
            dataRow.Add("[marriage_date]", license.MarriageDateText)
            dataRow.Add("[issuing_county]", license.IssuedByCounty)
            dataRow.Add("[issued_by]", license.IssuedByName)
            dataRow.Add("[clerk_name]", modMain.GetOption("clerk_name"))
            dataRow.Add("[issuedby_title]", license.IssuedByTitle)
            dataRow.Add("[ceremony_type]", license.CeremonyType)
            dataRow.Add("[ceremony_day]", license.CeremonyDay)
            dataRow.Add("[ceremony_month]", license.CeremonyMonth)
            dataRow.Add("[ceremony_year_short]", license.CeremonyYearSuffix)
            ' These tokens come from the clock at print time, not from the license.
            ' [year_now_short] is the two-digit year, and [month_now] is added as an Integer, not
            ' a formatted string.
            dataRow.Add("[year_now]", DateTime.Today.Year.ToString)
            dataRow.Add("[year_now_short]", DateTime.Today.ToString("yy"))
            dataRow.Add("[time_now]", DateTime.Now.ToShortTimeString)
            dataRow.Add("[month_now]", Date.Now.Month)
            dataRow.Add("[marriage_city]", license.CeremonyCity)
            dataRow.Add("[marriage_county]", license.CeremonyCounty)

            ' Groom values. An Age of 0 or less is treated as unknown, so the age token is blank
            ' rather than "0".
            groom = license.PartyToLicense(MarriagePartyType.Groom)
            dataRow.Add("[groom_first_name]", groom.FirstName)
            dataRow.Add("[groom_middle_name]", groom.MiddleName)
            dataRow.Add("[groom_last_name]", groom.LastName)
            dataRow.Add("[groom_dob]", HandleNullableDate(groom.DOB))
            dataRow.Add("[groom_age]", If(groom.Age() > 0, groom.Age.ToString, String.Empty))
            dataRow.Add("[groom_birthplace]", groom.POBName)
            dataRow.Add("[groom_race]", groom.RaceName())
            dataRow.Add("[groom_ssn]", groom.SSN)
            dataRow.Add("[groom_education]", groom.Education)
            dataRow.Add("[groom_college]", groom.College)
            dataRow.Add("[groom_marriage_number]", groom.MarriageCount)
            dataRow.Add("[groom_marriage_number_suffixed]", groom.MarriageCountSuffixed)
            dataRow.Add("[groom_end_reason]", groom.EndReasonName())
            dataRow.Add("[groom_end_date]", HandleNullableDate(groom.DateEnded))
            ' [groom_end_date] is blank when there is no end date. This token instead shows
            ' "Unknown" when the date is missing but a MarriageCount above 1 implies an earlier
            ' marriage.
            dataRow.Add("[groom_end_date_unknown]", HandleEndDate(groom.DateEnded(), groom.MarriageCount))
            ' [groom_ssn] carries the raw value, while this token substitutes "Unknown" for a null
            ' or empty SSN.
            dataRow.Add("[groom_ssn_unknown]", HandleNullSSN(groom.SSN()))

            ' Each listed parent is fetched again by its type, and the result's Type picks which
            ' set of keys to fill. A Mother fills the mother keys.
            For Each parentType As MarriagePartyParent In groom.ParentsOfParty

                groomParent = groom.ParentOfParty(parentType.Type())
                If groomParent.Type = TypeDefinition.ParentType.Mother Then
                    dataRow.Add("[groom_mothers_birthplace]", groomParent.POBName)
                    dataRow.Add("[groom_mothers_name]", groomParent.FullName())
                    dataRow.Add("[groom_mothers_maiden]", groomParent.MaidenName)
                    dataRow.Add("[groom_mothers_first]", groomParent.FirstName)
                    dataRow.Add("[groom_mothers_middle]", groomParent.MiddleName)
                    dataRow.Add("[groom_mothers_last]", groomParent.LastName)
                ElseIf groomParent.Type = TypeDefinition.ParentType.Father Or groomParent.Type = TypeDefinition.ParentType.None Then
                    dataRow.Add("[groom_fathers_name]", groomParent.FullName())
                    dataRow.Add("[groom_fathers_birthplace]", groomParent.POBName)
                    dataRow.Add("[groom_fathers_first]", groomParent.FirstName)
                    dataRow.Add("[groom_fathers_middle]", groomParent.MiddleName)
                    dataRow.Add("[groom_fathers_last]", groomParent.LastName)
                End If
            Next
            dataRow.Add("[groom_address]", groom.Street)
            dataRow.Add("[groom_city]", groom.City)
            dataRow.Add("[groom_county]", groom.County)
            dataRow.Add("[groom_state]", groom.StateName())
            dataRow.Add("[groom_zip]", groom.Zip)
            dataRow.Add("[groom_alt_address]", groom.AlternateStreet)
            dataRow.Add("[groom_alt_city]", groom.AlternateCity)
            dataRow.Add("[groom_alt_county]", groom.AlternateCounty)
            dataRow.Add("[groom_alt_state]", groom.AltStateName())
            dataRow.Add("[groom_alt_zip]", groom.AlternateZip)
            ' Check boxes on the form are filled with "X" when true and left blank otherwise.
            dataRow.Add("[groom_in_city]", If(groom.InCityLimits = True, "X", String.Empty))
            dataRow.Add("[groom_alt_in_city]", If(groom.AltInCityLimits = True, "X", String.Empty))
            ' These compare the end-reason display name exactly. Any other name, or a different
            ' spelling or case, leaves all three boxes blank.
            dataRow.Add("[groom_single_checked]", If(groom.EndReasonName = "Single", "X", String.Empty))
            dataRow.Add("[groom_widowed_checked]", If(groom.EndReasonName = "Widowed", "X", String.Empty))
            dataRow.Add("[groom_divorced_checked]", If(groom.EndReasonName = "Divorced", "X", String.Empty))
            'checking if guardian - if groom age is less than 18 then X
            groomGuardian = String.Empty
            ' Marks the guardian box only for ages 1 to 17. For example, Age 17 gives "X", while
            ' Age 0 (unknown) and Age 18 both give blank.
            If groom.Age() > 0 And groom.Age < 18 Then
                groomGuardian = "X"
            End If
            dataRow.Add("[groom_guardian_checked]", groomGuardian)


            ' Bride values mirror the groom's and also add a maiden name. The SSN and end-date
            ' helpers apply the same rules.
            bride = license.PartyToLicense(MarriagePartyType.Bride)
            dataRow.Add("[bride_first_name]", bride.FirstName)
            dataRow.Add("[bride_middle_name]", bride.MiddleName)
            dataRow.Add("[bride_last_name]", bride.LastName)
            dataRow.Add("[bride_maiden]", bride.MaidenName)
            dataRow.Add("[bride_dob]", HandleNullableDate(bride.DOB))
            dataRow.Add("[bride_age]", If(bride.Age() > 0, bride.Age.ToString, String.Empty))
            dataRow.Add("[bride_birthplace]", bride.POBName)
            dataRow.Add("[bride_race]", bride.RaceName)
            dataRow.Add("[bride_ssn]", bride.SSN)
            dataRow.Add("[bride_education]", bride.Education)
            dataRow.Add("[bride_college]", bride.College)
            dataRow.Add("[bride_marriage_number]", bride.MarriageCount)
            dataRow.Add("[bride_marriage_number_suffixed]", bride.MarriageCountSuffixed)
            dataRow.Add("[bride_end_reason]", bride.EndReasonName)
            dataRow.Add("[bride_end_date]", HandleNullableDate(bride.DateEnded))
            dataRow.Add("[bride_ssn_unknown]", HandleNullSSN(bride.SSN))
            dataRow.Add("[bride_end_date_unknown]", HandleEndDate(bride.DateEnded(), bride.MarriageCount))
            For Each parentType As MarriagePartyParent In bride.ParentsOfParty
                bride_parents = bride.ParentOfParty(parentType.Type())
                If bride_parents.Type = TypeDefinition.ParentType.Mother Then
                    dataRow.Add("[bride_mothers_birthplace]", bride_parents.POBName)
                    dataRow.Add("[bride_mothers_name]", bride_parents.FullName)
                    dataRow.Add("[bride_mothers_maiden]", bride_parents.MaidenName)
                    dataRow.Add("[bride_mothers_first]", bride_parents.FirstName)
                    dataRow.Add("[bride_mothers_middle]", bride_parents.MiddleName)
                    dataRow.Add("[bride_mothers_last]", bride_parents.LastName)
                ElseIf bride_parents.Type = TypeDefinition.ParentType.Father Or bride_parents.Type = TypeDefinition.ParentType.Unknown Then
                    dataRow.Add("[bride_fathers_name]", bride_parents.FullName)
                    dataRow.Add("[bride_fathers_birthplace]", bride_parents.POBName)
                    dataRow.Add("[bride_fathers_first]", bride_parents.FirstName)
                    dataRow.Add("[bride_fathers_middle]", bride_parents.MiddleName)
                    dataRow.Add("[bride_fathers_last]", bride_parents.LastName)
                End If
            Next
            dataRow.Add("[bride_address]", bride.Street)
            dataRow.Add("[bride_city]", bride.City)
            dataRow.Add("[bride_county]", bride.County)
            dataRow.Add("[bride_state]", bride.StateName)
            dataRow.Add("[bride_zip]", bride.Zip)
            dataRow.Add("[bride_alt_address]", bride.AlternateStreet)
            dataRow.Add("[bride_alt_city]", bride.AlternateCity)
            dataRow.Add("[bride_alt_county]", bride.AlternateCounty)
            dataRow.Add("[bride_alt_state]", bride.AltStateName)
            dataRow.Add("[bride_alt_zip]", bride.AlternateZip)
            dataRow.Add("[bride_in_city]", If(bride.InCityLimits = True, "X", String.Empty))
            dataRow.Add("[bride_alt_in_city]", If(bride.AltInCityLimits = True, "X", String.Empty))
            dataRow.Add("[bride_single_checked]", If(bride.EndReasonName = "Single", "X", String.Empty))
            dataRow.Add("[bride_widowed_checked]", If(bride.EndReasonName = "Widowed", "X", String.Empty))
            dataRow.Add("[bride_divorced_checked]", If(bride.EndReasonName = "Divorced", "X", String.Empty))

            Dim brideGuardian As String = String.Empty
            ' Same 1 to 17 age window as the groom's guardian box.
            If bride.Age > 0 And bride.Age < 18 Then
                brideGuardian = "X"
            End If
            dataRow.Add("[bride_guardian_checked]", brideGuardian)

            ' Only the first two witnesses are written, and the third pass exits the loop. With no
            ' witnesses neither key is added. With one witness, [witness2_name] is absent.
            witnessOrderNumber = 1
            For Each marriageWitness In license.WitnessesToLicense
                If witnessOrderNumber = 1 Then
                    dataRow.Add("[witness1_name]", marriageWitness.Name)
                    witnessOrderNumber = 2
                ElseIf witnessOrderNumber = 2 Then
                    dataRow.Add("[witness2_name]", marriageWitness.Name)
                    witnessOrderNumber = 3
                Else
                    Exit For
                End If
            Next
            ' Receipt is read only when HasReceipt is true. Otherwise all six return-address
            ' tokens are blank.
            dataRow.Add("[return_name]", If(license.HasReceipt, license.Receipt.ReturnName, String.Empty))
            dataRow.Add("[return_address1]", If(license.HasReceipt, license.Receipt.ReturnAddress1, String.Empty))
            dataRow.Add("[return_address2]", If(license.HasReceipt, license.Receipt.ReturnAddress2, String.Empty))
            dataRow.Add("[return_city]", If(license.HasReceipt, license.Receipt.ReturnCity, String.Empty))
            dataRow.Add("[return_state]", If(license.HasReceipt, license.Receipt.ReturnState, String.Empty))
            dataRow.Add("[return_zip]", If(license.HasReceipt, license.Receipt.ReturnZip, String.Empty))
            ' Consent names test only Age < 18, without the > 0 check used for the guardian box.
            ' Age 0 therefore fills both consent names while the guardian box stays blank. Names
            ' use the "[first] [last]" pattern.
            dataRow.Add("[groom_consent_groom_name]", If(groom.Age < 18, groom.FullName("[first] [last]"), String.Empty))
            dataRow.Add("[groom_consent_bride_name]", If(groom.Age < 18, bride.FullName("[first] [last]"), String.Empty))
            dataRow.Add("[bride_consent_bride_name]", If(bride.Age < 18, bride.FullName("[first] [last]"), String.Empty))
            dataRow.Add("[bride_consent_groom_name]", If(bride.Age < 18, groom.FullName("[first] [last]"), String.Empty))
            ' The table always holds exactly one row, one license per print.
            dataBase.Add(dataRow)
            Return dataBase
        End Function

        ''' <summary>
        ''' Maps the "&lt;- auto -&gt;" marker to empty and returns every other value, including
        ''' Nothing, unchanged.
        ''' </summary>
        Private Function processNumber(ByVal licenseNumber As String) As String
            If licenseNumber = "<- auto ->" Then
                Return String.Empty
            End If
            Return licenseNumber
        End Function

        ''' <summary>
        ''' Formats a present date with the current culture's short date pattern, and returns empty
        ''' when there is no value.
        ''' </summary>
        Private Function HandleNullableDate(ByVal nullable As DateTime?) As String
            If nullable.HasValue Then
                Return nullable.Value.ToShortDateString()
            End If
            Return String.Empty
        End Function

        ''' <summary>
        ''' Null and empty SSNs both become the literal "Unknown". Any other text, including
        ''' whitespace, is returned as is.
        ''' </summary>
        Private Function HandleNullSSN(ByVal ssn As String) As String
            If String.IsNullOrEmpty(ssn) Then
                Return "Unknown"
            End If
            Return ssn
        End Function

        ''' <summary>
        ''' A present date is always shown as a short date. With no date, the result depends on
        ''' marriageCount: a count of 2 gives "Unknown", while a count of 1 or 0 gives empty, since
        ''' there is no prior marriage to date.
        ''' </summary>
        Private Function HandleEndDate(ByVal endDate As Date?, marriageCount As Integer) As String
            Dim strEndDate As String = HandleNullableDate(endDate)
            If String.IsNullOrEmpty(strEndDate) AndAlso marriageCount > 1 Then
                Return "Unknown"
            End If
            Return strEndDate
        End Function


    End Class
End Namespace
