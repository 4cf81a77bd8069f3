' Stand-in for the national-insurance reporting web service and the wage reporting service, for part 002 to run
' against on this machine. Start: mono ReportingService.exe [port] [requests file] (default port 8733); it listens on
' 127.0.0.1 only.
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

    ''' <summary>
    ''' Adds the pending on-demand requests of a file to the service, one a line: employer number, worker id, from date,
    ''' to date (dd/MM/yyyy), purpose, separated by commas. Each request is numbered by its line.
    ''' </summary>
    Public Sub LoadRequests(service As Service, strFile As String)
        Dim requests = IO.File.ReadAllLines(strFile).Where(Function(l) l.Trim() <> "").Select(Function(l, i) New With {.Fields = l.Split(","c).Select(Function(f) f.Trim()).ToArray(), .Number = i + 1})
        For Each employer In requests.GroupBy(Function(r) CLng(r.Fields(0)))
            service.PendingRequests.Add(New ServiceReference1.ReportRequestsList With {.Business = New ServiceReference1.Business With {.IdNumber = employer.Key},
                .ListOfReportRequests = employer.Select(Function(r) New ServiceReference1.ReportRequest With {.Number = r.Number, .IdNumber = CLng(r.Fields(1)),
                    .FromDatePeriod = Date.ParseExact(r.Fields(2), "dd/MM/yyyy", Nothing), .ToDatePeriod = Date.ParseExact(r.Fields(3), "dd/MM/yyyy", Nothing), .Purpose = r.Fields(4)}).ToArray()})
        Next
    End Sub

    Sub Main(args As String())
        Dim intPort = If(args.Length > 0, CInt(args(0)), DefaultPort)
        Dim service As New Service()
        If args.Length > 1 Then LoadRequests(service, args(1))
        Using host = OpenHost(service, intPort)
            Console.WriteLine("Reporting service stand-in listening on http://127.0.0.1:" & intPort & "/ReportingService/")
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Module
