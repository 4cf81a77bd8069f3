' Stand-in for the national-insurance reporting web service: the operations part 002 never calls. Each answers
' with a fault saying the stand-in does not offer it.
Partial Public Class Service

    Public Function AddDescriptionAttributesToXmlForm(ByVal btlUser As ServiceReference1.BTLUser, ByVal xmlForm As String) As String Implements ServiceReference1.IService.AddDescriptionAttributesToXmlForm
        Throw NotOffered()
    End Function

    Public Function CalcEmployeeRefunds659Db(ByVal btlUser As ServiceReference1.BTLUser, ByVal form659 As ServiceReference1.Form659, ByVal actionMode As String) As ServiceReference1.Form659 Implements ServiceReference1.IService.CalcEmployeeRefunds659Db
        Throw NotOffered()
    End Function

    Public Function CheckExistCitizenBankAccountToDebit2(ByVal btlUser As ServiceReference1.BTLUser, ByVal citizen As ServiceReference1.Citizen, ByVal debitBankAccount As ServiceReference1.BankAccount) As ServiceReference1.BankAccount Implements ServiceReference1.IService.CheckExistCitizenBankAccountToDebit2
        Throw NotOffered()
    End Function

    Public Function CheckForeignCitizen2(ByVal btlUser As ServiceReference1.BTLUser, ByVal business As ServiceReference1.Business, ByVal foreignCitizen As ServiceReference1.ForeignCitizen) As ServiceReference1.ForeignCitizen Implements ServiceReference1.IService.CheckForeignCitizen2
        Throw NotOffered()
    End Function

    Public Function CheckPopulationCode(ByVal btlUser As ServiceReference1.BTLUser, ByVal reporter As ServiceReference1.Reporter, ByVal reportData As ServiceReference1.ReportData, ByVal citizen As ServiceReference1.Citizen, ByVal populationCode As Byte) As ServiceReference1.Citizen Implements ServiceReference1.IService.CheckPopulationCode
        Throw NotOffered()
    End Function

    Public Function CheckReport102(ByVal btlUser As ServiceReference1.BTLUser, ByVal form102 As ServiceReference1.Form102, ByVal employeesSalary102() As ServiceReference1.EmployeeSalary102) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport102
        Throw NotOffered()
    End Function

    Public Function CheckReport501(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport501
        Throw NotOffered()
    End Function

    Public Function CheckReport6062(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6062 As ServiceReference1.Form6062) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport6062
        Throw NotOffered()
    End Function

    Public Function CheckReport613(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport613
        Throw NotOffered()
    End Function

    Public Function CheckReport6978(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6978 As ServiceReference1.Form6978) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport6978
        Throw NotOffered()
    End Function

    Public Function DownloadFile(ByVal bTLUser As ServiceReference1.BTLUser, ByVal b2bBtlUser As ServiceReference1.BTLUser, ByVal downloadFileInfo As ServiceReference1.DownloadFileInfo, ByVal SetLastDownloadDate As Boolean, ByVal DonloadAsZip As Boolean) As ServiceReference1.DownloadFileInfo Implements ServiceReference1.IService.DownloadFile
        Throw NotOffered()
    End Function

    Public Function GetBtlDate() As Date Implements ServiceReference1.IService.GetBtlDate
        Throw NotOffered()
    End Function

    Public Function GetDownloadFilesInfo(ByVal bTLUser As ServiceReference1.BTLUser, ByVal b2bBtlUser As ServiceReference1.BTLUser, ByVal fileListToDownload As ServiceReference1.FileListToDownload) As ServiceReference1.FileListToDownload Implements ServiceReference1.IService.GetDownloadFilesInfo
        Throw NotOffered()
    End Function

    Public Function GetEnvironmentDescription() As String Implements ServiceReference1.IService.GetEnvironmentDescription
        Throw NotOffered()
    End Function

    Public Function GetEnvironmentNameCode() As String Implements ServiceReference1.IService.GetEnvironmentNameCode
        Throw NotOffered()
    End Function

    Public Function GetPlannedDownTime(ByVal btlUser As ServiceReference1.BTLUser, ByVal longDurationInMinutes As Integer) As ServiceReference1.PlannedDownTime Implements ServiceReference1.IService.GetPlannedDownTime
        Throw NotOffered()
    End Function

    Public Function GetUploadFileInfo(ByVal bTLUser As ServiceReference1.BTLUser, ByVal b2bBtlUser As ServiceReference1.BTLUser, ByVal FileReference As String) As ServiceReference1.UploadReceive Implements ServiceReference1.IService.GetUploadFileInfo
        Throw NotOffered()
    End Function

    Public Function GetVersion() As Decimal Implements ServiceReference1.IService.GetVersion
        Throw NotOffered()
    End Function

    Public Function Hello(<System.ServiceModel.MessageParameterAttribute(Name:="hello")> ByVal hello1 As String) As String Implements ServiceReference1.IService.Hello
        Throw NotOffered()
    End Function

    Public Function IsReport6062Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal DBTotal As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport6062Exist
        Throw NotOffered()
    End Function

    Public Function IsReport613Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal DBTotal As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport613Exist
        Throw NotOffered()
    End Function

    Public Function IsReport659Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal totalRefundAmount As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport659Exist
        Throw NotOffered()
    End Function

    Public Function IsReport6978Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal DBTotal As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport6978Exist
        Throw NotOffered()
    End Function

    Public Function Report501(ByVal btlUser As ServiceReference1.BTLUser, ByVal form501 As ServiceReference1.Form501) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report501
        Throw NotOffered()
    End Function

    Public Function Report6062(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6062 As ServiceReference1.Form6062) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report6062
        Throw NotOffered()
    End Function

    Public Function Report6062AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6062 As ServiceReference1.Form6062, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report6062AndPayByBank
        Throw NotOffered()
    End Function

    Public Function Report6062AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6062 As ServiceReference1.Form6062, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report6062AndPayByCredit
        Throw NotOffered()
    End Function

    Public Function Report613(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613
        Throw NotOffered()
    End Function

    Public Function Report613AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613AndPayByBank
        Throw NotOffered()
    End Function

    Public Function Report613AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form613 As ServiceReference1.Form613, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report613AndPayByCredit
        Throw NotOffered()
    End Function

    Public Function Report6631AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6631 As ServiceReference1.Form6631, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report6631AndPayByCredit
        Throw NotOffered()
    End Function

    Public Function Report6978(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6978 As ServiceReference1.Form6978) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report6978
        Throw NotOffered()
    End Function

    Public Function Report6978AndPayByBank(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6978 As ServiceReference1.Form6978, ByVal bankDeal As ServiceReference1.BankDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report6978AndPayByBank
        Throw NotOffered()
    End Function

    Public Function Report6978AndPayByCredit(ByVal btlUser As ServiceReference1.BTLUser, ByVal form6978 As ServiceReference1.Form6978, ByVal creditDeal As ServiceReference1.CreditDeal) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report6978AndPayByCredit
        Throw NotOffered()
    End Function

    Public Function UpdateDownloadDate(ByVal bTLUser As ServiceReference1.BTLUser, ByVal b2bBtlUser As ServiceReference1.BTLUser, ByVal downloadFileInfo As ServiceReference1.DownloadFileInfo) As ServiceReference1.DownloadFileInfo Implements ServiceReference1.IService.UpdateDownloadDate
        Throw NotOffered()
    End Function

    Public Function UploadFile(ByVal bTLUser As ServiceReference1.BTLUser, ByVal b2bBtlUser As ServiceReference1.BTLUser, ByVal uploadRequest As ServiceReference1.UploadRequest) As ServiceReference1.UploadReceive Implements ServiceReference1.IService.UploadFile
        Throw NotOffered()
    End Function

    Public Function CheckOnDemand(ByVal wage As Wage1.Wage) As Wage1.Results Implements Wage1.IWCFReporting.CheckOnDemand
        Throw NotOffered()
    End Function

    Public Function DeleteReportOnDemand(ByVal deleteOnDemandObj As Wage1.DeleteOnDemandObj) As Wage1.Results Implements Wage1.IWCFReporting.DeleteReportOnDemand
        Throw NotOffered()
    End Function

    Public Function FeedbackRequest(ByVal feedback As Wage1.Feedback) As Wage1.Results Implements Wage1.IWCFReporting.FeedbackRequest
        Throw NotOffered()
    End Function

    Public Function GetErrorByNum(ByVal errorNumber As String) As Wage1.[Error] Implements Wage1.IWCFReporting.GetErrorByNum
        Throw NotOffered()
    End Function
End Class
