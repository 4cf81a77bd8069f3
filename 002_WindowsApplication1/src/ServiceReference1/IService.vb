' Declares the client-side WCF contract that a proxy channel implements to call a remote service,
' one request/reply operation per function, each routed by the Action URI on its
' OperationContract. Most operations take a BTLUser first, followed by a domain object such as a
' form, citizen, business or account, and return either that same type or a ReportReference.
' Arguments travel by value: the service gets a serialized copy and sends back a new instance, so
' anything it computes or fills in is visible only on the returned object, never on the object
' passed in. Every operation except GetBtlDate declares ValidationFault, so service-side
' validation errors reach the caller as a typed fault rather than a generic one.
Imports System.CodeDom.Compiler
Imports System.ServiceModel


Namespace ServiceReference1
    
    ''' <summary>
    ''' ConfigurationName is the string a client endpoint's contract setting must name for a
    ''' configuration-driven proxy to find this interface; it stays fixed even if the VB interface
    ''' or namespace is renamed, and changing it alone breaks that lookup. The GeneratedCode
    ''' attribute marks the interface as tool-produced, so any hand edit must still match the
    ''' service's published contract exactly, including Action strings and parameter names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServiceReference1.IService")>  _
    Public Interface IService
        
        ''' <summary>
        ''' Here and on every operation below, the Action must equal the service's action exactly,
        ''' while ReplyAction of * lets the proxy accept the reply whatever its action header says.
        ''' The FaultContract lets a ValidationFault detail surface as FaultException(Of
        ''' ValidationFault) only while its Name and Namespace match the service's declaration;
        ''' otherwise it arrives as a plain fault. The XML form goes out and comes back as a raw
        ''' String, so this call neither parses nor checks the XML, and the caller must parse the
        ''' returned text itself.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/AddDescriptionAttributesToXmlForm", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/AddDescriptionAttributesToXmlForm", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function AddDescriptionAttributesToXmlForm(ByVal btlUser As BTLUser, ByVal xmlForm As String) As String
        
        ''' <summary>
        ''' actionMode is a free String, so the contract puts no limit on its values; any text
        ''' serializes, and only the service decides what it accepts. The recalculated Form659 is a
        ''' new instance, so the caller has to replace its local reference to keep the service's
        ''' results.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CalcEmployeeRefunds659Db", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CalcEmployeeRefunds659Db", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CalcEmployeeRefunds659Db(ByVal btlUser As BTLUser, ByVal form659 As Form659, ByVal actionMode As String) As Form659
        
        ''' <summary>
        ''' Form102 goes in and a Form102 comes back; values the service computes exist only on the
        ''' returned object, and the Form102 passed in is left as it was.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CalcReport102", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CalcReport102", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CalcReport102(ByVal btlUser As BTLUser, ByVal form102 As Form102) As Form102
        
        ''' <summary>
        ''' Returns a BankAccount rather than a flag, so the caller reads the outcome from the
        ''' returned object's members; a ValidationFault rejection arrives as an exception, not as a
        ''' return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckBankAccount2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckBankAccount2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckBankAccount2(ByVal btlUser As BTLUser, ByVal debitBankAccount As BankAccount) As BankAccount
        
        ''' <summary>
        ''' The only operation whose sole argument is the BTLUser, and the user comes back as a
        ''' fresh instance; code that goes on to pass a user to later calls must use the returned
        ''' object if it needs what the service filled in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckBTLUser", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckBTLUser", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckBTLUser(ByVal btlUser As BTLUser) As BTLUser
        
        ''' <summary>
        ''' Same round-trip shape as CheckBTLUser, applied to a Business: the passed Business stays
        ''' unchanged and the checked one is the return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckBusiness2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckBusiness2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckBusiness2(ByVal btlUser As BTLUser, ByVal business As Business) As Business
        
        ''' <summary>
        ''' Business comes before Citizen; both are separate parameters, so passing them in the
        ''' other order is a compile error, unlike the two same-typed users on the file operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckCitizen2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckCitizen2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckCitizen2(ByVal btlUser As BTLUser, ByVal business As Business, ByVal citizen As Citizen) As Citizen
        
        ''' <summary>
        ''' The card goes out as a serialized CreditCard and the checked card returns as a new
        ''' object, so card data lives in both the request and the reply message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckCreditCard2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckCreditCard2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckCreditCard2(ByVal btlUser As BTLUser, ByVal creditCard As CreditCard) As CreditCard
        
        ''' <summary>
        ''' Shares its BankAccount argument and return type with
        ''' CheckExistCitizenBankAccountToDebit2; only the owner argument, a Business here, and the
        ''' Action differ between the two.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckExistBusinessBankAccountToDebit2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckExistBusinessBankAccountToDebit2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckExistBusinessBankAccountToDebit2(ByVal btlUser As BTLUser, ByVal business As Business, ByVal debitBankAccount As BankAccount) As BankAccount
        
        ''' <summary>
        ''' The Citizen counterpart of CheckExistBusinessBankAccountToDebit2, with the Citizen
        ''' taking the place of the Business before the debit account.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckExistCitizenBankAccountToDebit2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckExistCitizenBankAccountToDebit2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckExistCitizenBankAccountToDebit2(ByVal btlUser As BTLUser, ByVal citizen As Citizen, ByVal debitBankAccount As BankAccount) As BankAccount
        
        ''' <summary>
        ''' paymentType is a plain String, so an unexpected value passes serialization and is judged
        ''' only by the service, surfacing as a fault or in the returned CreditDeal.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckExistCreditDeal", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckExistCreditDeal", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckExistCreditDeal(ByVal btlUser As BTLUser, ByVal creditDeal As CreditDeal, ByVal paymentType As String) As CreditDeal
        
        ''' <summary>
        ''' Mirrors CheckCitizen2 with a ForeignCitizen in place of a Citizen, again preceded by the
        ''' Business.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckForeignCitizen2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckForeignCitizen2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckForeignCitizen2(ByVal btlUser As BTLUser, ByVal business As Business, ByVal foreignCitizen As ForeignCitizen) As ForeignCitizen
        
        ''' <summary>
        ''' populationCode is a Byte, limited to 0 through 255; with Option Strict Off, passing an
        ''' Integer such as 300 throws OverflowException at the conversion before any message is
        ''' sent, and with Option Strict On it will not compile without an explicit conversion. The
        ''' call carries four objects, and the checked Citizen is the only one returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckPopulationCode", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckPopulationCode", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckPopulationCode(ByVal btlUser As BTLUser, ByVal reporter As Reporter, ByVal reportData As ReportData, ByVal citizen As Citizen, ByVal populationCode As Byte) As Citizen
        
        ''' <summary>
        ''' One of only two CheckReport operations that return the form itself, here a Form100,
        ''' instead of a ReportReference; CheckReport659Form is the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport100", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport100", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport100(ByVal btlUser As BTLUser, ByVal form100 As Form100) As Form100
        
        ''' <summary>
        ''' CheckReport102 and Report102 have identical parameter lists and return types, so nothing
        ''' in VB stops a caller from picking the wrong one; only the Action string tells them apart
        ''' on the wire. The salary rows go as one array, and Nothing and an empty array can
        ''' serialize differently, so the caller should not assume the service treats them alike.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport102", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport102", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport102(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102) As ReportReference
        
        ''' <summary>
        ''' Takes Form501, while CheckReport501New takes Form501New; the two form types are
        ''' separate, so an object built for one cannot be passed to the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport501", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport501", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport501(ByVal btlUser As BTLUser, ByVal form501 As Form501) As ReportReference
        
        ''' <summary>
        ''' Same return type as CheckReport501 but bound to the Form501New type and its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport501New", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport501New", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport501New(ByVal btlUser As BTLUser, ByVal form501 As Form501New) As ReportReference
        
        ''' <summary>
        ''' Shares its signature with Report6062; the Action alone decides which operation the
        ''' service runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport6062", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport6062", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport6062(ByVal btlUser As BTLUser, ByVal form6062 As Form6062) As ReportReference
        
        ''' <summary>
        ''' Shares its signature with Report612, so choosing between them rests only on the method
        ''' called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport612", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport612", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport612(ByVal btlUser As BTLUser, ByVal form612 As Form612) As ReportReference
        
        ''' <summary>
        ''' Takes Form613; the Form613_v2 type goes through CheckReport613_v2 instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport613", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport613", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport613(ByVal btlUser As BTLUser, ByVal form613 As Form613) As ReportReference
        
        ''' <summary>
        ''' Same shape as CheckReport613 but bound to Form613_v2, so callers choose the operation by
        ''' the form type they hold.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport613_v2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport613_v2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport613_v2(ByVal btlUser As BTLUser, ByVal form613 As Form613_v2) As ReportReference
        
        ''' <summary>
        ''' For the same Form659 input this returns a ReportReference, while CheckReport659Form
        ''' returns a Form659; callers pick by which result they need.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport659", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport659", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport659(ByVal btlUser As BTLUser, ByVal form659 As Form659) As ReportReference
        
        ''' <summary>
        ''' Returns the form rather than a reference, like CheckReport100, so any values the service
        ''' writes into the form are read from the returned instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport659Form", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport659Form", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport659Form(ByVal btlUser As BTLUser, ByVal form659 As Form659) As Form659
        
        ''' <summary>
        ''' Shares its signature with Report6978; only the Action separates the two operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReport6978", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReport6978", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReport6978(ByVal btlUser As BTLUser, ByVal form6978 As Form6978) As ReportReference
        
        ''' <summary>
        ''' Returns a new Reporter instance; CheckPopulationCode and GetRequestsList also take a
        ''' Reporter, and whichever Reporter object the caller passes to them is what gets
        ''' serialized.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/CheckReporter2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/CheckReporter2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function CheckReporter2(ByVal btlUser As BTLUser, ByVal reporter As Reporter) As Reporter
        
        ''' <summary>
        ''' Both users are BTLUser, so swapping bTLUser and b2bBtlUser compiles and sends the wrong
        ''' identities; the two Boolean flags are likewise positional and easy to swap. Parameter
        ''' names become message element names, so SetLastDownloadDate and DonloadAsZip must stay
        ''' spelled as they are or the service stops receiving them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/DownloadFile", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/DownloadFile", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function DownloadFile(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal downloadFileInfo As DownloadFileInfo, ByVal SetLastDownloadDate As Boolean, ByVal DonloadAsZip As Boolean) As DownloadFileInfo
        
        ''' <summary>
        ''' The AccountDebitAuthorization goes out and returns as a new object, so the form the
        ''' service supplies is read only from the return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetAccountDebitAuthorizationvForm", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetAccountDebitAuthorizationvForm", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetAccountDebitAuthorizationvForm(ByVal btlUser As BTLUser, ByVal accountDebitAuthorization As AccountDebitAuthorization) As AccountDebitAuthorization
        
        ''' <summary>
        ''' The one operation with no FaultContract, so any fault it raises arrives as an untyped
        ''' FaultException and a catch for FaultException(Of ValidationFault) will not catch it. It
        ''' takes no user and returns a Date built from the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetBtlDate", ReplyAction:="*")>  _
        Function GetBtlDate() As Date
        
        ''' <summary>
        ''' Uses the same two-user pattern as DownloadFile, with the same risk that swapped users
        ''' still compile; the FileListToDownload comes back as a new instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetDownloadFilesInfo", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetDownloadFilesInfo", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetDownloadFilesInfo(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal fileListToDownload As FileListToDownload) As FileListToDownload
        
        ''' <summary>
        ''' Needs neither a user nor any argument, so the empty request gives no way to choose an
        ''' environment; the returned String is what the service sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetEnvironmentDescription", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetEnvironmentDescription", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetEnvironmentDescription() As String
        
        ''' <summary>
        ''' Like GetEnvironmentDescription, a parameterless call returning a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetEnvironmentNameCode", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetEnvironmentNameCode", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetEnvironmentNameCode() As String
        
        ''' <summary>
        ''' Takes a ReportData rather than a Form126, unlike Report126, and returns a
        ''' ReportReference.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetFeedback126", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetFeedback126", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetFeedback126(ByVal btlUser As BTLUser, ByVal reportData As ReportData) As ReportReference
        
        ''' <summary>
        ''' The duration is an Integer in minutes, so it is capped at Int32.MaxValue, and fractional
        ''' minutes cannot be expressed; with Option Strict Off a Double such as 2.5 is rounded to
        ''' even, giving 2.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetPlannedDownTime", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetPlannedDownTime", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetPlannedDownTime(ByVal btlUser As BTLUser, ByVal longDurationInMinutes As Integer) As PlannedDownTime
        
        ''' <summary>
        ''' Sends a Business array and receives a ReportRequestsList array; a nil reply deserializes
        ''' to Nothing, so callers should test for Nothing as well as zero length before looping.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetRequestsList", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetRequestsList", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetRequestsList(ByVal btlUser As BTLUser, ByVal reporter As Reporter, ByVal businessList() As Business) As ReportRequestsList()
        
        ''' <summary>
        ''' The StatementStatusReport acts as both query and result: the caller sends one and reads
        ''' the service's answer from the returned instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetStatementStatusReport", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetStatementStatusReport", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetStatementStatusReport(ByVal btlUser As BTLUser, ByVal statementStatusReport As StatementStatusReport) As StatementStatusReport
        
        ''' <summary>
        ''' Returns UploadReceive, the same type UploadFile returns; the reference travels as a free
        ''' String, so the contract puts no format on it. FileReference is the wire element name and
        ''' must keep its spelling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetUploadFileInfo", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetUploadFileInfo", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetUploadFileInfo(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal FileReference As String) As UploadReceive
        
        ''' <summary>
        ''' Returns Decimal, so comparing it against Decimal literals such as 1.1D is exact, whereas
        ''' going through Double can add binary rounding before the comparison.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/GetVersion", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/GetVersion", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function GetVersion() As Decimal
        
        ''' <summary>
        ''' VB names ignore case, so a parameter spelled hello would clash with the function name
        ''' Hello; the VB name is hello1 while MessageParameter keeps the wire element as hello.
        ''' Removing the attribute would send an element named hello1, which the service would not
        ''' bind.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Hello", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Hello", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Hello(<System.ServiceModel.MessageParameterAttribute(Name:="hello")> ByVal hello1 As String) As String
        
        ''' <summary>
        ''' Unlike the other IsReport operations, this takes and returns a Form100 instead of a
        ''' ReportData plus a total.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/IsReport100Exist", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/IsReport100Exist", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function IsReport100Exist(ByVal btlUser As BTLUser, ByVal form100 As Form100) As Form100
        
        ''' <summary>
        ''' DBTotalL7 is sent as an Integer element under exactly that name; the answer comes back
        ''' as a new ReportData instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/IsReport102Exist", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/IsReport102Exist", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function IsReport102Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotalL7 As Integer) As ReportData
        
        ''' <summary>
        ''' Same signature as IsReport612Exist, IsReport613Exist and IsReport6978Exist, so a call
        ''' sent to the wrong one still compiles; only the method chosen sets the Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/IsReport6062Exist", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/IsReport6062Exist", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function IsReport6062Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData
        
        ''' <summary>
        ''' ReportData plus an Integer total, the same shape as the 6062 and 613 checks.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/IsReport612Exist", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/IsReport612Exist", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function IsReport612Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData
        
        ''' <summary>
        ''' Same ReportData plus Integer shape, bound to its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/IsReport613Exist", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/IsReport613Exist", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function IsReport613Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData
        
        ''' <summary>
        ''' totalRefundAmount is an Integer, so only whole amounts are sent; with Option Strict Off
        ''' a Decimal is rounded to even on the way in, so 2.5 becomes 2 and 3.5 becomes 4, while
        ''' values beyond Int32 throw OverflowException before the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/IsReport659Exist", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/IsReport659Exist", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function IsReport659Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal totalRefundAmount As Integer) As ReportData
        
        ''' <summary>
        ''' Same ReportData plus Integer shape as the other existence checks.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/IsReport6978Exist", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/IsReport6978Exist", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function IsReport6978Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData
        
        ''' <summary>
        ''' Submits a Form100 and returns a ReportReference, unlike CheckReport100, which returns
        ''' the form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report100", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report100", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report100(ByVal btlUser As BTLUser, ByVal form100 As Form100) As ReportReference
        
        ''' <summary>
        ''' The plain submission of the Form102 family; Report102AndPayByBank and
        ''' Report102AndPayByCredit take the same first three arguments plus one payment object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report102", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report102", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report102(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102) As ReportReference
        
        ''' <summary>
        ''' Adds a BankDeal after the salary array; the report and the bank payment go out in one
        ''' request message and come back as one ReportReference.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report102AndPayByBank", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report102AndPayByBank", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report102AndPayByBank(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102, ByVal bankDeal As BankDeal) As ReportReference
        
        ''' <summary>
        ''' Same as Report102AndPayByBank with a CreditDeal in place of the BankDeal;
        ''' CheckExistCreditDeal takes the same CreditDeal type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report102AndPayByCredit", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report102AndPayByCredit", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report102AndPayByCredit(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102, ByVal creditDeal As CreditDeal) As ReportReference
        
        ''' <summary>
        ''' Form126 has only this submission operation, with no bank or credit variant;
        ''' GetFeedback126 works from a ReportData instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report126", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report126", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report126(ByVal btlUser As BTLUser, ByVal form126 As Form126) As ReportReference
        
        ''' <summary>
        ''' Submits Form501; there are no payment variants for either 501 form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report501", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report501", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report501(ByVal btlUser As BTLUser, ByVal form501 As Form501) As ReportReference
        
        ''' <summary>
        ''' Bound to Form501New, which is a separate type from Form501 and cannot be swapped for it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report501New", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report501New", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report501New(ByVal btlUser As BTLUser, ByVal form501 As Form501New) As ReportReference
        
        ''' <summary>
        ''' Plain submission of Form6062; the two following operations add a payment object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report6062", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report6062", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report6062(ByVal btlUser As BTLUser, ByVal form6062 As Form6062) As ReportReference
        
        ''' <summary>
        ''' Form6062 and a BankDeal travel together in one request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report6062AndPayByBank", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report6062AndPayByBank", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report6062AndPayByBank(ByVal btlUser As BTLUser, ByVal form6062 As Form6062, ByVal bankDeal As BankDeal) As ReportReference
        
        ''' <summary>
        ''' Form6062 with a CreditDeal, in the same argument order as the other AndPayByCredit
        ''' operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report6062AndPayByCredit", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report6062AndPayByCredit", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report6062AndPayByCredit(ByVal btlUser As BTLUser, ByVal form6062 As Form6062, ByVal creditDeal As CreditDeal) As ReportReference
        
        ''' <summary>
        ''' Plain submission of Form612; the bank and credit variants follow with the same form
        ''' first.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report612", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report612", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report612(ByVal btlUser As BTLUser, ByVal form612 As Form612) As ReportReference
        
        ''' <summary>
        ''' Form612 followed by a BankDeal, returning a single ReportReference.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report612AndPayByBank", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report612AndPayByBank", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report612AndPayByBank(ByVal btlUser As BTLUser, ByVal form612 As Form612, ByVal bankDeal As BankDeal) As ReportReference
        
        ''' <summary>
        ''' Form612 followed by a CreditDeal.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report612AndPayByCredit", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report612AndPayByCredit", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report612AndPayByCredit(ByVal btlUser As BTLUser, ByVal form612 As Form612, ByVal creditDeal As CreditDeal) As ReportReference
        
        ''' <summary>
        ''' Submits the older Form613 type; the _v2 operations need Form613_v2 objects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report613", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report613", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report613(ByVal btlUser As BTLUser, ByVal form613 As Form613) As ReportReference
        
        ''' <summary>
        ''' Submits Form613_v2 under the element name form613_v2.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report613_v2", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report613_v2", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report613_v2(ByVal btlUser As BTLUser, ByVal form613_v2 As Form613_v2) As ReportReference
        
        ''' <summary>
        ''' Its form parameter is named form613_v2 while Report613_v2AndPayByCredit names the same
        ''' type form613; the names are wire element names, so each must stay exactly as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report613_v2AndPayByBank", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report613_v2AndPayByBank", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report613_v2AndPayByBank(ByVal btlUser As BTLUser, ByVal form613_v2 As Form613_v2, ByVal bankDeal As BankDeal) As ReportReference
        
        ''' <summary>
        ''' Form613_v2 with a CreditDeal, under the element name form613.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report613_v2AndPayByCredit", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report613_v2AndPayByCredit", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report613_v2AndPayByCredit(ByVal btlUser As BTLUser, ByVal form613 As Form613_v2, ByVal creditDeal As CreditDeal) As ReportReference
        
        ''' <summary>
        ''' Form613 with a BankDeal, bound to the older form type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report613AndPayByBank", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report613AndPayByBank", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report613AndPayByBank(ByVal btlUser As BTLUser, ByVal form613 As Form613, ByVal bankDeal As BankDeal) As ReportReference
        
        ''' <summary>
        ''' Form613 with a CreditDeal, again the older form type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report613AndPayByCredit", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report613AndPayByCredit", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report613AndPayByCredit(ByVal btlUser As BTLUser, ByVal form613 As Form613, ByVal creditDeal As CreditDeal) As ReportReference
        
        ''' <summary>
        ''' Form659 has no payment variant; CalcEmployeeRefunds659Db and CheckReport659Form return
        ''' the form, while this and CheckReport659 return a ReportReference.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report659", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report659", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report659(ByVal btlUser As BTLUser, ByVal form659 As Form659) As ReportReference
        
        ''' <summary>
        ''' The only operation that takes Form6631, and only with a CreditDeal; no plain or
        ''' bank-paid submission exists for this form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report6631AndPayByCredit", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report6631AndPayByCredit", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report6631AndPayByCredit(ByVal btlUser As BTLUser, ByVal form6631 As Form6631, ByVal creditDeal As CreditDeal) As ReportReference
        
        ''' <summary>
        ''' Plain submission of Form6978; the bank and credit variants follow.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report6978", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report6978", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report6978(ByVal btlUser As BTLUser, ByVal form6978 As Form6978) As ReportReference
        
        ''' <summary>
        ''' Form6978 followed by a BankDeal.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report6978AndPayByBank", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report6978AndPayByBank", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report6978AndPayByBank(ByVal btlUser As BTLUser, ByVal form6978 As Form6978, ByVal bankDeal As BankDeal) As ReportReference
        
        ''' <summary>
        ''' Form6978 followed by a CreditDeal.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/Report6978AndPayByCredit", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/Report6978AndPayByCredit", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function Report6978AndPayByCredit(ByVal btlUser As BTLUser, ByVal form6978 As Form6978, ByVal creditDeal As CreditDeal) As ReportReference
        
        ''' <summary>
        ''' The PaymentRequest comes back as a new instance, so anything the service records for the
        ''' send is read only from the return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/SendPaymentRequestBySms", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/SendPaymentRequestBySms", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function SendPaymentRequestBySms(ByVal btlUser As BTLUser, ByVal paymentRequest As PaymentRequest) As PaymentRequest
        
        ''' <summary>
        ''' Takes a DummyEnumClass and no user, returning a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/TestConnection", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/TestConnection", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function TestConnection(ByVal dummyEnumClass As DummyEnumClass) As String
        
        ''' <summary>
        ''' Same two-user pattern as DownloadFile; the updated DownloadFileInfo is the return value,
        ''' not the argument passed in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/UpdateDownloadDate", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/UpdateDownloadDate", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function UpdateDownloadDate(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal downloadFileInfo As DownloadFileInfo) As DownloadFileInfo
        
        ''' <summary>
        ''' Both users are BTLUser and positional, so swapping them compiles; the UploadReceive
        ''' returned has the same type GetUploadFileInfo returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IService/UploadFile", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(ValidationFault), Action:="http://tempuri.org/IService/UploadFile", Name:="ValidationFault", Namespace:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation")>  _
        Function UploadFile(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal uploadRequest As UploadRequest) As UploadReceive
        
    End Interface
    
End Namespace
