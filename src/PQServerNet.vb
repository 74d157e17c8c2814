''' <summary>The PQServerNet service that ProjectInstaller installs; it runs until it is stopped.</summary>
Public Class PQServerNet
    Inherits System.ServiceProcess.ServiceBase

    Public Sub New()
        Me.ServiceName = "PQServerNet"
    End Sub

    Shared Sub Main()
        System.ServiceProcess.ServiceBase.Run(New PQServerNet)
    End Sub

End Class
