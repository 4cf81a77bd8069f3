' Stand-in for the national-insurance reporting web service (ServiceReference1.IService) and the wage reporting
' service (Wage1.IWCFReporting): sign-in, checks, payments and the wage operations.
''' <summary>
''' The stand-in service. One instance serves every call (the host is given it), so what it keeps lasts while it runs.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Partial Public Class Service
    Implements ServiceReference1.IService, Wage1.IWCFReporting

    ''' <summary>Payments come back unpaid unless a test's own call sets this.</summary>
    Public PaymentsPaid As Boolean = False
    ''' <summary>Every accepted report, by its reference number.</summary>
    Public ReadOnly Reports As New Dictionary(Of String, Object)
    Private intLastReference As Integer = 1000

    ''' <summary>Keeps an accepted report and gives it the next reference number.</summary>
    Protected Function Keep(report As Object) As String
        intLastReference += 1
        Reports(intLastReference.ToString()) = report
        Return intLastReference.ToString()
    End Function

    ''' <summary>An ErrorInfo that says all holds (no argument) or names the rule broken.</summary>
    Public Shared Function Checked(Optional strBroken As String = Nothing) As ServiceReference1.ErrorInfo
        Return New ServiceReference1.ErrorInfo With {.Exists = strBroken IsNot Nothing, .Description = strBroken, .ErrorDateTime = Now}
    End Function

    Private Shared Function NotOffered() As FaultException
        Return New FaultException(Of ServiceReference1.ValidationFault)(New ServiceReference1.ValidationFault With {.Details = {New ServiceReference1.ValidationDetail With {.Key = "Operation", .Message = "This operation is not offered by the stand-in service."}}}, "This operation is not offered by the stand-in service.")
    End Function

    Public Function CheckBankAccount2(ByVal btlUser As ServiceReference1.BTLUser, ByVal debitBankAccount As ServiceReference1.BankAccount) As ServiceReference1.BankAccount Implements ServiceReference1.IService.CheckBankAccount2
        Throw New NotImplementedException()
    End Function

    Public Function CheckBTLUser(ByVal btlUser As ServiceReference1.BTLUser) As ServiceReference1.BTLUser Implements ServiceReference1.IService.CheckBTLUser
        Throw New NotImplementedException()
    End Function

    Public Function CheckBusiness2(ByVal btlUser As ServiceReference1.BTLUser, ByVal business As ServiceReference1.Business) As ServiceReference1.Business Implements ServiceReference1.IService.CheckBusiness2
        Throw New NotImplementedException()
    End Function

    Public Function CheckCitizen2(ByVal btlUser As ServiceReference1.BTLUser, ByVal business As ServiceReference1.Business, ByVal citizen As ServiceReference1.Citizen) As ServiceReference1.Citizen Implements ServiceReference1.IService.CheckCitizen2
        Throw New NotImplementedException()
    End Function

    Public Function CheckCreditCard2(ByVal btlUser As ServiceReference1.BTLUser, ByVal creditCard As ServiceReference1.CreditCard) As ServiceReference1.CreditCard Implements ServiceReference1.IService.CheckCreditCard2
        Throw New NotImplementedException()
    End Function

    Public Function CheckExistBusinessBankAccountToDebit2(ByVal btlUser As ServiceReference1.BTLUser, ByVal business As ServiceReference1.Business, ByVal debitBankAccount As ServiceReference1.BankAccount) As ServiceReference1.BankAccount Implements ServiceReference1.IService.CheckExistBusinessBankAccountToDebit2
        Throw New NotImplementedException()
    End Function

    Public Function CheckExistCreditDeal(ByVal btlUser As ServiceReference1.BTLUser, ByVal creditDeal As ServiceReference1.CreditDeal, ByVal paymentType As String) As ServiceReference1.CreditDeal Implements ServiceReference1.IService.CheckExistCreditDeal
        Throw New NotImplementedException()
    End Function

    Public Function CheckReport100(ByVal btlUser As ServiceReference1.BTLUser, ByVal form100 As ServiceReference1.Form100) As ServiceReference1.Form100 Implements ServiceReference1.IService.CheckReport100
        Throw New NotImplementedException()
    End Function

    Public Function CheckReport501New(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501New) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport501New
        Throw New NotImplementedException()
    End Function

    Public Function CheckReporter2(ByVal btlUser As ServiceReference1.BTLUser, ByVal reporter As ServiceReference1.Reporter) As ServiceReference1.Reporter Implements ServiceReference1.IService.CheckReporter2
        Throw New NotImplementedException()
    End Function

    Public Function GetAccountDebitAuthorizationvForm(ByVal btlUser As ServiceReference1.BTLUser, ByVal accountDebitAuthorization As ServiceReference1.AccountDebitAuthorization) As ServiceReference1.AccountDebitAuthorization Implements ServiceReference1.IService.GetAccountDebitAuthorizationvForm
        Throw New NotImplementedException()
    End Function

    Public Function GetRequestsList(ByVal btlUser As ServiceReference1.BTLUser, ByVal reporter As ServiceReference1.Reporter, ByVal businessList() As ServiceReference1.Business) As ServiceReference1.ReportRequestsList() Implements ServiceReference1.IService.GetRequestsList
        Throw New NotImplementedException()
    End Function

    Public Function GetStatementStatusReport(ByVal btlUser As ServiceReference1.BTLUser, ByVal statementStatusReport As ServiceReference1.StatementStatusReport) As ServiceReference1.StatementStatusReport Implements ServiceReference1.IService.GetStatementStatusReport
        Throw New NotImplementedException()
    End Function

    Public Function IsReport100Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal form100 As ServiceReference1.Form100) As ServiceReference1.Form100 Implements ServiceReference1.IService.IsReport100Exist
        Throw New NotImplementedException()
    End Function

    Public Function Report501New(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501New) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report501New
        Throw New NotImplementedException()
    End Function

    Public Function SendPaymentRequestBySms(ByVal btlUser As ServiceReference1.BTLUser, ByVal paymentRequest As ServiceReference1.PaymentRequest) As ServiceReference1.PaymentRequest Implements ServiceReference1.IService.SendPaymentRequestBySms
        Throw New NotImplementedException()
    End Function

    Public Function TestConnection(ByVal dummyEnumClass As ServiceReference1.DummyEnumClass) As String Implements ServiceReference1.IService.TestConnection
        Throw New NotImplementedException()
    End Function

    Public Function CheckMonthly(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.CheckMonthly
        Throw New NotImplementedException()
    End Function

    Public Function ComCheck(ByVal sender As String) As String Implements Wage1.IWCFReporting.ComCheck
        Throw New NotImplementedException()
    End Function

    Public Function FeedbackRequest_V2(ByVal feedback As Wage1.Feedback_New) As Wage1.Results Implements Wage1.IWCFReporting.FeedbackRequest_V2
        Throw New NotImplementedException()
    End Function

    Public Function GetPoolRequest(ByVal pool As Wage1.Pool) As Wage1.KeyValue() Implements Wage1.IWCFReporting.GetPoolRequest
        Throw New NotImplementedException()
    End Function

    Public Function ReportMonthly(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.ReportMonthly
        Throw New NotImplementedException()
    End Function

    Public Function ReportOnDemand(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.ReportOnDemand
        Throw New NotImplementedException()
    End Function
End Class
