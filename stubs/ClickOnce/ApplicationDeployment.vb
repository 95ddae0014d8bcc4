' Stand-in for ClickOnce's System.Deployment.Application types, which Mono's System.Deployment
' lacks. Written from ModConn.CheckForUpdates, its only caller: this program is never network
' deployed here, so IsNetworkDeployed answers False and CurrentDeployment has nothing to give.
Namespace System.Deployment.Application
    Public Class ApplicationDeployment
        ''' <summary>
        ''' This stub always answers False, whereas ClickOnce answers True for an application it
        ''' deployed and launched.
        ''' </summary>
        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidDeploymentException("Application is not network deployed.")
            End Get
        End Property

        Public Function CheckForDetailedUpdate() As UpdateCheckInfo
            Throw New InvalidDeploymentException("Application is not network deployed.")
        End Function

        Public Function Update() As Boolean
            Throw New InvalidDeploymentException("Application is not network deployed.")
        End Function
    End Class

    Public Class UpdateCheckInfo
        Public ReadOnly Property UpdateAvailable As Boolean
        Public ReadOnly Property IsUpdateRequired As Boolean
        Public ReadOnly Property AvailableVersion As Version
    End Class

    Public Class DeploymentException
        Inherits SystemException
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class DeploymentDownloadException
        Inherits DeploymentException
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class InvalidDeploymentException
        Inherits DeploymentException
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class
End Namespace
