' Stand-in for the national-insurance reporting web service: report 126 and its feedback, unpaid leave 613.
Partial Public Class Service

    Public Function CheckReport613_v2(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613_v2) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport613_v2
        Throw New NotImplementedException()
    End Function

    Public Function GetFeedback126(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData) As ServiceReference1.ReportReference Implements ServiceReference1.IService.GetFeedback126
        Throw New NotImplementedException()
    End Function

    Public Function Report126(ByVal btlUser As ServiceReference1.BTLUser, ByVal form126 As ServiceReference1.Form126) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report126
        Throw New NotImplementedException()
    End Function

    Public Function Report613_v2(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613_v2 As ServiceReference1.Form613_v2) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613_v2
        Throw New NotImplementedException()
    End Function

    Public Function Report613_v2AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613_v2 As ServiceReference1.Form613_v2, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613_v2AndPayByBank
        Throw New NotImplementedException()
    End Function

    Public Function Report613_v2AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613_v2, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613_v2AndPayByCredit
        Throw New NotImplementedException()
    End Function
End Class
