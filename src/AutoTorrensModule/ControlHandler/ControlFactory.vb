Namespace AutoTorrensModule.ControlHandler
    Public Module ControlFactory

        ''' <summary>
        ''' A new certificate editor.
        ''' </summary>
        Public Function GetTorrensControl() As ITorrensCertificateControl
            Return New TorrensCertificateControl
        End Function

    End Module
End Namespace
