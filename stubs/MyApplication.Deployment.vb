' Stand-in for My.Application.Deployment, which Mono's Visual Basic run-time lacks:
' it hands on the current ClickOnce deployment, as the framework's own property does.
Namespace My

    Partial Friend Class MyApplication

        Public Shadows ReadOnly Property Deployment() As Global.System.Deployment.Application.ApplicationDeployment
            Get
                Return Global.System.Deployment.Application.ApplicationDeployment.CurrentDeployment
            End Get
        End Property
    End Class
End Namespace
