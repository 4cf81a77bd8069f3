' Declares three data contract classes, ReportReference, BankDeal and Form501, that carry report,
' payment and claim data to and from a WCF service through the DataContractSerializer. Each class
' follows the same pattern: a private backing field per value, a public DataMember property over
' it, and a setter that stores a new value and raises PropertyChanged only when the value differs.
' Each class also keeps an ExtensionDataObject so that elements the local contract does not know
' survive a read followed by a write. The classes share no state. They refer to one another, and
' to further contract types in this namespace, only through property references.
Option Strict On
Option Explicit On


Namespace ServiceReference1
    
    ''' <summary>
    ''' Report result contract. Its XML name and namespace must match the service's contract
    ''' exactly, or the serializer will not map incoming elements onto this class. The Serializable
    ''' mark lets formatters based on the runtime's serialization interfaces store the fields
    ''' directly. The DataContract mark makes the DataContractSerializer work through the DataMember
    ''' properties instead. DebuggerStepThrough makes the debugger step over these accessors rather
    ''' than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReportReference", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ReportReference
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements received from the service that this class has no member for, so they can
        ''' be written back out. NonSerialized keeps it out of field-based serialization, so that
        ''' path drops such elements while the data contract path keeps them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field
        ''' without throwing, leaving it at its default. Each field below carries the same mark for
        ''' the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BTLuserCheckSumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BankDealField As WindowsApplication1.ServiceReference1.BankDeal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarCode128NumberField As String
        
        ''' <summary>
        ''' Raw bytes of a received buffer. The DataContractSerializer writes a Byte array as one
        ''' base64 text element, not as a list of numbers.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarCodeImageBufferField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarCodeNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckSumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloseReferenceField As String
        
        ''' <summary>
        ''' The credit counts here are Integer while DebitAmount and NoOfEmployees are Long. A value
        ''' above 2147483647 fits the Long members, but must not be assigned to these Integer
        ''' members, because with Option Strict On a Long needs an explicit conversion, and that
        ''' conversion overflows.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditAmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditBusinessAmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditDealField As WindowsApplication1.ServiceReference1.CreditDeal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditEmployeeAmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CurrentNoOfControllingHolderField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CurrentNoOfEmployeesField As Integer
        
        ''' <summary>
        ''' Long, unlike the Integer credit fields above it. The wire type is fixed by the contract,
        ''' so changing it here alters what the serializer reads and writes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebitAmountField As Long
        
        ''' <summary>
        ''' Object reference that stays Nothing when the incoming message has no such element, so
        ''' code reading it must handle Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FormNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImprobabilityExplanationNeededField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NoOfControllingHolderField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NoOfEmployeesField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OnErrorEmployeeSalary102Field As WindowsApplication1.ServiceReference1.EmployeeSalary102
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentReceiptOrVoucherBufferField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentUrlField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentVoucherUrlField As String
        
        ''' <summary>
        ''' Date value type. Unless it is set, it holds Date.MinValue (#1/1/0001#), not Nothing, so
        ''' an absent element cannot be told apart from that date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDateTimeField As Date
        
        ''' <summary>
        ''' Decimal keeps its scale, so 12.50 and 12.5 are stored as written even though the setter
        ''' below treats them as equal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalDBEmployeesField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalPaidSalaryField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsedNumberField As Long
        
        ''' <summary>
        ''' Implements IExtensibleDataObject, and the serializer reads and writes unknown elements
        ''' through it. Browsable(false) hides it from property grids. Unlike the other setters,
        ''' this one raises no PropertyChanged.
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
        
        ''' <summary>
        ''' The property name, with no Name override, is the XML element name, so renaming it breaks
        ''' the wire contract. Members without an Order value are written in ordinal name order,
        ''' which puts "BTLuserCheckSum" before "BankDeal" because "T" (0x54) sorts below "a"
        ''' (0x61).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BTLuserCheckSum() As String
            Get
                Return Me.BTLuserCheckSumField
            End Get
            Set
                ' Strings are compared by reference, not by text. Assigning a different String
                ' instance that holds the same characters still stores it and raises the event.
                ' Assigning Nothing over Nothing does neither.
                If (Object.ReferenceEquals(Me.BTLuserCheckSumField, value) <> true) Then
                    Me.BTLuserCheckSumField = value
                    Me.RaisePropertyChanged("BTLuserCheckSum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BankDeal() As WindowsApplication1.ServiceReference1.BankDeal
            Get
                Return Me.BankDealField
            End Get
            Set
                ' Stores the caller's BankDeal object itself, not a copy. Later changes made
                ' inside that object raise BankDeal's own PropertyChanged, not this class's.
                If (Object.ReferenceEquals(Me.BankDealField, value) <> true) Then
                    Me.BankDealField = value
                    Me.RaisePropertyChanged("BankDeal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarCode128Number() As String
            Get
                Return Me.BarCode128NumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarCode128NumberField, value) <> true) Then
                    Me.BarCode128NumberField = value
                    Me.RaisePropertyChanged("BarCode128Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarCodeImageBuffer() As Byte()
            Get
                Return Me.BarCodeImageBufferField
            End Get
            Set
                ' Array identity is compared, not contents. Changing bytes inside the array the
                ' getter returned changes this object without any notification. Only assigning a
                ' different array instance raises the event.
                If (Object.ReferenceEquals(Me.BarCodeImageBufferField, value) <> true) Then
                    Me.BarCodeImageBufferField = value
                    Me.RaisePropertyChanged("BarCodeImageBuffer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarCodeNumber() As String
            Get
                Return Me.BarCodeNumberField
            End Get
            Set
                ' Two setters may share a name stem, such as BarCodeNumber and BarCode128Number.
                ' Each raises only its own name, so a binding to one is not told about the other.
                If (Object.ReferenceEquals(Me.BarCodeNumberField, value) <> true) Then
                    Me.BarCodeNumberField = value
                    Me.RaisePropertyChanged("BarCodeNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CheckSum() As String
            Get
                Return Me.CheckSumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CheckSumField, value) <> true) Then
                    Me.CheckSumField = value
                    Me.RaisePropertyChanged("CheckSum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CloseReference() As String
            Get
                Return Me.CloseReferenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CloseReferenceField, value) <> true) Then
                    Me.CloseReferenceField = value
                    Me.RaisePropertyChanged("CloseReference")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditAmount() As Integer
            Get
                Return Me.CreditAmountField
            End Get
            Set
                ' Integer.Equals compares values, so setting CreditAmount to 5 when it already
                ' holds 5 stores nothing and raises no event. Setting it to 6 stores 6 and raises
                ' "CreditAmount".
                If (Me.CreditAmountField.Equals(value) <> true) Then
                    Me.CreditAmountField = value
                    Me.RaisePropertyChanged("CreditAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditBusinessAmount() As Integer
            Get
                Return Me.CreditBusinessAmountField
            End Get
            Set
                If (Me.CreditBusinessAmountField.Equals(value) <> true) Then
                    Me.CreditBusinessAmountField = value
                    Me.RaisePropertyChanged("CreditBusinessAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditDeal() As WindowsApplication1.ServiceReference1.CreditDeal
            Get
                Return Me.CreditDealField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditDealField, value) <> true) Then
                    Me.CreditDealField = value
                    Me.RaisePropertyChanged("CreditDeal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditEmployeeAmount() As Integer
            Get
                Return Me.CreditEmployeeAmountField
            End Get
            Set
                If (Me.CreditEmployeeAmountField.Equals(value) <> true) Then
                    Me.CreditEmployeeAmountField = value
                    Me.RaisePropertyChanged("CreditEmployeeAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CurrentNoOfControllingHolder() As Integer
            Get
                Return Me.CurrentNoOfControllingHolderField
            End Get
            Set
                If (Me.CurrentNoOfControllingHolderField.Equals(value) <> true) Then
                    Me.CurrentNoOfControllingHolderField = value
                    Me.RaisePropertyChanged("CurrentNoOfControllingHolder")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CurrentNoOfEmployees() As Integer
            Get
                Return Me.CurrentNoOfEmployeesField
            End Get
            Set
                If (Me.CurrentNoOfEmployeesField.Equals(value) <> true) Then
                    Me.CurrentNoOfEmployeesField = value
                    Me.RaisePropertyChanged("CurrentNoOfEmployees")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DebitAmount() As Long
            Get
                Return Me.DebitAmountField
            End Get
            Set
                ' Same value test as the Integer setters, on a 64-bit field. Assigning an Integer
                ' variable widens it silently. Assigning a Decimal or Double needs an explicit
                ' conversion under Option Strict On.
                If (Me.DebitAmountField.Equals(value) <> true) Then
                    Me.DebitAmountField = value
                    Me.RaisePropertyChanged("DebitAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As WindowsApplication1.ServiceReference1.ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FormName() As String
            Get
                Return Me.FormNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FormNameField, value) <> true) Then
                    Me.FormNameField = value
                    Me.RaisePropertyChanged("FormName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.IdField
            End Get
            Set
                ' Id and Key are plain strings with no format check here. Whatever the caller
                ' assigns is serialized as is.
                If (Object.ReferenceEquals(Me.IdField, value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImprobabilityExplanationNeeded() As Boolean
            Get
                Return Me.ImprobabilityExplanationNeededField
            End Get
            Set
                ' Boolean compare. Only a flip from False to True or back raises the event. A
                ' fresh object starts at False.
                If (Me.ImprobabilityExplanationNeededField.Equals(value) <> true) Then
                    Me.ImprobabilityExplanationNeededField = value
                    Me.RaisePropertyChanged("ImprobabilityExplanationNeeded")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Key() As String
            Get
                Return Me.KeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KeyField, value) <> true) Then
                    Me.KeyField = value
                    Me.RaisePropertyChanged("Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NoOfControllingHolder() As Integer
            Get
                Return Me.NoOfControllingHolderField
            End Get
            Set
                If (Me.NoOfControllingHolderField.Equals(value) <> true) Then
                    Me.NoOfControllingHolderField = value
                    Me.RaisePropertyChanged("NoOfControllingHolder")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NoOfEmployees() As Long
            Get
                Return Me.NoOfEmployeesField
            End Get
            Set
                ' NoOfEmployees is Long while CurrentNoOfEmployees is Integer. Assigning one to
                ' the other needs a narrowing conversion in one direction and overflows above
                ' 2147483647.
                If (Me.NoOfEmployeesField.Equals(value) <> true) Then
                    Me.NoOfEmployeesField = value
                    Me.RaisePropertyChanged("NoOfEmployees")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OID() As Long
            Get
                Return Me.OIDField
            End Get
            Set
                ' A member named with all capitals still serializes under the exact name "OID".
                ' Element names are case-sensitive, so "Oid" from the service would not bind to
                ' it.
                If (Me.OIDField.Equals(value) <> true) Then
                    Me.OIDField = value
                    Me.RaisePropertyChanged("OID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OnErrorEmployeeSalary102() As WindowsApplication1.ServiceReference1.EmployeeSalary102
            Get
                Return Me.OnErrorEmployeeSalary102Field
            End Get
            Set
                ' Holds whatever EmployeeSalary102 object the service returns. The reference is
                ' kept as received, with no copy.
                If (Object.ReferenceEquals(Me.OnErrorEmployeeSalary102Field, value) <> true) Then
                    Me.OnErrorEmployeeSalary102Field = value
                    Me.RaisePropertyChanged("OnErrorEmployeeSalary102")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentReceiptOrVoucherBuffer() As Byte()
            Get
                Return Me.PaymentReceiptOrVoucherBufferField
            End Get
            Set
                ' Same reference rule as BarCodeImageBuffer. A caller that fills an existing array
                ' in place must assign a new array for listeners to hear of it.
                If (Object.ReferenceEquals(Me.PaymentReceiptOrVoucherBufferField, value) <> true) Then
                    Me.PaymentReceiptOrVoucherBufferField = value
                    Me.RaisePropertyChanged("PaymentReceiptOrVoucherBuffer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentUrl() As String
            Get
                Return Me.PaymentUrlField
            End Get
            Set
                ' The URL strings are stored as received, with no parsing or validation. The
                ' setter only checks reference identity.
                If (Object.ReferenceEquals(Me.PaymentUrlField, value) <> true) Then
                    Me.PaymentUrlField = value
                    Me.RaisePropertyChanged("PaymentUrl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentVoucherUrl() As String
            Get
                Return Me.PaymentVoucherUrlField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PaymentVoucherUrlField, value) <> true) Then
                    Me.PaymentVoucherUrlField = value
                    Me.RaisePropertyChanged("PaymentVoucherUrl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportDateTime() As Date
            Get
                Return Me.ReportDateTimeField
            End Get
            Set
                ' DateTime.Equals compares ticks only and ignores Kind. Assigning a UTC value with
                ' the same ticks as the stored local value changes nothing, so the Kind of the
                ' stored value stays as it was.
                If (Me.ReportDateTimeField.Equals(value) <> true) Then
                    Me.ReportDateTimeField = value
                    Me.RaisePropertyChanged("ReportDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalDBEmployees() As Decimal
            Get
                Return Me.TotalDBEmployeesField
            End Get
            Set
                ' Decimal.Equals ignores scale, so assigning 10.00 when 10.0 is stored is treated
                ' as no change. The stored value keeps scale 1 and no event is raised.
                If (Me.TotalDBEmployeesField.Equals(value) <> true) Then
                    Me.TotalDBEmployeesField = value
                    Me.RaisePropertyChanged("TotalDBEmployees")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalPaidSalary() As Decimal
            Get
                Return Me.TotalPaidSalaryField
            End Get
            Set
                If (Me.TotalPaidSalaryField.Equals(value) <> true) Then
                    Me.TotalPaidSalaryField = value
                    Me.RaisePropertyChanged("TotalPaidSalary")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UsedNumber() As Long
            Get
                Return Me.UsedNumberField
            End Get
            Set
                If (Me.UsedNumberField.Equals(value) <> true) Then
                    Me.UsedNumberField = value
                    Me.RaisePropertyChanged("UsedNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by every setter except ExtensionData's, with the property name as the argument.
        ''' Handlers run synchronously on the thread that assigned the value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all setters of this class. It is Protected so that a derived class can raise
        ''' change notices for properties it adds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so objects the serializer
            ' builds, which have no handlers yet, can be set without side effects from this line.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Payment details contract. It has the same contract namespace as ReportReference, which holds
    ''' it through its BankDeal property. It follows the same field, property and notification
    ''' pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BankDeal", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class BankDeal
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Elements sent by the service that this class lacks are kept here for the round trip.
        ''' Field-based serialization skips this field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BTLPaymentReferenceField As String
        
        ''' <summary>
        ''' ClientReference is an Integer, while PayeeId below is a Long. The two identifiers are
        ''' not interchangeable without a conversion.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientReferenceField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebitBankAccountField As WindowsApplication1.ServiceReference1.BankAccount
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Last4DigitsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PayeeIdField As Long
        
        ''' <summary>
        ''' Double, unlike the Decimal totals in ReportReference. The amount is binary floating
        ''' point, so a value such as 0.1 is not held exactly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentDateField As Date
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name equals the property name, and ordinal ordering writes
        ''' "BTLPaymentReference" first among this class's members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BTLPaymentReference() As String
            Get
                Return Me.BTLPaymentReferenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BTLPaymentReferenceField, value) <> true) Then
                    Me.BTLPaymentReferenceField = value
                    Me.RaisePropertyChanged("BTLPaymentReference")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientReference() As Integer
            Get
                Return Me.ClientReferenceField
            End Get
            Set
                If (Me.ClientReferenceField.Equals(value) <> true) Then
                    Me.ClientReferenceField = value
                    Me.RaisePropertyChanged("ClientReference")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DebitBankAccount() As WindowsApplication1.ServiceReference1.BankAccount
            Get
                Return Me.DebitBankAccountField
            End Get
            Set
                ' DebitBankAccount stores the given account object by reference. Two properties
                ' that point to one BankAccount instance share its later changes.
                If (Object.ReferenceEquals(Me.DebitBankAccountField, value) <> true) Then
                    Me.DebitBankAccountField = value
                    Me.RaisePropertyChanged("DebitBankAccount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As WindowsApplication1.ServiceReference1.ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                ' This ErrorInfo is separate from ReportReference.ErrorInfo. Each object carries
                ' its own reference, and setting one does not touch the other.
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Last4Digits() As String
            Get
                Return Me.Last4DigitsField
            End Get
            Set
                ' Last4Digits is a String, so leading zeros such as "0042" are kept. The setter
                ' enforces no length of four.
                If (Object.ReferenceEquals(Me.Last4DigitsField, value) <> true) Then
                    Me.Last4DigitsField = value
                    Me.RaisePropertyChanged("Last4Digits")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PayeeId() As Long
            Get
                Return Me.PayeeIdField
            End Get
            Set
                If (Me.PayeeIdField.Equals(value) <> true) Then
                    Me.PayeeIdField = value
                    Me.RaisePropertyChanged("PayeeId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Payment() As Double
            Get
                Return Me.PaymentField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Assigning NaN
                ' over NaN, or -0.0 over 0.0, therefore stores nothing and raises no event.
                If (Me.PaymentField.Equals(value) <> true) Then
                    Me.PaymentField = value
                    Me.RaisePropertyChanged("Payment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentDate() As Date
            Get
                Return Me.PaymentDateField
            End Get
            Set
                ' Same tick-only comparison as ReportDateTime. A value that differs from the
                ' stored one only in Kind is not stored.
                If (Me.PaymentDateField.Equals(value) <> true) Then
                    Me.PaymentDateField = value
                    Me.RaisePropertyChanged("PaymentDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners attach here. The serializer ignores the event when it writes the object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same role as the ReportReference helper. The name passed in must match the property name
        ''' exactly for data bindings to refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Claim form contract. It combines an address, a bank account, a nested Form100, an array of
    ''' ReservePeriod501 and several Boolean choice flags. Its XML name and namespace must match the
    ''' service for the serializer to map it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form501", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form501
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Preserves unknown service elements across a read and write through the
        ''' DataContractSerializer only, since NonSerialized excludes it from field-based
        ''' serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' BusinessPostalAddress is paired with the UpdateMyBusinessPostalAddress flag below. This
        ''' class does not link the two. Any relationship between them is left to whoever reads the
        ''' form.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessPostalAddressField As WindowsApplication1.ServiceReference1.Address
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckSumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditBankAccountField As WindowsApplication1.ServiceReference1.BankAccount
        
        ''' <summary>
        ''' Boolean flags default to False, and with EmitDefaultValue left at its default of True, a
        ''' False flag is still written as an explicit element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoNotCalcForMeEstimateClaimAmountField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Form100Field As WindowsApplication1.ServiceReference1.Form100
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FormNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImprobabilityExplanationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KinshipField As String
        
        ''' <summary>
        ''' Array of period objects. Nothing, an empty array and a filled array are three distinct
        ''' states that the serializer writes differently: Nothing is written as a nil element, and
        ''' an empty array as an element with no children.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReservePeriods501ArrayField() As WindowsApplication1.ServiceReference1.ReservePeriod501
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ThisIsMyFirstClaimField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateMyBusinessPostalAddressField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateMyCreditBankAccountField As Boolean
        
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
        Public Property BusinessPostalAddress() As WindowsApplication1.ServiceReference1.Address
            Get
                Return Me.BusinessPostalAddressField
            End Get
            Set
                ' Stores the caller's Address instance. Reassigning the same instance raises
                ' nothing, even if its contents were changed in between.
                If (Object.ReferenceEquals(Me.BusinessPostalAddressField, value) <> true) Then
                    Me.BusinessPostalAddressField = value
                    Me.RaisePropertyChanged("BusinessPostalAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CheckSum() As String
            Get
                Return Me.CheckSumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CheckSumField, value) <> true) Then
                    Me.CheckSumField = value
                    Me.RaisePropertyChanged("CheckSum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditBankAccount() As WindowsApplication1.ServiceReference1.BankAccount
            Get
                Return Me.CreditBankAccountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditBankAccountField, value) <> true) Then
                    Me.CreditBankAccountField = value
                    Me.RaisePropertyChanged("CreditBankAccount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DoNotCalcForMeEstimateClaimAmount() As Boolean
            Get
                Return Me.DoNotCalcForMeEstimateClaimAmountField
            End Get
            Set
                ' Raises "DoNotCalcForMeEstimateClaimAmount" only when the flag actually flips.
                ' Repeated assignments of the same value are silent.
                If (Me.DoNotCalcForMeEstimateClaimAmountField.Equals(value) <> true) Then
                    Me.DoNotCalcForMeEstimateClaimAmountField = value
                    Me.RaisePropertyChanged("DoNotCalcForMeEstimateClaimAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As WindowsApplication1.ServiceReference1.ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Form100() As WindowsApplication1.ServiceReference1.Form100
            Get
                Return Me.Form100Field
            End Get
            Set
                ' Holds a whole Form100 object inside this form by reference. Changes inside the
                ' Form100 do not raise this class's PropertyChanged.
                If (Object.ReferenceEquals(Me.Form100Field, value) <> true) Then
                    Me.Form100Field = value
                    Me.RaisePropertyChanged("Form100")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FormName() As String
            Get
                Return Me.FormNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FormNameField, value) <> true) Then
                    Me.FormNameField = value
                    Me.RaisePropertyChanged("FormName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImprobabilityExplanation() As String
            Get
                Return Me.ImprobabilityExplanationField
            End Get
            Set
                ' The explanation text is stored by reference with no length or content check. An
                ' empty string and Nothing are different references and both count as changes from
                ' each other.
                If (Object.ReferenceEquals(Me.ImprobabilityExplanationField, value) <> true) Then
                    Me.ImprobabilityExplanationField = value
                    Me.RaisePropertyChanged("ImprobabilityExplanation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Kinship() As String
            Get
                Return Me.KinshipField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KinshipField, value) <> true) Then
                    Me.KinshipField = value
                    Me.RaisePropertyChanged("Kinship")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReservePeriods501Array() As WindowsApplication1.ServiceReference1.ReservePeriod501()
            Get
                Return Me.ReservePeriods501ArrayField
            End Get
            Set
                ' Replacing the array raises the event. Editing or swapping elements inside the
                ' existing array does not, because only the array reference is compared.
                If (Object.ReferenceEquals(Me.ReservePeriods501ArrayField, value) <> true) Then
                    Me.ReservePeriods501ArrayField = value
                    Me.RaisePropertyChanged("ReservePeriods501Array")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ThisIsMyFirstClaim() As Boolean
            Get
                Return Me.ThisIsMyFirstClaimField
            End Get
            Set
                ' ThisIsMyFirstClaim is a plain flag. The class does not relate it to
                ' ReservePeriods501Array or to any other member.
                If (Me.ThisIsMyFirstClaimField.Equals(value) <> true) Then
                    Me.ThisIsMyFirstClaimField = value
                    Me.RaisePropertyChanged("ThisIsMyFirstClaim")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdateMyBusinessPostalAddress() As Boolean
            Get
                Return Me.UpdateMyBusinessPostalAddressField
            End Get
            Set
                If (Me.UpdateMyBusinessPostalAddressField.Equals(value) <> true) Then
                    Me.UpdateMyBusinessPostalAddressField = value
                    Me.RaisePropertyChanged("UpdateMyBusinessPostalAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdateMyCreditBankAccount() As Boolean
            Get
                Return Me.UpdateMyCreditBankAccountField
            End Get
            Set
                ' The two Update flags are independent. Setting one never changes the other or its
                ' related address or account value.
                If (Me.UpdateMyCreditBankAccountField.Equals(value) <> true) Then
                    Me.UpdateMyCreditBankAccountField = value
                    Me.RaisePropertyChanged("UpdateMyCreditBankAccount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same notification contract as the other two classes. Handlers receive the Form501
        ''' instance as the sender.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds a new PropertyChangedEventArgs on each change. A misspelled name here would raise
        ''' a notice that no binding recognizes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
