' Stand-in for ClickOnce's System.Deployment.Application.ApplicationDeployment, which Mono's
' System.Deployment lacks. ClickOnce cannot be had here, and this program is never installed
' through it, so IsNetworkDeployed answers False, as it does for any program not so installed.
' Only the members SplashScreen1 calls are here.
Namespace Global.System.Deployment.Application
    Public NotInheritable Class ApplicationDeployment
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        ' As in ClickOnce, there is no current deployment for a program that was not deployed.
        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("Application identity is not set.")
            End Get
        End Property

        Public ReadOnly Property CurrentVersion As Global.System.Version
    End Class
End Namespace
