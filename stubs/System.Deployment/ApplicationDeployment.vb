' STAND-IN for the ClickOnce part of System.Deployment, which Mono's System.Deployment does not
' hold and which no machine here can have. The program asks it only whether it was installed by
' ClickOnce, to take the published version; here it never was, so IsNetworkDeployed is False and
' the program takes its own assembly version.
Namespace System.Deployment.Application
    Public Class ApplicationDeployment
        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("The application was not installed by ClickOnce.")
            End Get
        End Property

        Public ReadOnly Property CurrentVersion As Version
            Get
                Return Nothing
            End Get
        End Property
    End Class
End Namespace
