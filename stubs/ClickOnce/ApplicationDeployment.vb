' Stands in for System.Deployment.Application.ApplicationDeployment (ClickOnce): the program
' counts as network deployed while the environment variable CLICKONCE_ACTIVATION_URI holds a
' URI, and that URI is where it was activated from and where its updates are.
Namespace System.Deployment.Application

    Public NotInheritable Class ApplicationDeployment
        Private Sub New()
        End Sub

        ' The URI in CLICKONCE_ACTIVATION_URI, Nothing when it holds none.
        Private Shared Function EnvironmentUri() As Global.System.Uri
            Dim uri As Global.System.Uri = Nothing
            Global.System.Uri.TryCreate(Global.System.Environment.GetEnvironmentVariable("CLICKONCE_ACTIVATION_URI"),
                                        Global.System.UriKind.Absolute, uri)
            Return uri
        End Function

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return EnvironmentUri() IsNot Nothing
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Return New ApplicationDeployment
            End Get
        End Property

        Public ReadOnly Property ActivationUri As Global.System.Uri
            Get
                Return EnvironmentUri()
            End Get
        End Property

        Public ReadOnly Property UpdateLocation As Global.System.Uri
            Get
                Return EnvironmentUri()
            End Get
        End Property
    End Class

End Namespace
