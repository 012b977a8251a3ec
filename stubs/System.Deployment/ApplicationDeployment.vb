' Stand-in for ClickOnce's ApplicationDeployment: this program is never network deployed here,
' so there is no current deployment to read, as with the real class outside a ClickOnce install.
Namespace System.Deployment.Application

    Public NotInheritable Class ApplicationDeployment

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment() As ApplicationDeployment
            Get
                Throw New InvalidOperationException("The application was not network deployed.")
            End Get
        End Property

        Public ReadOnly Property CurrentVersion() As Version

    End Class
End Namespace
