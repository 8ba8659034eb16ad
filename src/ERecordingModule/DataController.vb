Imports System.Data.OleDb
Imports BrateNo.Export
Imports ERecordingModule.Domain

Namespace ERecordingModule

''' <summary>
''' The eRecording tables (ePackage, ePackageDocuments, ePackageStatus, ePackageRejections,
''' eRejectionReasons), read on the program's database connection.
''' </summary>
Public Class DataController

    Private Shared ReadOnly _packages As New PackageStorage
    Private Shared ReadOnly _rejections As New RejectionStorage

    Public Shared ReadOnly Property Packages As PackageStorage
        Get
            Return _packages
        End Get
    End Property

    Public Shared ReadOnly Property Rejections As RejectionStorage
        Get
            Return _rejections
        End Get
    End Property

    Friend Shared Function OpenConnection() As OleDbConnection
        Dim con As New OleDbConnection(BrateNo.modMain.DBConStr)
        con.Open()
        Return con
    End Function

End Class

Public Class PackageStorage

    Public Const StatusReceived As Integer = 1
    Public Const StatusAccepted As Integer = 2
    Public Const StatusRejected As Integer = 4

    Private Const PackageSelect As String = "SELECT p.ePackageID, p.PackageNumber, p.SubmitterName, p.DateTimeReceived, p.StatusID, s.Status, v.VendorName " &
        "FROM (ePackage p LEFT JOIN ePackageStatus s ON s.StatusID = p.StatusID) LEFT JOIN eVendors v ON v.eVendorID = p.eVendorID "

    ''' <summary>
    ''' The package with its documents and stored rejections; Nothing when there is no such package.
    ''' </summary>
    Public Function RetrievePackageFromStorage(ByVal packageId As Integer) As IRequestPackage
        Using con As OleDbConnection = DataController.OpenConnection()
            Dim packages As List(Of IRequestPackage) = ReadPackages(con, PackageSelect & "WHERE p.ePackageID = ?", packageId)
            Return If(packages.Count > 0, packages(0), Nothing)
        End Using
    End Function

    ''' <summary>
    ''' The packages in one status (StatusReceived for the pending queue), oldest first.
    ''' </summary>
    Public Function RetrievePackagesFromStorage(ByVal statusId As Integer) As List(Of IRequestPackage)
        Using con As OleDbConnection = DataController.OpenConnection()
            Return ReadPackages(con, PackageSelect & "WHERE p.StatusID = ? ORDER BY p.DateTimeReceived", statusId)
        End Using
    End Function

    Private Shared Function ReadPackages(ByVal con As OleDbConnection, ByVal sql As String, ByVal value As Integer) As List(Of IRequestPackage)
        Dim packages As New List(Of IRequestPackage)

        Using cmd As OleDbCommand = NewCommand(con, Nothing, sql, value)
            Using reader As OleDbDataReader = cmd.ExecuteReader()
                Do While reader.Read()
                    Dim package As New RequestPackage
                    package.PackageID = CInt(reader("ePackageID"))
                    package.PackageNumber = reader("PackageNumber") & ""
                    package.SubmitterName = reader("SubmitterName") & ""
                    package.VendorName = reader("VendorName") & ""
                    If Not IsDBNull(reader("DateTimeReceived")) Then package.DateTimeReceived = CDate(reader("DateTimeReceived"))
                    package.Status.StatusID = CInt(reader("StatusID"))
                    package.Status.Name = reader("Status") & ""
                    packages.Add(package)
                Loop
            End Using
        End Using

        For Each package As RequestPackage In packages
            ReadDocuments(con, package)
            ReadRejections(con, package)
        Next
        Return packages
    End Function

    Private Shared Sub ReadDocuments(ByVal con As OleDbConnection, ByVal package As RequestPackage)
        Using cmd As OleDbCommand = NewCommand(con, Nothing, "SELECT pd.DocID, pd.DocumentSequence, d.DocNumber, i.Name AS Instrument " &
                                      "FROM ((ePackageDocuments pd LEFT JOIN Documents d ON d.DocID = pd.DocID) " &
                                      "LEFT JOIN DocInstruments di ON di.DocID = pd.DocID AND di.IsPrimary = 1) " &
                                      "LEFT JOIN Instruments i ON i.InstrumentID = di.InstrumentID " &
                                      "WHERE pd.ePackageID = ? ORDER BY pd.DocumentSequence", package.PackageID)
            Using reader As OleDbDataReader = cmd.ExecuteReader()
                Do While reader.Read()
                    Dim document As New ERecordDocument(CInt(reader("DocID")), CInt(reader("DocumentSequence")), reader("DocNumber") & "", reader("Instrument") & "")
                    ' An accepted package's documents were approved.
                    If package.Status.StatusID = StatusAccepted Then document.IsApproved = True
                    package.Documents.Add(document)
                Loop
            End Using
        End Using
    End Sub

    Private Shared Sub ReadRejections(ByVal con As OleDbConnection, ByVal package As RequestPackage)
        Using cmd As OleDbCommand = NewCommand(con, Nothing, "SELECT r.DocumentSequence, r.eRejectionReasonID, r.eRejectionText, rr.Reason " &
                                      "FROM ePackageRejections r LEFT JOIN eRejectionReasons rr ON rr.eRejectionReasonID = r.eRejectionReasonID " &
                                      "WHERE r.ePackageID = ? ORDER BY r.ID", package.PackageID)
            Using reader As OleDbDataReader = cmd.ExecuteReader()
                Do While reader.Read()
                    Dim rejection As New RecordingError
                    rejection.RejectionReasonID = CInt(reader("eRejectionReasonID"))
                    rejection.Message = If(IsDBNull(reader("eRejectionText")) OrElse reader("eRejectionText") & "" = "", reader("Reason") & "", reader("eRejectionText") & "")
                    rejection.IsRejection = True
                    rejection.IsSelected = True
                    rejection.PRIADocumentIndex = If(IsDBNull(reader("DocumentSequence")), -1, CInt(reader("DocumentSequence")))
                    package.Status.Errors.Add(rejection)

                    ' A document with a stored rejection was rejected.
                    For Each document As IERecordDocument In package.Documents
                        If document.DocumentSequence = rejection.PRIADocumentIndex Then document.IsApproved = False
                    Next
                Loop
            End Using
        End Using
    End Sub

End Class

Public Class RejectionStorage

    ''' <summary>
    ''' The active rejection reasons in their sort order, none selected.
    ''' </summary>
    Public Function GetRejectionReasons() As IEnumerable(Of IRecordingError)
        Dim reasons As New List(Of IRecordingError)

        Using con As OleDbConnection = DataController.OpenConnection()
            Using cmd As New OleDbCommand("SELECT eRejectionReasonID, Reason FROM eRejectionReasons WHERE Active = 1 ORDER BY SortOrder, Reason", con)
                Using reader As OleDbDataReader = cmd.ExecuteReader()
                    Do While reader.Read()
                        reasons.Add(New RecordingError With {.RejectionReasonID = CInt(reader("eRejectionReasonID")), .Message = reader("Reason") & "", .IsRejection = True, .IsSelected = False})
                    Loop
                End Using
            End Using
        End Using

        Return reasons
    End Function

End Class

End Namespace
