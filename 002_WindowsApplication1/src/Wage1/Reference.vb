' Defines serializable data contracts. Results carries an error flag, a string identifier and an
' array of Message records; Message is a flat record of string and numeric fields.
' DeleteOnDemandObj, Feedback, Feedback_New and Pool each wrap one or two KeyValue arrays. Every
' class works the same way: each private backing field is exposed through a public property marked
' as a data member, which the contract serializer reads and writes. Each setter stores the new
' value and raises PropertyChanged only when it differs from the old one. Each class also keeps an
' ExtensionData slot, so unknown elements survive a read-then-write round trip.
Option Strict On
Option Explicit On


Namespace Wage1
    
    ''' <summary>
    ''' The DataContract Name and namespace set the wire identity, so renaming the VB class leaves
    ''' the XML unchanged. The namespace literal is split with &amp; _ and joins back into one
    ''' string, so edits must keep the pieces exactly contiguous. Serializable also lets field-based
    ''' formatters handle the type, and DebuggerStepThrough makes the debugger step over its
    ''' members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Results", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.W"& _ 
        "ageReporting"),  _
     Serializable()>  _
    Public Class Results
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the contract serializer read from incoming data that match no member of
        ''' this class, so they can be written back unchanged. NonSerialized keeps this field out of
        ''' field-based serialization, so that path drops the unknown data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field;
        ''' the flag then keeps its default of False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorFoundField As Boolean
        
        ''' <summary>
        ''' Nothing until assigned. The setter stores the caller's array itself, so the caller and
        ''' this object share one array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessagesField() As Message
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportingIdField As String
        
        ''' <summary>
        ''' Browsable(false) hides this member from property grids. Unlike the other setters, this
        ''' one raises no PropertyChanged, because the serializer fills it as bookkeeping rather
        ''' than as data.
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
        Public Property ErrorFound() As Boolean
            Get
                Return Me.ErrorFoundField
            End Get
            Set
                ' Boolean Equals compares values. On a fresh object ErrorFound is False, so
                ' assigning False raises nothing; assigning True stores it and raises one
                ' "ErrorFound" event.
                If (Me.ErrorFoundField.Equals(value) <> true) Then
                    Me.ErrorFoundField = value
                    ' This literal must match the property name exactly, because binding listeners
                    ' look the property up by this string. Renaming the property without updating
                    ' it silently breaks those listeners.
                    Me.RaisePropertyChanged("ErrorFound")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name argument, the element name on the wire is the property name, so renaming
        ''' this property changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Messages() As Message()
            Get
                Return Me.MessagesField
            End Get
            Set
                ' ReferenceEquals compares identity, not contents. Assigning the same array raises
                ' nothing, and assigning a different array with identical elements still raises
                ' "Messages". Replacing an element inside the current array raises nothing,
                ' because this setter never runs.
                If (Object.ReferenceEquals(Me.MessagesField, value) <> true) Then
                    Me.MessagesField = value
                    Me.RaisePropertyChanged("Messages")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportingId() As String
            Get
                Return Me.ReportingIdField
            End Get
            Set
                ' For strings, identity comparison means an equal string held in a different
                ' instance, such as one built by concatenation at runtime, still counts as a
                ' change and raises the event. Going from Nothing to Nothing raises nothing.
                If (Object.ReferenceEquals(Me.ReportingIdField, value) <> true) Then
                    Me.ReportingIdField = value
                    Me.RaisePropertyChanged("ReportingId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously inside the setter, after the field has been stored, so a
        ''' handler that reads the property sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can raise the same event. RaiseEvent does nothing when no
        ''' handler is attached, so no check for subscribers is needed here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A record with twelve string members and two numeric ones. Strings default to Nothing, while
    ''' Line and Number default to 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Message", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.Wa"& _ 
        "geReporting"),  _
     Serializable()>  _
    Public Class Message
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in Results: it keeps unmatched incoming elements for round trips, and
        ''' field-based serialization skips it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CIDMeaningField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmployerNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FUField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FactoryNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As String
        
        ''' <summary>
        ''' Line and Number are value types. When incoming data omits them they stay 0, which cannot
        ''' be told apart from a sender that explicitly sent 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LineField As Integer
        
        ''' <summary>
        ''' Month and Year are plain strings, so nothing here checks their range or format; whatever
        ''' the sender supplies passes straight through.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MonthField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuggestionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WorkerNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private YearField As String
        
        ''' <summary>
        ''' Not browsable and raises no change event, matching ExtensionData in the other classes.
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
        Public Property CID() As String
            Get
                Return Me.CIDField
            End Get
            Set
                ' All string setters in this class use identity comparison, so the same rules as
                ' Results.ReportingId apply to each of them.
                If (Object.ReferenceEquals(Me.CIDField, value) <> true) Then
                    Me.CIDField = value
                    Me.RaisePropertyChanged("CID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CIDMeaning() As String
            Get
                Return Me.CIDMeaningField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CIDMeaningField, value) <> true) Then
                    Me.CIDMeaningField = value
                    Me.RaisePropertyChanged("CIDMeaning")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmployerName() As String
            Get
                Return Me.EmployerNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmployerNameField, value) <> true) Then
                    Me.EmployerNameField = value
                    Me.RaisePropertyChanged("EmployerName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FU() As String
            Get
                Return Me.FUField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FUField, value) <> true) Then
                    Me.FUField = value
                    Me.RaisePropertyChanged("FU")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FactoryNumber() As String
            Get
                Return Me.FactoryNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FactoryNumberField, value) <> true) Then
                    Me.FactoryNumberField = value
                    Me.RaisePropertyChanged("FactoryNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.IdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdField, value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Line() As Integer
            Get
                Return Me.LineField
            End Get
            Set
                ' Integer Equals compares values. Going from 0 to 12 raises "Line" once, and
                ' assigning 12 again raises nothing.
                If (Me.LineField.Equals(value) <> true) Then
                    Me.LineField = value
                    Me.RaisePropertyChanged("Line")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Month() As String
            Get
                Return Me.MonthField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MonthField, value) <> true) Then
                    Me.MonthField = value
                    Me.RaisePropertyChanged("Month")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Number() As Long
            Get
                Return Me.NumberField
            End Get
            Set
                ' Long Equals compares values, so only a different number raises "Number"; for
                ' example, going from 0 to 0 raises nothing.
                If (Me.NumberField.Equals(value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Suggestion() As String
            Get
                Return Me.SuggestionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SuggestionField, value) <> true) Then
                    Me.SuggestionField = value
                    Me.RaisePropertyChanged("Suggestion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Text() As String
            Get
                Return Me.TextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TextField, value) <> true) Then
                    Me.TextField = value
                    ' The event name "Text" is passed as a literal and is not derived from the
                    ' property, so both must be renamed together.
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.ValueField
            End Get
            Set
                ' VB names are case-insensitive, so inside this setter the lowercase value is the
                ' setter's implicit parameter, not this Value property. The assignment stores the
                ' incoming argument rather than reading the property back.
                If (Object.ReferenceEquals(Me.ValueField, value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WorkerNumber() As String
            Get
                Return Me.WorkerNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WorkerNumberField, value) <> true) Then
                    Me.WorkerNumberField = value
                    Me.RaisePropertyChanged("WorkerNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Year() As String
            Get
                Return Me.YearField
            End Get
            Set
                If (Object.ReferenceEquals(Me.YearField, value) <> true) Then
                    Me.YearField = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only by the setters above, never by the serializer directly. It still fires
        ''' during deserialization if a handler is already attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Identical to the helper in Results; each class keeps its own event, so handlers attach
        ''' per instance.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries two independent KeyValue arrays, MetaData and Request. Nothing here relates one
    ''' array to the other or checks their lengths.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeleteOnDemandObj", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL"& _ 
        ".ILG.WCF.WageReporting"),  _
     Serializable()>  _
    Public Class DeleteOnDemandObj
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to Nothing, and field-based deserialization tolerates its absence because of
        ''' OptionalField.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MetaDataField() As KeyValue
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RequestField() As KeyValue
        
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
        ''' The wire element is "MetaData" with a capital D, while Pool uses "Metadata". XML element
        ''' names are case-sensitive, so data for one cannot be read through the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MetaData() As KeyValue()
            Get
                Return Me.MetaDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MetaDataField, value) <> true) Then
                    Me.MetaDataField = value
                    Me.RaisePropertyChanged("MetaData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Request() As KeyValue()
            Get
                Return Me.RequestField
            End Get
            Set
                ' Identity comparison again: reassigning the same Request array raises nothing,
                ' even if its elements changed in between.
                If (Object.ReferenceEquals(Me.RequestField, value) <> true) Then
                    Me.RequestField = value
                    Me.RaisePropertyChanged("Request")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds only a Request array. Because its contract name is "Feedback", the serializer treats
    ''' it as a separate type from Feedback_New, even though Feedback_New extends the same shape
    ''' with MetaData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Feedback", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.W"& _ 
        "ageReporting"),  _
     Serializable()>  _
    Public Class Feedback
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing until assigned. Elements are stored by the caller's array reference, not copied
        ''' one by one here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RequestField() As KeyValue
        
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
        Public Property Request() As KeyValue()
            Get
                Return Me.RequestField
            End Get
            Set
                ' A new array instance, even an empty one, raises "Request"; assigning Nothing
                ' when the field is already Nothing raises nothing.
                If (Object.ReferenceEquals(Me.RequestField, value) <> true) Then
                    Me.RequestField = value
                    Me.RaisePropertyChanged("Request")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same members as DeleteOnDemandObj, but its contract name "Feedback_New" gives it a
    ''' distinct wire identity, so the two are not interchangeable on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Feedback_New", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.W"& _ 
        "CF.WageReporting"),  _
     Serializable()>  _
    Public Class Feedback_New
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField means a field-based stream without MetaData leaves this array as Nothing
        ''' rather than failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MetaDataField() As KeyValue
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RequestField() As KeyValue
        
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
        Public Property MetaData() As KeyValue()
            Get
                Return Me.MetaDataField
            End Get
            Set
                ' Identity test: swapping in a copy of the current array still raises "MetaData",
                ' so listeners may see events even when the contents are equal.
                If (Object.ReferenceEquals(Me.MetaDataField, value) <> true) Then
                    Me.MetaDataField = value
                    Me.RaisePropertyChanged("MetaData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Request() As KeyValue()
            Get
                Return Me.RequestField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RequestField, value) <> true) Then
                    Me.RequestField = value
                    Me.RaisePropertyChanged("Request")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Wraps Data and Metadata arrays of KeyValue. Like the other classes it only stores them; no
    ''' code here reads their contents.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Pool", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.ILG.WCF.Wa"& _ 
        "geReporting"),  _
     Serializable()>  _
    Public Class Pool
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to Nothing; callers reading Data must handle a missing array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField() As KeyValue
        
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
        
        ''' <summary>
        ''' Data is a reserved-looking name only in some languages; in VB it is an ordinary
        ''' identifier, and the wire element is "Data".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Data() As KeyValue()
            Get
                Return Me.DataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Spelled "Metadata" with a lowercase d, unlike the MetaData members elsewhere. Because
        ''' serialization matches names case-sensitively, changing the casing changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Metadata() As KeyValue()
            Get
                Return Me.MetadataField
            End Get
            Set
                ' Same identity rule as the other array setters: mutating the array in place
                ' raises no event.
                If (Object.ReferenceEquals(Me.MetadataField, value) <> true) Then
                    Me.MetadataField = value
                    Me.RaisePropertyChanged("Metadata")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers see the Pool instance as sender, and the changed member's name in the event
            ' arguments.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
