' Stands in for: System.Deployment.Application.ApplicationDeployment (ClickOnce). Mono's System.Deployment holds
' no such type, so every method that names it fails to compile at run time. This machine runs the program
' as a plain install, never a network deployment: IsNetworkDeployed is False, so callers take their own
' not-deployed path, and CurrentDeployment throws as the real one does outside a deployment. Compiled as
' source into App, where it wins over the referenced assembly's type.
Namespace System.Deployment.Application

    Friend NotInheritable Class ApplicationDeployment

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("Application identity is not set.")
            End Get
        End Property

        Public ReadOnly Property IsFirstRun As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property CurrentVersion As Version
            Get
                Return New Version()
            End Get
        End Property

    End Class

End Namespace
