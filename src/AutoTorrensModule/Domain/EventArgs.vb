Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule.Domain

    ''' <summary>
    ''' Carries one value (a document id, a transfer, a memorial ...).
    ''' </summary>
    Public Class TorrensEventArgs(Of T)
        Inherits BrateNo.BrateNoEventArgs(Of T)

        Public Sub New(ByVal value As T)
            MyBase.New(value)
        End Sub
    End Class

    Public Class TorrensApplicationErrorEventArgs
        Inherits MarriageLicenseModule.Domain.MarriageApplicationErrorEventArgs

        Public Sub New(ByVal message As String, ByVal shouldDisplayMessage As Boolean)
            MyBase.New(message, shouldDisplayMessage)
        End Sub
    End Class

    ''' <summary>
    ''' Warnings let the work go on; criticals stop it. The same as the marriage module's.
    ''' </summary>
    Public Class ValidationErrorEventArgs
        Inherits MarriageLicenseModule.Domain.ValidationErrorEventArgs

        Public Sub New(ByVal warnings As IEnumerable(Of String), ByVal criticals As IEnumerable(Of String))
            MyBase.New(warnings, criticals)
        End Sub
    End Class

    Public Class TorrensFilterEventArgs
        Inherits EventArgs

        Public Sub New(ByVal parameters As Filter)
            Me.Parameters = parameters
        End Sub

        Public ReadOnly Property Parameters As Filter
    End Class

    Public Class SelectedTorrensEventArgs
        Inherits EventArgs

        Public Sub New(ByVal certificate As ITorrensCertificate)
            Me.TorrensCertificate = certificate
        End Sub

        Public ReadOnly Property TorrensCertificate As ITorrensCertificate

        Public ReadOnly Property TorrensId As Integer
            Get
                If TorrensCertificate Is Nothing Then Return 0
                Return TorrensCertificate.Id
            End Get
        End Property

        Public ReadOnly Property TorrensNumber As String
            Get
                If TorrensCertificate Is Nothing Then Return String.Empty
                Return TorrensCertificate.Number
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A memorial to edit, a new one when IsNew.
    ''' </summary>
    Public Class TorrensMemorialEventArgs
        Inherits EventArgs

        Public Sub New(ByVal memorial As ITorrensMemorial, ByVal isNew As Boolean)
            Me.Memorial = memorial
            Me.IsNew = isNew
        End Sub

        Public ReadOnly Property Memorial As ITorrensMemorial
        Public ReadOnly Property IsNew As Boolean
    End Class

    ''' <summary>
    ''' A print request from the certificate editor; the certificate form prints from its own
    ''' toolbar.
    ''' </summary>
    Public Class TorrensReportEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' One lookup value to add (id 0), edit or disable.
    ''' </summary>
    Public Class ValidatorEventArgs
        Inherits EventArgs

        Public Sub New(ByVal validatorId As Integer, ByVal type As ValidationType)
            Me.ValidatorId = validatorId
            Me.Type = type
        End Sub

        Public ReadOnly Property ValidatorId As Integer
        Public ReadOnly Property Type As ValidationType
    End Class

End Namespace
