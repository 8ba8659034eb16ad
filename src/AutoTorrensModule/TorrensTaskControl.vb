Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule
    ''' <summary>
    ''' The Torrens task pane on the start page: add a certificate, choose which certificates the
    ''' list shows, and search by number or owner.
    ''' </summary>
    Public Class TorrensTaskControl
        Inherits MarriageLicenseModule.ModuleTaskControl

        Private _lastFilter As New Filter

        Public Event AddNewTorrens As EventHandler
        Public Event FilterTorrens As EventHandler(Of TorrensFilterEventArgs)

        Private Const NumberSearch As Integer = 0

        Public Sub New()
            MyBase.New()
            AddNewItemLink("Add New Certificate", Sub(s, e) RaiseEvent AddNewTorrens(Me, EventArgs.Empty))
            AddHeading("Show")
            AddLink("This Month's Certificates", Sub(s, e) ShowCertificates(New Filter))
            AddLink("Active Certificates", Sub(s, e) ShowCertificates(New Filter(TorrensFilterType.Active, "Torrens Certificates - Active", String.Empty)))
            AddLink("Cancelled Certificates", Sub(s, e) ShowCertificates(New Filter(TorrensFilterType.Cancelled, "Torrens Certificates - Cancelled", String.Empty)))
            AddLink("All Certificates", Sub(s, e) ShowCertificates(New Filter(TorrensFilterType.All, "Torrens Certificates - All", String.Empty)))
            AddRowLinks()
            SetSearchKinds("Certificate Number", "Owner Name")
        End Sub

        ''' <summary>
        ''' The connection string the program hands over, kept by this control; the module's data
        ''' access uses DataController.ConnectionString, the program's own database.
        ''' </summary>
        Public Property ConnectionString As String

        ''' <summary>
        ''' Shows the list again with the last filter chosen here.
        ''' </summary>
        Public Overrides Sub Refresh()
            MyBase.Refresh()
            RaiseEvent FilterTorrens(Me, New TorrensFilterEventArgs(_lastFilter))
        End Sub

        Private Sub ShowCertificates(ByVal filter As Filter)
            _lastFilter = filter
            RaiseEvent FilterTorrens(Me, New TorrensFilterEventArgs(filter))
        End Sub

        Protected Overrides Sub OnSearch(ByVal kind As Integer, ByVal text As String)
            If kind = NumberSearch Then
                ShowCertificates(New Filter(TorrensFilterType.SearchByNumber, "Torrens Certificate " & text, text))
            Else
                ShowCertificates(New Filter(TorrensFilterType.SearchByOwner, "Torrens Certificates - Owner " & text, text))
            End If
        End Sub

    End Class
End Namespace
