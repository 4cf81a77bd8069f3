' Stand-in for the national-insurance reporting web service: reports 102 and 612 and their payments.
Partial Public Class Service

    Public Function CalcReport102(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102) As ServiceReference1.Form102 Implements ServiceReference1.IService.CalcReport102
        Throw New NotImplementedException()
    End Function

    Public Function CheckReport102(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport102
        Throw New NotImplementedException()
    End Function

    Public Function CheckReport612(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport612
        Throw New NotImplementedException()
    End Function

    Public Function Report102(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report102
        Throw New NotImplementedException()
    End Function

    Public Function Report102AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report102AndPayByBank
        Throw New NotImplementedException()
    End Function

    Public Function Report102AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report102AndPayByCredit
        Throw New NotImplementedException()
    End Function

    Public Function Report612(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report612
        Throw New NotImplementedException()
    End Function

    Public Function Report612AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report612AndPayByBank
        Throw New NotImplementedException()
    End Function

    Public Function Report612AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form612 As ServiceReference1.Form612, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report612AndPayByCredit
        Throw New NotImplementedException()
    End Function
End Class
