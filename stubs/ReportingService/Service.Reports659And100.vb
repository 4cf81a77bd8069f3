' Stand-in for the national-insurance reporting web service: credits 659, report exists, form 100.
Partial Public Class Service

    Public Function CheckReport659(ByVal btlUser As ServiceReference1.BTLUser, ByVal form659 As ServiceReference1.Form659) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport659
        Throw New NotImplementedException()
    End Function

    Public Function CheckReport659Form(ByVal btlUser As ServiceReference1.BTLUser, ByVal form659 As ServiceReference1.Form659) As ServiceReference1.Form659 Implements ServiceReference1.IService.CheckReport659Form
        Throw New NotImplementedException()
    End Function

    Public Function IsReport102Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal DBTotalL7 As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport102Exist
        Throw New NotImplementedException()
    End Function

    Public Function IsReport612Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal DBTotal As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport612Exist
        Throw New NotImplementedException()
    End Function

    Public Function Report100(ByVal btlUser As ServiceReference1.BTLUser, ByVal form100 As ServiceReference1.Form100) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report100
        Throw New NotImplementedException()
    End Function

    Public Function Report659(ByVal btlUser As ServiceReference1.BTLUser, ByVal form659 As ServiceReference1.Form659) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report659
        Throw New NotImplementedException()
    End Function
End Class
