' Starts one of the stand-ins: "modem LOG SIM [refuse]" (a GSM phone on standard input and output,
' for socat to put behind a pseudo-terminal) or "activation PORT" (the activation server).
Module Devices
    Sub Main(ByVal Args() As String)
        If Args(0) = "modem" Then
            Call New Modem(Args(1), Args(2), Args.Contains("refuse")).Run()
        Else
            ActivationServer.Run(CInt(Args(1)))
        End If
    End Sub
End Module
