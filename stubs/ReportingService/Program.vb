' Stand-in for the national-insurance reporting web service and the wage reporting service, for part 002 to run
' against on this machine. Start: mono ReportingService.exe [port] (default 8733); it listens on 127.0.0.1 only.
Public Module Program
    Public Const DefaultPort As Integer = 8733

    ''' <summary>Hosts the instance with both contracts on 127.0.0.1:port, at the addresses part 002's App.config names.</summary>
    Public Function OpenHost(service As Service, intPort As Integer) As ServiceHost
        Dim binding As New BasicHttpBinding With {.MaxReceivedMessageSize = Integer.MaxValue}
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        ' Mono answers a second contract on one host with 400 Bad Request, so each contract has its own host; closing
        ' the first closes the second.
        Dim hostWage As New ServiceHost(service)
        hostWage.AddServiceEndpoint(GetType(Wage1.IWCFReporting), binding, "http://127.0.0.1:" & intPort & "/ReportingService/Wage")
        Dim host As New ServiceHost(service)
        host.AddServiceEndpoint(GetType(ServiceReference1.IService), binding, "http://127.0.0.1:" & intPort & "/ReportingService/Service")
        AddHandler host.Closing, Sub() hostWage.Close()
        hostWage.Open()
        host.Open()
        Return host
    End Function

    Sub Main(args As String())
        Dim intPort = If(args.Length > 0, CInt(args(0)), DefaultPort)
        Using host = OpenHost(New Service(), intPort)
            Console.WriteLine("Reporting service stand-in listening on http://127.0.0.1:" & intPort & "/ReportingService/")
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Module
