' Defines the message types and the client through which the application talks to a remote WCF
' service. Data-contract classes carry values across the wire, and ServiceClient turns each
' interface call into a message sent over its inherited channel. A caller fills an UploadRequest
' or another contract object and passes it, usually with one or two BTLUser objects, to a
' ServiceClient method. What comes back is a newly deserialized result object, not the changed
' argument. Every contract class keeps an ExtensionData bag so members it does not declare survive
' a read-modify-send round trip, and each data-member setter raises PropertyChanged only when the
' stored value changes; the second namespace groups Salary records and KeyValue metadata under a
' Wage.
Namespace ServiceReference1
    
    ''' <summary>
    ''' Describes one file-upload request as the service expects it. The contract Name and Namespace
    ''' here must match the service side exactly, or the DataContractSerializer will not recognise
    ''' the incoming or outgoing element. Serializable also lets the object go through the classic
    ''' binary and SOAP formatters. DebuggerStepThrough makes the debugger step over these accessors
    ''' instead of into them. The properties are independent: nothing here checks that Business,
    ''' Reporter or UploadFileInfo are set together, so any rule about which must be filled lives on
    ''' the service side.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UploadRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices")>  _
    Public Class UploadRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the service sent that this contract does not declare, so that sending the
        ''' same object back keeps them. NonSerialized leaves it out of binary formatter output,
        ''' because the bag is filled only by the DataContractSerializer through
        ''' IExtensibleDataObject. An object built locally and never received therefore has Nothing
        ''' here.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream in which this field is
        ''' missing, leaving it at its default (Nothing for reference types) instead of failing. The
        ''' same attribute appears on every backing field below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessField As Business
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileSubjectCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileTypeCodeField As String
        
        ''' <summary>
        ''' Being a Boolean, this field defaults to False when the member is absent, so "not sent"
        ''' and "explicitly False" look identical to code reading the property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsSmsConfirmationRequiredField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportedSoftwareField As ReportedSoftware
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As Reporter
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UploadFileInfoField As RemoteFileInfo
        
        ''' <summary>
        ''' Browsable(false) hides the bag from property grids and designer binding lists. The
        ''' setter deliberately raises no PropertyChanged event, since the serializer, not the user,
        ''' writes this value.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Business() As Business
            Get
                Return Me.BusinessField
            End Get
            Set
                ' The change test compares references, not contents. Assigning the same instance
                ' again, or Nothing over Nothing, raises nothing. Assigning a different Business
                ' object with identical field values still counts as a change, so listeners may be
                ' notified even though the data looks the same. Field-level edits inside the held
                ' Business object never reach this event.
                If (Object.ReferenceEquals(Me.BusinessField, value) <> true) Then
                    Me.BusinessField = value
                    Me.RaisePropertyChanged("Business")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                ' ErrorInfo is a member of the request like the others, so whatever it holds when
                ' the request is sent travels to the service too. The same reference test as
                ' Business applies.
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileSubjectCode() As String
            Get
                Return Me.FileSubjectCodeField
            End Get
            Set
                ' For strings, ReferenceEquals means two equal texts held in separate instances
                ' count as different. For example, a string built at run time by concatenating "A"
                ' and "B" and a literal "AB" can be distinct objects, so setting one over the
                ' other raises the event although the text is unchanged.
                If (Object.ReferenceEquals(Me.FileSubjectCodeField, value) <> true) Then
                    Me.FileSubjectCodeField = value
                    Me.RaisePropertyChanged("FileSubjectCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileTypeCode() As String
            Get
                Return Me.FileTypeCodeField
            End Get
            Set
                ' Same reference-based change test as FileSubjectCode. Setting Nothing when the
                ' field is already Nothing raises no event, but replacing Nothing with an empty
                ' string does, because the two are different references.
                If (Object.ReferenceEquals(Me.FileTypeCodeField, value) <> true) Then
                    Me.FileTypeCodeField = value
                    Me.RaisePropertyChanged("FileTypeCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsSmsConfirmationRequired() As Boolean
            Get
                Return Me.IsSmsConfirmationRequiredField
            End Get
            Set
                ' A Boolean is a value type, so a reference test would compare two separate boxes
                ' and always report a change. Equals compares the values instead: setting True
                ' while the field is already True raises nothing, and only a real flip from False
                ' to True or back notifies listeners.
                If (Me.IsSmsConfirmationRequiredField.Equals(value) <> true) Then
                    Me.IsSmsConfirmationRequiredField = value
                    Me.RaisePropertyChanged("IsSmsConfirmationRequired")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportedSoftware() As ReportedSoftware
            Get
                Return Me.ReportedSoftwareField
            End Get
            Set
                ' Reference test as elsewhere. Replacing the ReportedSoftware object notifies
                ' listeners, but editing members of the already-held instance does not.
                If (Object.ReferenceEquals(Me.ReportedSoftwareField, value) <> true) Then
                    Me.ReportedSoftwareField = value
                    Me.RaisePropertyChanged("ReportedSoftware")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                ' Reporter is also passed separately to several ServiceClient methods. The
                ' instance stored here is the one serialized with the request, independent of any
                ' other Reporter argument.
                If (Object.ReferenceEquals(Me.ReporterField, value) <> true) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UploadFileInfo() As RemoteFileInfo
            Get
                Return Me.UploadFileInfoField
            End Get
            Set
                ' The RemoteFileInfo held here is serialized in full inside the request message,
                ' so whatever it carries counts toward the message size the binding allows.
                If (Object.ReferenceEquals(Me.UploadFileInfoField, value) <> true) Then
                    Me.UploadFileInfoField = value
                    Me.RaisePropertyChanged("UploadFileInfo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declared through Implements, so WPF and Windows Forms binding can subscribe through
        ''' INotifyPropertyChanged. When no handler is attached, RaiseEvent simply does nothing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every data-member setter funnels through here with its own property name as a literal.
        ''' Bindings match that string against the property name, so renaming a property without
        ''' renaming the literal silently breaks change notification for it. Protected lets a
        ''' derived class raise the event for members it adds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Client for the service contract IService. ClientBase creates and owns the underlying
    ''' channel, its configuration and its lifetime, and this class adds one method per contract
    ''' operation. Each method passes its arguments to Channel unchanged and returns the service's
    ''' reply unchanged, so validation, retries and exception handling are left to callers. Closing
    ''' or aborting the client goes through the inherited ClientBase members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ServiceClient
        Inherits System.ServiceModel.ClientBase(Of WindowsApplication1.ServiceReference1.IService)
        Implements WindowsApplication1.ServiceReference1.IService
        
        ''' <summary>
        ''' Takes the endpoint, binding and address entirely from the application configuration for
        ''' the IService contract. If configuration cannot supply them, ClientBase fails here rather
        ''' than at the first call.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses a named endpoint element from configuration, for when several endpoints exist
        ''' for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration endpoint for its binding and behaviours but overrides the
        ''' address with the given URI text, which must parse as a valid address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous overload, but with the address already built as an EndpointAddress,
        ''' which can also carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Bypasses configuration entirely: the caller supplies both the binding and the address,
        ''' so everything, including message size limits and security, comes from the passed Binding
        ''' object.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the XML form text to the service and returns the text it sends back. The local
        ''' xmlForm string is not altered, so callers must use the returned value.
        ''' </summary>
        Public Function AddDescriptionAttributesToXmlForm(ByVal btlUser As BTLUser, ByVal xmlForm As String) As String Implements WindowsApplication1.ServiceReference1.IService.AddDescriptionAttributesToXmlForm
            Return MyBase.Channel.AddDescriptionAttributesToXmlForm(btlUser, xmlForm)
        End Function
        
        ''' <summary>
        ''' Arguments cross the wire as serialized copies. Any values the service calculates into
        ''' the Form659 come back only in the returned object, never in the form659 instance the
        ''' caller passed in. actionMode is forwarded as given without any local check.
        ''' </summary>
        Public Function CalcEmployeeRefunds659Db(ByVal btlUser As BTLUser, ByVal form659 As Form659, ByVal actionMode As String) As Form659 Implements WindowsApplication1.ServiceReference1.IService.CalcEmployeeRefunds659Db
            Return MyBase.Channel.CalcEmployeeRefunds659Db(btlUser, form659, actionMode)
        End Function
        
        Public Function CalcReport102(ByVal btlUser As BTLUser, ByVal form102 As Form102) As Form102 Implements WindowsApplication1.ServiceReference1.IService.CalcReport102
            Return MyBase.Channel.CalcReport102(btlUser, form102)
        End Function
        
        ''' <summary>
        ''' Like the other Check methods that return their input type, this returns a separate
        ''' BankAccount built from the reply. Code that keeps using debitBankAccount afterwards will
        ''' not see anything the service set.
        ''' </summary>
        Public Function CheckBankAccount2(ByVal btlUser As BTLUser, ByVal debitBankAccount As BankAccount) As BankAccount Implements WindowsApplication1.ServiceReference1.IService.CheckBankAccount2
            Return MyBase.Channel.CheckBankAccount2(btlUser, debitBankAccount)
        End Function
        
        ''' <summary>
        ''' Takes only the user object and returns a BTLUser from the service, so the result, not
        ''' the argument, reflects whatever the service filled in.
        ''' </summary>
        Public Function CheckBTLUser(ByVal btlUser As BTLUser) As BTLUser Implements WindowsApplication1.ServiceReference1.IService.CheckBTLUser
            Return MyBase.Channel.CheckBTLUser(btlUser)
        End Function
        
        Public Function CheckBusiness2(ByVal btlUser As BTLUser, ByVal business As Business) As Business Implements WindowsApplication1.ServiceReference1.IService.CheckBusiness2
            Return MyBase.Channel.CheckBusiness2(btlUser, business)
        End Function
        
        ''' <summary>
        ''' Business and Citizen travel together in one message, and only a Citizen comes back.
        ''' </summary>
        Public Function CheckCitizen2(ByVal btlUser As BTLUser, ByVal business As Business, ByVal citizen As Citizen) As Citizen Implements WindowsApplication1.ServiceReference1.IService.CheckCitizen2
            Return MyBase.Channel.CheckCitizen2(btlUser, business, citizen)
        End Function
        
        Public Function CheckCreditCard2(ByVal btlUser As BTLUser, ByVal creditCard As CreditCard) As CreditCard Implements WindowsApplication1.ServiceReference1.IService.CheckCreditCard2
            Return MyBase.Channel.CheckCreditCard2(btlUser, creditCard)
        End Function
        
        ''' <summary>
        ''' Returns a BankAccount object even though the question is whether one exists. How the
        ''' answer is encoded in the returned object is decided by the service.
        ''' </summary>
        Public Function CheckExistBusinessBankAccountToDebit2(ByVal btlUser As BTLUser, ByVal business As Business, ByVal debitBankAccount As BankAccount) As BankAccount Implements WindowsApplication1.ServiceReference1.IService.CheckExistBusinessBankAccountToDebit2
            Return MyBase.Channel.CheckExistBusinessBankAccountToDebit2(btlUser, business, debitBankAccount)
        End Function
        
        Public Function CheckExistCitizenBankAccountToDebit2(ByVal btlUser As BTLUser, ByVal citizen As Citizen, ByVal debitBankAccount As BankAccount) As BankAccount Implements WindowsApplication1.ServiceReference1.IService.CheckExistCitizenBankAccountToDebit2
            Return MyBase.Channel.CheckExistCitizenBankAccountToDebit2(btlUser, citizen, debitBankAccount)
        End Function
        
        ''' <summary>
        ''' paymentType is a free string forwarded unchanged, with no local restriction on its
        ''' values.
        ''' </summary>
        Public Function CheckExistCreditDeal(ByVal btlUser As BTLUser, ByVal creditDeal As CreditDeal, ByVal paymentType As String) As CreditDeal Implements WindowsApplication1.ServiceReference1.IService.CheckExistCreditDeal
            Return MyBase.Channel.CheckExistCreditDeal(btlUser, creditDeal, paymentType)
        End Function
        
        Public Function CheckForeignCitizen2(ByVal btlUser As BTLUser, ByVal business As Business, ByVal foreignCitizen As ForeignCitizen) As ForeignCitizen Implements WindowsApplication1.ServiceReference1.IService.CheckForeignCitizen2
            Return MyBase.Channel.CheckForeignCitizen2(btlUser, business, foreignCitizen)
        End Function
        
        ''' <summary>
        ''' populationCode is a Byte, so only values from 0 to 255 can be passed, and larger numbers
        ''' fail when converted before the call is made.
        ''' </summary>
        Public Function CheckPopulationCode(ByVal btlUser As BTLUser, ByVal reporter As Reporter, ByVal reportData As ReportData, ByVal citizen As Citizen, ByVal populationCode As Byte) As Citizen Implements WindowsApplication1.ServiceReference1.IService.CheckPopulationCode
            Return MyBase.Channel.CheckPopulationCode(btlUser, reporter, reportData, citizen, populationCode)
        End Function
        
        Public Function CheckReport100(ByVal btlUser As BTLUser, ByVal form100 As Form100) As Form100 Implements WindowsApplication1.ServiceReference1.IService.CheckReport100
            Return MyBase.Channel.CheckReport100(btlUser, form100)
        End Function
        
        ''' <summary>
        ''' The employee salary lines go as one array inside a single message. A very long array can
        ''' exceed the binding's message size limits, and passing Nothing or an empty array is left
        ''' to the service to judge.
        ''' </summary>
        Public Function CheckReport102(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport102
            Return MyBase.Channel.CheckReport102(btlUser, form102, employeesSalary102)
        End Function
        
        Public Function CheckReport501(ByVal btlUser As BTLUser, ByVal form501 As Form501) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport501
            Return MyBase.Channel.CheckReport501(btlUser, form501)
        End Function
        
        ''' <summary>
        ''' Uses Form501New rather than Form501; both variants return a ReportReference.
        ''' </summary>
        Public Function CheckReport501New(ByVal btlUser As BTLUser, ByVal form501 As Form501New) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport501New
            Return MyBase.Channel.CheckReport501New(btlUser, form501)
        End Function
        
        Public Function CheckReport6062(ByVal btlUser As BTLUser, ByVal form6062 As Form6062) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport6062
            Return MyBase.Channel.CheckReport6062(btlUser, form6062)
        End Function
        
        Public Function CheckReport612(ByVal btlUser As BTLUser, ByVal form612 As Form612) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport612
            Return MyBase.Channel.CheckReport612(btlUser, form612)
        End Function
        
        Public Function CheckReport613(ByVal btlUser As BTLUser, ByVal form613 As Form613) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport613
            Return MyBase.Channel.CheckReport613(btlUser, form613)
        End Function
        
        ''' <summary>
        ''' The form613 parameter here is of type Form613_v2, not Form613, even though it shares its
        ''' name with the parameter of CheckReport613.
        ''' </summary>
        Public Function CheckReport613_v2(ByVal btlUser As BTLUser, ByVal form613 As Form613_v2) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport613_v2
            Return MyBase.Channel.CheckReport613_v2(btlUser, form613)
        End Function
        
        Public Function CheckReport659(ByVal btlUser As BTLUser, ByVal form659 As Form659) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport659
            Return MyBase.Channel.CheckReport659(btlUser, form659)
        End Function
        
        ''' <summary>
        ''' Unlike CheckReport659, which returns a ReportReference, this returns a Form659, so any
        ''' corrections the service makes come back in the returned form object.
        ''' </summary>
        Public Function CheckReport659Form(ByVal btlUser As BTLUser, ByVal form659 As Form659) As Form659 Implements WindowsApplication1.ServiceReference1.IService.CheckReport659Form
            Return MyBase.Channel.CheckReport659Form(btlUser, form659)
        End Function
        
        Public Function CheckReport6978(ByVal btlUser As BTLUser, ByVal form6978 As Form6978) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.CheckReport6978
            Return MyBase.Channel.CheckReport6978(btlUser, form6978)
        End Function
        
        ''' <summary>
        ''' Returns a Reporter from the service; the passed reporter instance stays as it was.
        ''' </summary>
        Public Function CheckReporter2(ByVal btlUser As BTLUser, ByVal reporter As Reporter) As Reporter Implements WindowsApplication1.ServiceReference1.IService.CheckReporter2
            Return MyBase.Channel.CheckReporter2(btlUser, reporter)
        End Function
        
        ''' <summary>
        ''' Takes two user objects, the caller's and a second B2B user, and two flags forwarded as
        ''' given, including the parameter spelled DonloadAsZip. The file information comes back in
        ''' a returned DownloadFileInfo, not in the one passed in.
        ''' </summary>
        Public Function DownloadFile(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal downloadFileInfo As DownloadFileInfo, ByVal SetLastDownloadDate As Boolean, ByVal DonloadAsZip As Boolean) As DownloadFileInfo Implements WindowsApplication1.ServiceReference1.IService.DownloadFile
            Return MyBase.Channel.DownloadFile(bTLUser, b2bBtlUser, downloadFileInfo, SetLastDownloadDate, DonloadAsZip)
        End Function
        
        ''' <summary>
        ''' Returns an AccountDebitAuthorization object from the service rather than filling the one
        ''' passed in.
        ''' </summary>
        Public Function GetAccountDebitAuthorizationvForm(ByVal btlUser As BTLUser, ByVal accountDebitAuthorization As AccountDebitAuthorization) As AccountDebitAuthorization Implements WindowsApplication1.ServiceReference1.IService.GetAccountDebitAuthorizationvForm
            Return MyBase.Channel.GetAccountDebitAuthorizationvForm(btlUser, accountDebitAuthorization)
        End Function
        
        ''' <summary>
        ''' The Date comes from the service, not the local clock, so it is only as current as the
        ''' moment of the call.
        ''' </summary>
        Public Function GetBtlDate() As Date Implements WindowsApplication1.ServiceReference1.IService.GetBtlDate
            Return MyBase.Channel.GetBtlDate
        End Function
        
        ''' <summary>
        ''' Sends a FileListToDownload and gets a FileListToDownload back. Later DownloadFile or
        ''' UpdateDownloadDate calls use DownloadFileInfo objects, which this method's result type
        ''' does not directly provide.
        ''' </summary>
        Public Function GetDownloadFilesInfo(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal fileListToDownload As FileListToDownload) As FileListToDownload Implements WindowsApplication1.ServiceReference1.IService.GetDownloadFilesInfo
            Return MyBase.Channel.GetDownloadFilesInfo(bTLUser, b2bBtlUser, fileListToDownload)
        End Function
        
        ''' <summary>
        ''' Needs no user object, so it can be called before any BTLUser has been built.
        ''' </summary>
        Public Function GetEnvironmentDescription() As String Implements WindowsApplication1.ServiceReference1.IService.GetEnvironmentDescription
            Return MyBase.Channel.GetEnvironmentDescription
        End Function
        
        Public Function GetEnvironmentNameCode() As String Implements WindowsApplication1.ServiceReference1.IService.GetEnvironmentNameCode
            Return MyBase.Channel.GetEnvironmentNameCode
        End Function
        
        Public Function GetFeedback126(ByVal btlUser As BTLUser, ByVal reportData As ReportData) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.GetFeedback126
            Return MyBase.Channel.GetFeedback126(btlUser, reportData)
        End Function
        
        ''' <summary>
        ''' The minutes value is forwarded as an Integer without a local range check.
        ''' </summary>
        Public Function GetPlannedDownTime(ByVal btlUser As BTLUser, ByVal longDurationInMinutes As Integer) As PlannedDownTime Implements WindowsApplication1.ServiceReference1.IService.GetPlannedDownTime
            Return MyBase.Channel.GetPlannedDownTime(btlUser, longDurationInMinutes)
        End Function
        
        ''' <summary>
        ''' Takes an array of Business objects and returns an array of ReportRequestsList. The two
        ''' arrays are separate, so no positional pairing between them is guaranteed by this code.
        ''' </summary>
        Public Function GetRequestsList(ByVal btlUser As BTLUser, ByVal reporter As Reporter, ByVal businessList() As Business) As ReportRequestsList() Implements WindowsApplication1.ServiceReference1.IService.GetRequestsList
            Return MyBase.Channel.GetRequestsList(btlUser, reporter, businessList)
        End Function
        
        Public Function GetStatementStatusReport(ByVal btlUser As BTLUser, ByVal statementStatusReport As StatementStatusReport) As StatementStatusReport Implements WindowsApplication1.ServiceReference1.IService.GetStatementStatusReport
            Return MyBase.Channel.GetStatementStatusReport(btlUser, statementStatusReport)
        End Function
        
        ''' <summary>
        ''' Looks up an upload by the FileReference string. This is the string counterpart of
        ''' UploadFile, which instead takes a full UploadRequest.
        ''' </summary>
        Public Function GetUploadFileInfo(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal FileReference As String) As UploadReceive Implements WindowsApplication1.ServiceReference1.IService.GetUploadFileInfo
            Return MyBase.Channel.GetUploadFileInfo(bTLUser, b2bBtlUser, FileReference)
        End Function
        
        ''' <summary>
        ''' Returns the service's version number as a Decimal, which keeps decimal fractions exactly
        ''' rather than rounding them as binary floating point would.
        ''' </summary>
        Public Function GetVersion() As Decimal Implements WindowsApplication1.ServiceReference1.IService.GetVersion
            Return MyBase.Channel.GetVersion
        End Function
        
        ''' <summary>
        ''' Takes and returns a plain string and needs no user or contract objects, so it is the
        ''' lightest call this client can make.
        ''' </summary>
        Public Function Hello(ByVal hello1 As String) As String Implements WindowsApplication1.ServiceReference1.IService.Hello
            Return MyBase.Channel.Hello(hello1)
        End Function
        
        ''' <summary>
        ''' Returns a Form100 rather than a Boolean, so the answer to whether the report exists
        ''' travels inside the returned form.
        ''' </summary>
        Public Function IsReport100Exist(ByVal btlUser As BTLUser, ByVal form100 As Form100) As Form100 Implements WindowsApplication1.ServiceReference1.IService.IsReport100Exist
            Return MyBase.Channel.IsReport100Exist(btlUser, form100)
        End Function
        
        ''' <summary>
        ''' Besides the ReportData, sends one Integer, passed as DBTotalL7, and returns a ReportData
        ''' from the reply.
        ''' </summary>
        Public Function IsReport102Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotalL7 As Integer) As ReportData Implements WindowsApplication1.ServiceReference1.IService.IsReport102Exist
            Return MyBase.Channel.IsReport102Exist(btlUser, reportData, DBTotalL7)
        End Function
        
        Public Function IsReport6062Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData Implements WindowsApplication1.ServiceReference1.IService.IsReport6062Exist
            Return MyBase.Channel.IsReport6062Exist(btlUser, reportData, DBTotal)
        End Function
        
        Public Function IsReport612Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData Implements WindowsApplication1.ServiceReference1.IService.IsReport612Exist
            Return MyBase.Channel.IsReport612Exist(btlUser, reportData, DBTotal)
        End Function
        
        Public Function IsReport613Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData Implements WindowsApplication1.ServiceReference1.IService.IsReport613Exist
            Return MyBase.Channel.IsReport613Exist(btlUser, reportData, DBTotal)
        End Function
        
        ''' <summary>
        ''' The third argument here is the total refund amount as an Integer, so fractional amounts
        ''' cannot be expressed in this call.
        ''' </summary>
        Public Function IsReport659Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal totalRefundAmount As Integer) As ReportData Implements WindowsApplication1.ServiceReference1.IService.IsReport659Exist
            Return MyBase.Channel.IsReport659Exist(btlUser, reportData, totalRefundAmount)
        End Function
        
        Public Function IsReport6978Exist(ByVal btlUser As BTLUser, ByVal reportData As ReportData, ByVal DBTotal As Integer) As ReportData Implements WindowsApplication1.ServiceReference1.IService.IsReport6978Exist
            Return MyBase.Channel.IsReport6978Exist(btlUser, reportData, DBTotal)
        End Function
        
        ''' <summary>
        ''' Unlike CheckReport100 and IsReport100Exist, this returns a ReportReference rather than a
        ''' form.
        ''' </summary>
        Public Function Report100(ByVal btlUser As BTLUser, ByVal form100 As Form100) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report100
            Return MyBase.Channel.Report100(btlUser, form100)
        End Function
        
        Public Function Report102(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report102
            Return MyBase.Channel.Report102(btlUser, form102, employeesSalary102)
        End Function
        
        ''' <summary>
        ''' The report, its salary lines and the bank payment details go in one request and come
        ''' back as one ReportReference, so the client never sees the report and the payment as
        ''' separate steps.
        ''' </summary>
        Public Function Report102AndPayByBank(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102, ByVal bankDeal As BankDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report102AndPayByBank
            Return MyBase.Channel.Report102AndPayByBank(btlUser, form102, employeesSalary102, bankDeal)
        End Function
        
        ''' <summary>
        ''' Same shape as Report102AndPayByBank, with a CreditDeal in place of the BankDeal.
        ''' </summary>
        Public Function Report102AndPayByCredit(ByVal btlUser As BTLUser, ByVal form102 As Form102, ByVal employeesSalary102() As EmployeeSalary102, ByVal creditDeal As CreditDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report102AndPayByCredit
            Return MyBase.Channel.Report102AndPayByCredit(btlUser, form102, employeesSalary102, creditDeal)
        End Function
        
        Public Function Report126(ByVal btlUser As BTLUser, ByVal form126 As Form126) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report126
            Return MyBase.Channel.Report126(btlUser, form126)
        End Function
        
        Public Function Report501(ByVal btlUser As BTLUser, ByVal form501 As Form501) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report501
            Return MyBase.Channel.Report501(btlUser, form501)
        End Function
        
        Public Function Report501New(ByVal btlUser As BTLUser, ByVal form501 As Form501New) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report501New
            Return MyBase.Channel.Report501New(btlUser, form501)
        End Function
        
        Public Function Report6062(ByVal btlUser As BTLUser, ByVal form6062 As Form6062) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report6062
            Return MyBase.Channel.Report6062(btlUser, form6062)
        End Function
        
        ''' <summary>
        ''' Report and bank payment go in one call, following the same pattern as
        ''' Report102AndPayByBank but for a Form6062.
        ''' </summary>
        Public Function Report6062AndPayByBank(ByVal btlUser As BTLUser, ByVal form6062 As Form6062, ByVal bankDeal As BankDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report6062AndPayByBank
            Return MyBase.Channel.Report6062AndPayByBank(btlUser, form6062, bankDeal)
        End Function
        
        Public Function Report6062AndPayByCredit(ByVal btlUser As BTLUser, ByVal form6062 As Form6062, ByVal creditDeal As CreditDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report6062AndPayByCredit
            Return MyBase.Channel.Report6062AndPayByCredit(btlUser, form6062, creditDeal)
        End Function
        
        Public Function Report612(ByVal btlUser As BTLUser, ByVal form612 As Form612) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report612
            Return MyBase.Channel.Report612(btlUser, form612)
        End Function
        
        Public Function Report612AndPayByBank(ByVal btlUser As BTLUser, ByVal form612 As Form612, ByVal bankDeal As BankDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report612AndPayByBank
            Return MyBase.Channel.Report612AndPayByBank(btlUser, form612, bankDeal)
        End Function
        
        Public Function Report612AndPayByCredit(ByVal btlUser As BTLUser, ByVal form612 As Form612, ByVal creditDeal As CreditDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report612AndPayByCredit
            Return MyBase.Channel.Report612AndPayByCredit(btlUser, form612, creditDeal)
        End Function
        
        Public Function Report613(ByVal btlUser As BTLUser, ByVal form613 As Form613) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report613
            Return MyBase.Channel.Report613(btlUser, form613)
        End Function
        
        ''' <summary>
        ''' Takes a Form613_v2 rather than the Form613 used by Report613.
        ''' </summary>
        Public Function Report613_v2(ByVal btlUser As BTLUser, ByVal form613_v2 As Form613_v2) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report613_v2
            Return MyBase.Channel.Report613_v2(btlUser, form613_v2)
        End Function
        
        Public Function Report613_v2AndPayByBank(ByVal btlUser As BTLUser, ByVal form613_v2 As Form613_v2, ByVal bankDeal As BankDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report613_v2AndPayByBank
            Return MyBase.Channel.Report613_v2AndPayByBank(btlUser, form613_v2, bankDeal)
        End Function
        
        ''' <summary>
        ''' Pays by credit for a Form613_v2; its parameter is named form613 although its type is
        ''' Form613_v2.
        ''' </summary>
        Public Function Report613_v2AndPayByCredit(ByVal btlUser As BTLUser, ByVal form613 As Form613_v2, ByVal creditDeal As CreditDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report613_v2AndPayByCredit
            Return MyBase.Channel.Report613_v2AndPayByCredit(btlUser, form613, creditDeal)
        End Function
        
        Public Function Report613AndPayByBank(ByVal btlUser As BTLUser, ByVal form613 As Form613, ByVal bankDeal As BankDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report613AndPayByBank
            Return MyBase.Channel.Report613AndPayByBank(btlUser, form613, bankDeal)
        End Function
        
        Public Function Report613AndPayByCredit(ByVal btlUser As BTLUser, ByVal form613 As Form613, ByVal creditDeal As CreditDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report613AndPayByCredit
            Return MyBase.Channel.Report613AndPayByCredit(btlUser, form613, creditDeal)
        End Function
        
        Public Function Report659(ByVal btlUser As BTLUser, ByVal form659 As Form659) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report659
            Return MyBase.Channel.Report659(btlUser, form659)
        End Function
        
        ''' <summary>
        ''' Form6631 appears only in this pay-by-credit operation; there is no plain or bank variant
        ''' for it.
        ''' </summary>
        Public Function Report6631AndPayByCredit(ByVal btlUser As BTLUser, ByVal form6631 As Form6631, ByVal creditDeal As CreditDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report6631AndPayByCredit
            Return MyBase.Channel.Report6631AndPayByCredit(btlUser, form6631, creditDeal)
        End Function
        
        Public Function Report6978(ByVal btlUser As BTLUser, ByVal form6978 As Form6978) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report6978
            Return MyBase.Channel.Report6978(btlUser, form6978)
        End Function
        
        Public Function Report6978AndPayByBank(ByVal btlUser As BTLUser, ByVal form6978 As Form6978, ByVal bankDeal As BankDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report6978AndPayByBank
            Return MyBase.Channel.Report6978AndPayByBank(btlUser, form6978, bankDeal)
        End Function
        
        Public Function Report6978AndPayByCredit(ByVal btlUser As BTLUser, ByVal form6978 As Form6978, ByVal creditDeal As CreditDeal) As ReportReference Implements WindowsApplication1.ServiceReference1.IService.Report6978AndPayByCredit
            Return MyBase.Channel.Report6978AndPayByCredit(btlUser, form6978, creditDeal)
        End Function
        
        ''' <summary>
        ''' Returns a PaymentRequest from the service; the local paymentRequest argument stays
        ''' unchanged.
        ''' </summary>
        Public Function SendPaymentRequestBySms(ByVal btlUser As BTLUser, ByVal paymentRequest As PaymentRequest) As PaymentRequest Implements WindowsApplication1.ServiceReference1.IService.SendPaymentRequestBySms
            Return MyBase.Channel.SendPaymentRequestBySms(btlUser, paymentRequest)
        End Function
        
        ''' <summary>
        ''' Needs only a DummyEnumClass value and returns a string, with no user object involved.
        ''' </summary>
        Public Function TestConnection(ByVal dummyEnumClass As DummyEnumClass) As String Implements WindowsApplication1.ServiceReference1.IService.TestConnection
            Return MyBase.Channel.TestConnection(dummyEnumClass)
        End Function
        
        ''' <summary>
        ''' Uses the same pair of user objects as DownloadFile and returns the updated
        ''' DownloadFileInfo. DownloadFile has its own SetLastDownloadDate flag, so a caller can
        ''' record the date there instead of making this separate call.
        ''' </summary>
        Public Function UpdateDownloadDate(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal downloadFileInfo As DownloadFileInfo) As DownloadFileInfo Implements WindowsApplication1.ServiceReference1.IService.UpdateDownloadDate
            Return MyBase.Channel.UpdateDownloadDate(bTLUser, b2bBtlUser, downloadFileInfo)
        End Function
        
        ''' <summary>
        ''' Sends the UploadRequest declared above, including every set member and its
        ''' ExtensionData, and returns an UploadReceive. Changes made to the request after the call
        ''' do not affect what was sent.
        ''' </summary>
        Public Function UploadFile(ByVal bTLUser As BTLUser, ByVal b2bBtlUser As BTLUser, ByVal uploadRequest As UploadRequest) As UploadReceive Implements WindowsApplication1.ServiceReference1.IService.UploadFile
            Return MyBase.Channel.UploadFile(bTLUser, b2bBtlUser, uploadRequest)
        End Function
    End Class
End Namespace


Namespace Wage1
    
    ''' <summary>
    ''' Groups a batch of Salary records with their KeyValue metadata under one contract, using its
    ''' own XML namespace. Data and Metadata are separate arrays, so nothing here ties a metadata
    ''' entry to a particular record.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Wage", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.WageReporting")>  _
    Public Class Wage
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip bag as in UploadRequest. It is filled only when this object was received
        ''' through the DataContractSerializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An array of records. It stays Nothing when the member is absent, which is different from
        ''' an empty array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField() As Salary
        
        ''' <summary>
        ''' An array of key/value pairs. Nothing here enforces unique keys, so duplicates are kept
        ''' in the order they arrive.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MetadataField() As KeyValue
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Data() As Salary()
            Get
                Return Me.DataField
            End Get
            Set
                ' Only replacing the whole array raises the event. Changing an element in place,
                ' for example setting Data(0) to another Salary, keeps the same array reference
                ' and notifies nobody.
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Metadata() As KeyValue()
            Get
                Return Me.MetadataField
            End Get
            Set
                ' Same rule as Data: in-place edits to Metadata elements go unnoticed by
                ' listeners, while assigning a new array, even one with identical contents, raises
                ' the event.
                If (Object.ReferenceEquals(Me.MetadataField, value) <> true) Then
                    Me.MetadataField = value
                    Me.RaisePropertyChanged("Metadata")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One salary entry, carried as a single string Record. Any inner structure of that text is
    ''' interpreted elsewhere, not by this class.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Salary", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.WageReporting")>  _
    Public Class Salary
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The whole record is one string, so it can be Nothing, empty or arbitrarily long; no
        ''' length or format check is made here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecordField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Record() As String
            Get
                Return Me.RecordField
            End Get
            Set
                ' Reference test on strings: a record rebuilt with the same text in a new string
                ' instance still raises Record changed.
                If (Object.ReferenceEquals(Me.RecordField, value) <> true) Then
                    Me.RecordField = value
                    Me.RaisePropertyChanged("Record")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A single key and value pair, both strings, used for Wage metadata. Either side may be
    ''' Nothing independently, since both fields are optional.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="KeyValue", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.WageReporting")>  _
    Public Class KeyValue
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Key() As String
            Get
                Return Me.KeyField
            End Get
            Set
                ' Reference-based change test, as for the other string properties above.
                If (Object.ReferenceEquals(Me.KeyField, value) <> true) Then
                    Me.KeyField = value
                    Me.RaisePropertyChanged("Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.ValueField
            End Get
            Set
                ' Inside this setter, value names the implicit setter parameter rather than the
                ' Value property, because the parameter shadows the member of the same name. The
                ' backing field is therefore reached only through Me.ValueField.
                If (Object.ReferenceEquals(Me.ValueField, value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The same notification helper as in the other contract classes. The literals "Key" and
        ''' "Value" must stay in step with the property names.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
