' Stand-in: My.Application.Deployment for Mono.
' Mono has no System.Deployment, and its Visual Basic runtime has no ConsoleApplicationBase.Deployment,
' so Infobox_Load could not even be compiled by Mono's JIT. Built into the program only where the
' platform lacks it (see src/Servosteuerung.vbproj). Such a program is never network deployed
' (My.Application.IsNetworkDeployed is False), so its version is the assembly's own.
Namespace My
    Partial Friend Class MyApplication
        Public Shadows ReadOnly Property Deployment As Bereitstellung
            Get
                Return New Bereitstellung(Info.Version)
            End Get
        End Property

        Friend Class Bereitstellung
            Public ReadOnly CurrentVersion As Version

            Public Sub New(version As Version)
                CurrentVersion = version
            End Sub
        End Class
    End Class
End Namespace
