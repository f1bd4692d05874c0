' Stands in for ClickOnce (System.Deployment.Application), which Mono's System.Deployment lacks.
' Only the members InstallUpdateSyncWithInfo uses. The program is never network-deployed here,
' so the members past IsNetworkDeployed are never reached and throw as outside a deployment.
Public Class ApplicationDeployment

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property IsNetworkDeployed As Boolean
        Get
            Return False
        End Get
    End Property

    Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
        Get
            Throw New InvalidOperationException("The application is not a ClickOnce deployment.")
        End Get
    End Property

    Public Function CheckForDetailedUpdate() As UpdateCheckInfo
        Throw New InvalidOperationException("The application is not a ClickOnce deployment.")
    End Function

    Public Function Update() As Boolean
        Throw New InvalidOperationException("The application is not a ClickOnce deployment.")
    End Function

End Class

Public Class UpdateCheckInfo

    Private Sub New()
    End Sub

    Public ReadOnly Property UpdateAvailable As Boolean
    Public ReadOnly Property IsUpdateRequired As Boolean
    Public ReadOnly Property MinimumRequiredVersion As Version

End Class

Public Class DeploymentDownloadException
    Inherits SystemException
End Class
