' Defines the data-contract classes that carry downtime periods, lists of report requests and
' statement status reports between this application and a WCF service, all under one XML
' namespace. Each class keeps its values in private fields and exposes them through properties
' that the DataContractSerializer reads when sending and writes when receiving, so incoming data
' passes through the same setters that application code uses. Every data-member setter stores a
' value only when it counts as different from the current one, then raises PropertyChanged so
' bound controls can refresh. ReportRequestsList wraps an array of ReportRequest and
' StatementStatusReport wraps an array of ReportStatus, each alongside Business and ErrorInfo
' values; instances share no state and need no particular call order.
Option Strict On
Option Explicit On


Namespace ServiceReference1
    
    ''' <summary>
    ''' The DataContract Name and Namespace decide the element names on the wire, not the VB class
    ''' name. Renaming the class is therefore harmless, but changing either string stops it matching
    ''' what the service sends. Serializable also allows formatter-based serialization of the
    ''' fields, and DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DownTimePeriod", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class DownTimePeriod
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members found in incoming XML that match no DataMember here. Because the class
        ''' implements IExtensibleDataObject, they are written back out when the same object is
        ''' serialized again, so a round trip keeps elements this contract does not know.
        ''' NonSerialized only excludes it from formatter serialization under the Serializable
        ''' attribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization accept a stream that lacks this field,
        ''' leaving it at its default instead of failing. Every backing field in this file carries
        ''' the same attribute.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DownTimeDescriptionField As String
        
        ''' <summary>
        ''' A Date field defaults to Date.MinValue, which is what a caller reads when the start was
        ''' never set or not received; testing for that value is the only way to tell.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FromDateTimeField As Date
        
        ''' <summary>
        ''' Nothing ties this field to FromDateTimeField. The setters accept an end earlier than the
        ''' start, so code that compares the two must handle that case itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ToDateTimeField As Date
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids and designers, since the
        ''' extension payload is opaque.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data-member setters, this assigns directly, with no change check and
                ' no PropertyChanged, so handlers never hear about extension data arriving.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order or Name given, the element is named after the property, and data-contract
        ''' rules emit such members in alphabetical order. Without IsRequired, a missing element
        ''' simply leaves the field at its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DownTimeDescription() As String
            Get
                Return Me.DownTimeDescriptionField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Assigning a different String
                ' object with the same characters still stores it and raises the event; assigning
                ' the very same instance, or Nothing over Nothing, does nothing.
                If (Object.ReferenceEquals(Me.DownTimeDescriptionField, value) <> true) Then
                    Me.DownTimeDescriptionField = value
                    ' The name passed must match the property exactly, because bindings look the
                    ' property up by this string; a mismatch silently stops bound controls from
                    ' updating.
                    Me.RaisePropertyChanged("DownTimeDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FromDateTime() As Date
            Get
                Return Me.FromDateTimeField
            End Get
            Set
                ' Date.Equals compares only the tick count and ignores Kind. So assigning a Utc
                ' value with the same ticks as a stored Local value counts as no change: the field
                ' keeps its old Kind and no event fires.
                If (Me.FromDateTimeField.Equals(value) <> true) Then
                    Me.FromDateTimeField = value
                    Me.RaisePropertyChanged("FromDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ToDateTime() As Date
            Get
                Return Me.ToDateTimeField
            End Get
            Set
                If (Me.ToDateTimeField.Equals(value) <> true) Then
                    Me.ToDateTimeField = value
                    Me.RaisePropertyChanged("ToDateTime")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on the thread executing the setter. During deserialization no
        ''' handler can be attached yet, because nobody holds the object, so events raised then
        ''' reach no one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so setters call this
        ''' unconditionally. It is Protected so a derived class can raise notifications for its own
        ''' members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Groups an array of ReportRequest with a Business, an ErrorInfo and a Number under the
    ''' contract name ReportRequestsList; the wire names come from this attribute, not from the VB
    ''' identifiers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReportRequestsList", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ReportRequestsList
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This is the same round-trip store as in the other classes: unknown incoming members
        ''' collect here and are re-emitted the next time this instance is serialized.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessField As Business
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        ''' <summary>
        ''' The getter hands out this array itself, so a caller that edits its elements changes this
        ''' object without going through the setter and without any PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListOfReportRequestsField() As ReportRequest
        
        ''' <summary>
        ''' This field stays 0 when the element is absent; nothing in this class relates it to the
        ''' length of ListOfReportRequestsField.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Integer
        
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
                ' Only a different Business instance counts as a change. Editing properties of the
                ' current instance never passes through this setter, so nothing is raised here for
                ' it.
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
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListOfReportRequests() As ReportRequest()
            Get
                Return Me.ListOfReportRequestsField
            End Get
            Set
                ' Reassigning the same array after editing its elements counts as no change and
                ' raises nothing, so assign a new array to notify bindings. Assigning an empty
                ' array over Nothing does raise the event, since they are different references.
                If (Object.ReferenceEquals(Me.ListOfReportRequestsField, value) <> true) Then
                    Me.ListOfReportRequestsField = value
                    Me.RaisePropertyChanged("ListOfReportRequests")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Number() As Integer
            Get
                Return Me.NumberField
            End Get
            Set
                ' Integer.Equals compares values: setting 5 when 5 is stored raises nothing, while
                ' going from 5 to 6 raises one PropertyChanged for "Number".
                If (Me.NumberField.Equals(value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one request entry: its period, type, scope, purpose, status and identifiers. It
    ''' also carries its own ErrorInfo, separate from the ErrorInfo on an enclosing
    ''' ReportRequestsList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReportRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ReportRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        ''' <summary>
        ''' FromDatePeriodField and ToDatePeriodField are independent; no setter checks their order,
        ''' and either may remain Date.MinValue when its element is missing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FromDatePeriodField As Date
        
        ''' <summary>
        ''' This field is stored exactly as received or assigned, with no check on its content, and
        ''' stays Nothing when the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GviaOrGimlaField As String
        
        ''' <summary>
        ''' A Long holds 64-bit values, so identifiers beyond Integer's range fit; a missing element
        ''' leaves it 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdNumberField As Long
        
        ''' <summary>
        ''' This Number is independent of ReportRequestsList.Number, and nothing in this file keeps
        ''' the two in step.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PurposeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ScopeField As String
        
        ''' <summary>
        ''' Status is free text; nothing here limits it to a fixed set of values or normalizes case
        ''' or spacing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ToDatePeriodField As Date
        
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
        Public Property ErrorInfo() As ErrorInfo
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
        Public Property FromDatePeriod() As Date
            Get
                Return Me.FromDatePeriodField
            End Get
            Set
                ' As with every Date setter here, a value that differs only in Kind is treated as
                ' unchanged and is not stored.
                If (Me.FromDatePeriodField.Equals(value) <> true) Then
                    Me.FromDatePeriodField = value
                    Me.RaisePropertyChanged("FromDatePeriod")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GviaOrGimla() As String
            Get
                Return Me.GviaOrGimlaField
            End Get
            Set
                ' This is a reference comparison, as for all String setters in this file, so an
                ' equal but separately built string still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.GviaOrGimlaField, value) <> true) Then
                    Me.GviaOrGimlaField = value
                    Me.RaisePropertyChanged("GviaOrGimla")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdNumber() As Long
            Get
                Return Me.IdNumberField
            End Get
            Set
                ' Long.Equals compares values, so assigning 123 over 123 raises nothing, while any
                ' other value is stored and announced.
                If (Me.IdNumberField.Equals(value) <> true) Then
                    Me.IdNumberField = value
                    Me.RaisePropertyChanged("IdNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Number() As Integer
            Get
                Return Me.NumberField
            End Get
            Set
                If (Me.NumberField.Equals(value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Purpose() As String
            Get
                Return Me.PurposeField
            End Get
            Set
                ' Purpose, ReportType and Scope follow the same rule: identical text in a new
                ' String instance counts as a change.
                If (Object.ReferenceEquals(Me.PurposeField, value) <> true) Then
                    Me.PurposeField = value
                    Me.RaisePropertyChanged("Purpose")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportType() As String
            Get
                Return Me.ReportTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportTypeField, value) <> true) Then
                    Me.ReportTypeField = value
                    Me.RaisePropertyChanged("ReportType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Scope() As String
            Get
                Return Me.ScopeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ScopeField, value) <> true) Then
                    Me.ScopeField = value
                    Me.RaisePropertyChanged("Scope")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusField, value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ToDatePeriod() As Date
            Get
                Return Me.ToDatePeriodField
            End Get
            Set
                If (Me.ToDatePeriodField.Equals(value) <> true) Then
                    Me.ToDatePeriodField = value
                    Me.RaisePropertyChanged("ToDatePeriod")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a Business and an ErrorInfo with a FromDate–ToDate span, a StatusDate and an array of
    ''' ReportStatus entries, under the contract name StatementStatusReport.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StatementStatusReport", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class StatementStatusReport
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessField As Business
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FromDateField As Date
        
        ''' <summary>
        ''' This stays Nothing when the element is absent. A For Each over it would then throw
        ''' NullReferenceException, so callers must check for Nothing before iterating.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportStatusesField() As ReportStatus
        
        ''' <summary>
        ''' StatusDate is kept apart from the FromDate–ToDate span; no setter requires it to fall
        ''' inside that range.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ToDateField As Date
        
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
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FromDate() As Date
            Get
                Return Me.FromDateField
            End Get
            Set
                If (Me.FromDateField.Equals(value) <> true) Then
                    Me.FromDateField = value
                    Me.RaisePropertyChanged("FromDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportStatuses() As ReportStatus()
            Get
                Return Me.ReportStatusesField
            End Get
            Set
                ' Only a new array reference raises PropertyChanged; changing entries of the
                ' current array, or the ReportStatus objects inside it, goes unannounced here.
                If (Object.ReferenceEquals(Me.ReportStatusesField, value) <> true) Then
                    Me.ReportStatusesField = value
                    Me.RaisePropertyChanged("ReportStatuses")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatusDate() As Date
            Get
                Return Me.StatusDateField
            End Get
            Set
                ' A StatusDate that differs only in Kind from the stored one is ignored, so the
                ' stored Kind is whatever was first assigned with those ticks.
                If (Me.StatusDateField.Equals(value) <> true) Then
                    Me.StatusDateField = value
                    Me.RaisePropertyChanged("StatusDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ToDate() As Date
            Get
                Return Me.ToDateField
            End Get
            Set
                If (Me.ToDateField.Equals(value) <> true) Then
                    Me.ToDateField = value
                    Me.RaisePropertyChanged("ToDate")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one status line: a Short Code with its description, population and status codes
    ''' with descriptions, an ErrorInfo, and Index, Month, Year and Number integers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReportStatus", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ReportStatus
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Short covers -32768 to 32767, so an incoming value outside that range makes
        ''' deserialization fail instead of being stored.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeField As Short
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        ''' <summary>
        ''' Index is whatever the sender supplies; nothing here ties it to the entry's position in
        ''' StatementStatusReport.ReportStatuses.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndexField As Integer
        
        ''' <summary>
        ''' Month and Year are separate Integers with no range checks, so 0 or 13 is stored as
        ''' given. New Date(Year, 13, 1) would then throw ArgumentOutOfRangeException, so validate
        ''' before combining them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MonthField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportPopulationCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportPopulationDescriptionField As String
        
        ''' <summary>
        ''' The spelling ReportStstus is shared by the field, the property, the PropertyChanged name
        ''' and, through DataMember, the wire element. Changing it in any one place desynchronizes
        ''' bindings or the contract.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportStstusCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportStstusDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private YearField As Integer
        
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
        Public Property Code() As Short
            Get
                Return Me.CodeField
            End Get
            Set
                ' Short.Equals compares values, so only a numerically different Code is stored and
                ' announced.
                If (Me.CodeField.Equals(value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodeDescription() As String
            Get
                Return Me.CodeDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodeDescriptionField, value) <> true) Then
                    Me.CodeDescriptionField = value
                    Me.RaisePropertyChanged("CodeDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As ErrorInfo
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
        Public Property Index() As Integer
            Get
                Return Me.IndexField
            End Get
            Set
                ' Only a numerically different Index raises PropertyChanged; reassigning the same
                ' number is silent.
                If (Me.IndexField.Equals(value) <> true) Then
                    Me.IndexField = value
                    Me.RaisePropertyChanged("Index")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Month() As Integer
            Get
                Return Me.MonthField
            End Get
            Set
                ' Any Integer passes here, including values outside 1–12; only equality with the
                ' stored value is tested.
                If (Me.MonthField.Equals(value) <> true) Then
                    Me.MonthField = value
                    Me.RaisePropertyChanged("Month")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Number() As Integer
            Get
                Return Me.NumberField
            End Get
            Set
                If (Me.NumberField.Equals(value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportPopulationCode() As String
            Get
                Return Me.ReportPopulationCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportPopulationCodeField, value) <> true) Then
                    Me.ReportPopulationCodeField = value
                    Me.RaisePropertyChanged("ReportPopulationCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportPopulationDescription() As String
            Get
                Return Me.ReportPopulationDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportPopulationDescriptionField, value) <> true) Then
                    Me.ReportPopulationDescriptionField = value
                    Me.RaisePropertyChanged("ReportPopulationDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportStstusCode() As String
            Get
                Return Me.ReportStstusCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportStstusCodeField, value) <> true) Then
                    Me.ReportStstusCodeField = value
                    ' This string must keep the same ReportStstus spelling as the property, or
                    ' bindings to ReportStstusCode stop refreshing.
                    Me.RaisePropertyChanged("ReportStstusCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportStstusDescription() As String
            Get
                Return Me.ReportStstusDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportStstusDescriptionField, value) <> true) Then
                    Me.ReportStstusDescriptionField = value
                    ' The description and its code are set separately, so a handler may observe
                    ' one updated before the other.
                    Me.RaisePropertyChanged("ReportStstusDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Year() As Integer
            Get
                Return Me.YearField
            End Get
            Set
                ' Year, like Month, is accepted without range checks; for example, 0 is stored and
                ' later fails if used to build a Date.
                If (Me.YearField.Equals(value) <> true) Then
                    Me.YearField = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is identical to the other classes' helper: it builds new PropertyChangedEventArgs
        ''' for each call and does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
