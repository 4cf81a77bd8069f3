' Defines serializable data-transfer classes for a claim form, its reserve periods and a wage
' report, which are exchanged with a remote service through the data contract serializer.
' Form501New is the root object: it holds an array of ReservePeriod501 entries and a Wage, and
' Wage in turn holds arrays of Salary records and KeyValue metadata pairs. Every class follows the
' same pattern: a private backing field for each member, a property setter that stores a new value
' and raises PropertyChanged only when the value differs, and an ExtensionData slot that keeps
' unknown incoming members so they can be sent back. The classes hold no logic beyond this, so any
' validation or consistency between fields is left to the code that fills them in.
Option Strict On
Option Explicit On


Namespace ServiceReference1
    
    ''' <summary>
    ''' Describes one reserve period in a Form501New claim: its date range, day count, amounts and
    ''' the enum values that classify it. The DataContract name and namespace must match what the
    ''' service expects, or its members will not bind during deserialization. DebuggerStepThrough
    ''' makes the debugger step over these accessors, and Serializable also allows binary
    ''' serialization of the same fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReservePeriod501", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BS"& _ 
        "ervices"),  _
     System.SerializableAttribute()>  _
    Public Class ReservePeriod501
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members that arrived in incoming data but have no matching property here, so that
        ''' a later send writes them back unchanged. It is marked NonSerialized so binary
        ''' serialization skips it; only the data contract serializer uses it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field and
        ''' leave it at its default, which is the enum's zero value here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClaimType501EnumField As ClaimType501Enum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstimateClaimAmountField As Integer
        
        ''' <summary>
        ''' Left unset, this Date keeps the default Date value, year 1 at midnight, not Nothing,
        ''' because Date is a value type.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FromPeriodDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndexField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PeriodDaysField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReserveServiceType501EnumField As ReserveServiceType501Enum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Resolution501EnumField As Resolution501Enum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ToPeriodDateField As Date
        
        ''' <summary>
        ''' Browsable(False) hides this member from designer property grids. Unlike the data
        ''' properties, its setter assigns directly and raises no PropertyChanged event.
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
        ''' With no Name given, DataMember uses the property name as the element name, and with no
        ''' Order the serializer writes members in alphabetical order, so renaming a property
        ''' changes both the wire name and the position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClaimType501Enum() As ClaimType501Enum
            Get
                Return Me.ClaimType501EnumField
            End Get
            Set
                ' Value-type members are compared with Equals, so assigning the value already held
                ' is a no-op and raises no event.
                If (Me.ClaimType501EnumField.Equals(value) = false) Then
                    Me.ClaimType501EnumField = value
                    Me.RaisePropertyChanged("ClaimType501Enum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                ' ErrorInfo is a reference type, so the check is identity: handing in a different
                ' object with identical contents still counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) = false) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstimateClaimAmount() As Integer
            Get
                Return Me.EstimateClaimAmountField
            End Get
            Set
                ' For example, with EstimateClaimAmount at 0, setting 500 stores it and raises
                ' PropertyChanged("EstimateClaimAmount"); setting 500 again does nothing.
                If (Me.EstimateClaimAmountField.Equals(value) = false) Then
                    Me.EstimateClaimAmountField = value
                    Me.RaisePropertyChanged("EstimateClaimAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FromPeriodDate() As Date
            Get
                Return Me.FromPeriodDateField
            End Get
            Set
                ' Date.Equals compares the tick count only, so a value with the same ticks but a
                ' different Kind is treated as unchanged and is not stored.
                If (Me.FromPeriodDateField.Equals(value) = false) Then
                    Me.FromPeriodDateField = value
                    Me.RaisePropertyChanged("FromPeriodDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Index() As Integer
            Get
                Return Me.IndexField
            End Get
            Set
                ' Index is an ordinary stored number; nothing here keeps it in step with the
                ' entry's position in Form501New.ReservePeriods501Array.
                If (Me.IndexField.Equals(value) = false) Then
                    Me.IndexField = value
                    Me.RaisePropertyChanged("Index")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PeriodDays() As Integer
            Get
                Return Me.PeriodDaysField
            End Get
            Set
                ' PeriodDays is stored as given; no code here derives it from FromPeriodDate and
                ' ToPeriodDate or checks it against them.
                If (Me.PeriodDaysField.Equals(value) = false) Then
                    Me.PeriodDaysField = value
                    Me.RaisePropertyChanged("PeriodDays")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReserveServiceType501Enum() As ReserveServiceType501Enum
            Get
                Return Me.ReserveServiceType501EnumField
            End Get
            Set
                ' Same compare-then-notify rule as the other enum members: no event when the
                ' assigned value equals the current one.
                If (Me.ReserveServiceType501EnumField.Equals(value) = false) Then
                    Me.ReserveServiceType501EnumField = value
                    Me.RaisePropertyChanged("ReserveServiceType501Enum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Resolution501Enum() As Resolution501Enum
            Get
                Return Me.Resolution501EnumField
            End Get
            Set
                If (Me.Resolution501EnumField.Equals(value) = false) Then
                    Me.Resolution501EnumField = value
                    Me.RaisePropertyChanged("Resolution501Enum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ToPeriodDate() As Date
            Get
                Return Me.ToPeriodDateField
            End Get
            Set
                ' Storing the field before raising the event means handlers that read ToPeriodDate
                ' already see the new value.
                If (Me.ToPeriodDateField.Equals(value) = false) Then
                    Me.ToPeriodDateField = value
                    Me.RaisePropertyChanged("ToPeriodDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A listener, such as a data-binding source, subscribes here to learn when a data property
        ''' changes. Deserialization can fill the backing fields without going through the setters,
        ''' in which case no event is raised.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so no Nothing check is needed. The
        ''' name passed in must match the property name exactly, because bindings look the property
        ''' up by that string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously on the thread that called the setter, before the setter
            ' returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The root claim object sent to the service. It groups applicant, address and bank details,
    ''' the reserve periods, a wage report and several option flags. It shares the data contract
    ''' namespace of ReservePeriod501, so both belong to the same contract.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form501New", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BS"& _ 
        "ervices"),  _
     System.SerializableAttribute()>  _
    Public Class Form501New
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every member is OptionalField, so older binary streams without it still deserialize,
        ''' with reference members left as Nothing and Booleans left False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessPostalAddressField As Address
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckSumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CitizenField As Citizen
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditBankAccountField As BankAccount
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoNotCalcForMeEstimateClaimAmountField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Form100WageField As Wage
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FormNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImprobabilityExplanationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KinshipField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDataField As ReportData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As Reporter
        
        ''' <summary>
        ''' The array may be Nothing, empty or hold any number of entries; this class puts no bounds
        ''' on its length or contents.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReservePeriods501ArrayField() As ReservePeriod501
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ThisIsMyFirstClaimField As Boolean
        
        ''' <summary>
        ''' These Boolean flags default to False, so a flag that is not set is sent as False, not
        ''' omitted.
        ''' </summary>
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
        Public Property BusinessPostalAddress() As Address
            Get
                Return Me.BusinessPostalAddressField
            End Get
            Set
                ' Object-typed members notify on identity change only: editing fields inside the
                ' current Address instance raises no event here, although Address itself may raise
                ' its own.
                If (Object.ReferenceEquals(Me.BusinessPostalAddressField, value) = false) Then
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
                ' For strings, ReferenceEquals means that two equal texts held in separate
                ' instances still count as a change; for example, replacing "abc" with a newly
                ' built "abc" raises PropertyChanged("CheckSum"). Nothing here computes or checks
                ' the checksum.
                If (Object.ReferenceEquals(Me.CheckSumField, value) = false) Then
                    Me.CheckSumField = value
                    Me.RaisePropertyChanged("CheckSum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Citizen() As Citizen
            Get
                Return Me.CitizenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CitizenField, value) = false) Then
                    Me.CitizenField = value
                    Me.RaisePropertyChanged("Citizen")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditBankAccount() As BankAccount
            Get
                Return Me.CreditBankAccountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditBankAccountField, value) = false) Then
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
                ' Changing False to True raises
                ' PropertyChanged("DoNotCalcForMeEstimateClaimAmount"); assigning True again is
                ' ignored.
                If (Me.DoNotCalcForMeEstimateClaimAmountField.Equals(value) = false) Then
                    Me.DoNotCalcForMeEstimateClaimAmountField = value
                    Me.RaisePropertyChanged("DoNotCalcForMeEstimateClaimAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) = false) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Form100Wage() As Wage
            Get
                Return Me.Form100WageField
            End Get
            Set
                ' Assigning Nothing over an existing Wage counts as a change and raises the event,
                ' and so does the reverse.
                If (Object.ReferenceEquals(Me.Form100WageField, value) = false) Then
                    Me.Form100WageField = value
                    Me.RaisePropertyChanged("Form100Wage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FormName() As String
            Get
                Return Me.FormNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FormNameField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.ImprobabilityExplanationField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.KinshipField, value) = false) Then
                    Me.KinshipField = value
                    Me.RaisePropertyChanged("Kinship")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportData() As ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportDataField, value) = false) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReporterField, value) = false) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The property exposes the array itself, not a copy, so callers can change its elements
        ''' directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReservePeriods501Array() As ReservePeriod501()
            Get
                Return Me.ReservePeriods501ArrayField
            End Get
            Set
                ' Replacing an element inside the current array keeps the same array reference, so
                ' no event fires; only assigning a different array, or Nothing, raises
                ' PropertyChanged("ReservePeriods501Array").
                If (Object.ReferenceEquals(Me.ReservePeriods501ArrayField, value) = false) Then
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
                ' Same Boolean rule as the other flags: notify only when the stored value flips.
                If (Me.ThisIsMyFirstClaimField.Equals(value) = false) Then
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
                If (Me.UpdateMyBusinessPostalAddressField.Equals(value) = false) Then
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
                If (Me.UpdateMyCreditBankAccountField.Equals(value) = false) Then
                    Me.UpdateMyCreditBankAccountField = value
                    Me.RaisePropertyChanged("UpdateMyCreditBankAccount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' One event serves all properties of this object; handlers tell changes apart by the
        ''' PropertyName in the event arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created on each raise, even when handlers only
            ' compare the name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A wage report made of raw Salary records plus KeyValue metadata. Its data contract namespace
    ''' differs from the form classes, so it has to stay exactly as declared for
    ''' Form501New.Form100Wage to deserialize.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Wage", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.WageReporting"& _ 
        ""),  _
     System.SerializableAttribute()>  _
    Public Class Wage
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each Salary carries a single Record string; no parsing or structure is applied to it
        ''' here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField() As Salary
        
        ''' <summary>
        ''' Metadata is a plain array of pairs, so duplicate or missing keys are possible and
        ''' lookups must scan it.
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
                ' As with the other arrays, changing elements in place raises no event; only
                ' assigning a new array reference does.
                If (Object.ReferenceEquals(Me.DataField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.MetadataField, value) = false) Then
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
    ''' Wraps one string record in the wage report. Having only one member keeps it minimal, but it
    ''' still carries ExtensionData so unknown fields sent by the service survive a round trip.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Salary", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.WageReporting"& _ 
        ""),  _
     System.SerializableAttribute()>  _
    Public Class Salary
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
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
                ' An empty string and Nothing are different references, so switching between them
                ' raises PropertyChanged("Record").
                If (Object.ReferenceEquals(Me.RecordField, value) = false) Then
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
    ''' A single string pair used in the Wage.Metadata list. Both parts are optional and may be
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="KeyValue", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.WageReporting"& _ 
        ""),  _
     System.SerializableAttribute()>  _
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
        
        ''' <summary>
        ''' Nothing here requires Key to be non-empty or unique within the metadata array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Key() As String
            Get
                Return Me.KeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KeyField, value) = false) Then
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
                ' Inside this setter, value means the implicit setter parameter, not the Value
                ' property, because the parameter shadows the member name in VB's case-insensitive
                ' lookup; the comparison therefore tests the old field against the incoming
                ' string.
                If (Object.ReferenceEquals(Me.ValueField, value) = false) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise the notification for members it adds itself.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
