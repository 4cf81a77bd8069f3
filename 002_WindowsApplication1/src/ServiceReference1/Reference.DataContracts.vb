Option Strict On
Option Explicit On


Namespace ServiceReference1
    
    ''' <summary>
    ''' Outcome attached to every object the service returns. Exists tells of an error and
    ''' CautionExist of a warning; the texts say what and how to mend it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ErrorInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ErrorInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps field-based formatters that honour SerializableAttribute from
        ''' writing this store. On that path any unknown elements the service sent are dropped. The
        ''' DataContractSerializer reaches the same store through the ExtensionData property
        ''' instead: it fills it when reading a message and writes it back out when the object is
        ''' sent again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that has no entry for this
        ''' member; the field is then left as Nothing instead of the read failing. The text goes
        ''' with CautionExistField: the flag says whether there is a warning, and this string says
        ''' what it is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CautionDescriptionField As String
        
        ''' <summary>
        ''' Defaults to False and stays False when the message leaves the element out.
        ''' btnGetRequestsList_Click tests only Exists, so a warning flagged here on its own lets
        ''' the call sequence go on.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CautionExistField As Boolean
        
        ''' <summary>
        ''' Holds the text of the error itself. When Exists is True the form passes the whole
        ''' ErrorInfo to DisplayErrorInfo and does not read this member directly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        ''' <summary>
        ''' Date is a value type, so a missing element leaves Date.MinValue here rather than
        ''' Nothing. The only way to spot "no time sent" is to compare with Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorDateTimeField As Date
        
        ''' <summary>
        ''' The default False reads as "no error". An ErrorInfo created with New and never filled
        ''' therefore never stops the sequence of checks in btnGetRequestsList_Click.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExistsField As Boolean
        
        ''' <summary>
        ''' Id is a String while Number below is an Integer. The class keeps no link between the
        ''' two, and setting one never touches the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As String
        
        ''' <summary>
        ''' Integer, so an absent element reads as 0. A 0 here cannot be told apart from a real code
        ''' 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Integer
        
        ''' <summary>
        ''' Free text with no fixed set of values; the setter compares only by reference, so any
        ''' string is stored.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SourceField As String
        
        ''' <summary>
        ''' Nothing until the message carries a value. VB's &amp; operator treats Nothing as an
        ''' empty string, so it can be joined to other text without a check.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuggestedSolutionField As String
        
        ''' <summary>
        ''' Holds one String, not a list. Several system errors, if the service sends them, arrive
        ''' packed into this single text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SystemErrorsField As String
        
        ''' <summary>
        ''' Browsable(False) hides this member from the designer's property grid and from tools that
        ''' honour the attribute. It has no DataMember: the DataContractSerializer reaches it
        ''' through IExtensibleDataObject, not as an element of its own.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Hands back the stored object as it is. On an instance made with New it is
                ' Nothing, because nothing in this class ever assigns it.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every DataMember setter in the class, this one has no equality test and
                ' raises no PropertyChanged. Binding code never sees this member change.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sets no Name and no Order, so the element takes the property's name. Members
        ''' are written in alphabetical order, whatever their order in this class:
        ''' CautionDescription comes before CautionExist because "D" sorts before "E".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CautionDescription() As String
            Get
                ' Returns the field directly; Nothing is not turned into an empty string.
                Return Me.CautionDescriptionField
            End Get
            Set
                ' Strings are compared by reference, not by text. A second string with the same
                ' characters, built separately at run time, counts as a change and raises the
                ' event again. Assigning the very same instance, or Nothing over Nothing, does
                ' not.
                If (Object.ReferenceEquals(Me.CautionDescriptionField, value) <> true) Then
                    Me.CautionDescriptionField = value
                    ' The field is stored before the event fires, so a handler that reads
                    ' CautionDescription sees the new text.
                    Me.RaisePropertyChanged("CautionDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CautionExist() As Boolean
            Get
                Return Me.CautionExistField
            End Get
            Set
                ' Boolean.Equals compares values, so setting CautionExist to the value it already
                ' holds does nothing and raises no event.
                If (Me.CautionExistField.Equals(value) <> true) Then
                    Me.CautionExistField = value
                    Me.RaisePropertyChanged("CautionExist")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                ' Plain read of the stored text; the error text is neither formatted nor trimmed
                ' here.
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorDateTime() As Date
            Get
                Return Me.ErrorDateTimeField
            End Get
            Set
                ' Date.Equals compares only ticks and ignores Kind. A Local and a Utc value with
                ' the same ticks count as equal, so the new value's Kind is not stored and no
                ' event fires.
                If (Me.ErrorDateTimeField.Equals(value) <> true) Then
                    Me.ErrorDateTimeField = value
                    Me.RaisePropertyChanged("ErrorDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Exists() As Boolean
            Get
                ' The form reads this after CheckBTLUser, CheckReporter2 and CheckBusiness2, and
                ' on the first list GetRequestsList returns. A True there ends the sequence
                ' through Exit Try, and the Finally block still restores the cursor.
                Return Me.ExistsField
            End Get
            Set
                ' An event is raised only when the flag actually flips. A binding that watches
                ' Exists gets one event per setter call that changes the state.
                If (Me.ExistsField.Equals(value) <> true) Then
                    Me.ExistsField = value
                    Me.RaisePropertyChanged("Exists")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Id() As String
            Get
                ' Returns the Id string as stored; no parsing to a number happens here.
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
        Public Property Number() As Integer
            Get
                Return Me.NumberField
            End Get
            Set
                ' Integer.Equals is a plain value compare. The setter checks no range, so negative
                ' numbers are stored as well.
                If (Me.NumberField.Equals(value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Source() As String
            Get
                ' Returns Source unchanged; the class does not fill it from Number or Id.
                Return Me.SourceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SourceField, value) <> true) Then
                    Me.SourceField = value
                    Me.RaisePropertyChanged("Source")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SuggestedSolution() As String
            Get
                Return Me.SuggestedSolutionField
            End Get
            Set
                ' Compared by reference like every String member of the class. Two equal texts
                ' from separate messages still count as a change.
                If (Object.ReferenceEquals(Me.SuggestedSolutionField, value) <> true) Then
                    Me.SuggestedSolutionField = value
                    Me.RaisePropertyChanged("SuggestedSolution")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SystemErrors() As String
            Get
                Return Me.SystemErrorsField
            End Get
            Set
                ' Like the other String setters: Nothing over Nothing is skipped, and any other
                ' new instance is stored and announced.
                If (Object.ReferenceEquals(Me.SystemErrorsField, value) <> true) Then
                    Me.SystemErrorsField = value
                    Me.RaisePropertyChanged("SystemErrors")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously inside the setter, on whatever thread made the assignment. A
        ''' handler that throws makes the property assignment itself throw, after the field has
        ''' already changed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected rather than Private, so a subclass can raise the event for members of its own.
        ''' Each call builds a new PropertyChangedEventArgs that carries the name exactly as the
        ''' setter spells it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' VB's RaiseEvent does nothing when no handler is attached. An object being filled by
            ' the serializer has no subscribers yet, so its setters raise nothing anyone observes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Software user sent with every call; CheckBTLUser returns it with ErrorInfo filled.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BTLUser", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class BTLUser
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' btnGetRequestsList_Click swaps its local user for the object CheckBTLUser returns and
        ''' passes that object to every later call. Elements the service added that this contract
        ''' does not name are kept in this store and sent back with each of those calls.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' btnGetRequestsList_Click sends an empty string here. To the serializer, "" and Nothing
        ''' differ: an empty string becomes an empty element, while Nothing becomes an element
        ''' marked nil.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckSumField As String
        
        ''' <summary>
        ''' CompanySoftwareName and the three Software members below carry the same four values that
        ''' ReportedSoftware holds. Filling one of these classes does not fill the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanySoftwareNameField As String
        
        ''' <summary>
        ''' The service fills this in the object it returns. On the BTLUser the form builds it stays
        ''' Nothing, so ErrorInfo.Exists means something only on the returned object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' Defaults to False. btnGetRequestsList_Click copies the form's IsProduction into it
        ''' before calling CheckBTLUser.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsProductionField As Boolean
        
        ''' <summary>
        ''' LoginId, LoginName and Password are three separate strings. The form sets all three
        ''' before the check call, and the setters compare each only by reference.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LoginIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LoginNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        ''' <summary>
        ''' One of the four software identifiers the form sets before CheckBTLUser, alongside
        ''' SoftwareDescription, SoftwareVersion and CompanySoftwareName.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoftwareCodeIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoftwareDescriptionField As String
        
        ''' <summary>
        ''' The form fills this from ConstAppVersion. It is a String, so the value travels as text
        ''' and is never compared numerically here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoftwareVersionField As String
        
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
        Public Property CompanySoftwareName() As String
            Get
                Return Me.CompanySoftwareNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanySoftwareNameField, value) <> true) Then
                    Me.CompanySoftwareNameField = value
                    Me.RaisePropertyChanged("CompanySoftwareName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a nested ErrorInfo. Replacing it with a different ErrorInfo instance raises
        ''' "ErrorInfo" here, but changing Exists inside the current one raises only on that inner
        ''' object's own PropertyChanged. Nothing is forwarded to this object's subscribers.
        ''' </summary>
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
        
        ''' <summary>
        ''' After CheckBTLUser the form reads this flag from the returned object. It is the
        ''' service's value, not the one set locally, that picks how NotebookId is filled in
        ''' btnGetRequestsList_Click.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsProduction() As Boolean
            Get
                Return Me.IsProductionField
            End Get
            Set
                ' Assigning the value it already has, as the form does with every field before the
                ' first call, leaves the object untouched and silent.
                If (Me.IsProductionField.Equals(value) <> true) Then
                    Me.IsProductionField = value
                    Me.RaisePropertyChanged("IsProduction")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LoginId() As String
            Get
                Return Me.LoginIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LoginIdField, value) <> true) Then
                    Me.LoginIdField = value
                    Me.RaisePropertyChanged("LoginId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LoginName() As String
            Get
                Return Me.LoginNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LoginNameField, value) <> true) Then
                    Me.LoginNameField = value
                    Me.RaisePropertyChanged("LoginName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SoftwareCodeId() As String
            Get
                Return Me.SoftwareCodeIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoftwareCodeIdField, value) <> true) Then
                    Me.SoftwareCodeIdField = value
                    Me.RaisePropertyChanged("SoftwareCodeId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SoftwareDescription() As String
            Get
                Return Me.SoftwareDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoftwareDescriptionField, value) <> true) Then
                    Me.SoftwareDescriptionField = value
                    Me.RaisePropertyChanged("SoftwareDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SoftwareVersion() As String
            Get
                Return Me.SoftwareVersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoftwareVersionField, value) <> true) Then
                    Me.SoftwareVersionField = value
                    Me.RaisePropertyChanged("SoftwareVersion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each BTLUser has its own event; a subscriber to one user hears nothing from the nested
        ''' ErrorInfo.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Employer (deduction file) as read from the report file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Business", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Business
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' One Business instance can be reached from several contracts, through ReportData.Business
        ''' and AccountDebitAuthorization.Business. Unknown elements stored here travel with
        ''' whichever contract carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Long defaulting to 0. btnGetRequestsList_Click never sets it, and DataMember keeps
        ''' emitting default values, so the service receives an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntityIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' Left as Nothing by btnGetRequestsList_Click, so it goes out as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExternalBusinesIDField As String
        
        ''' <summary>
        ''' A Long like IdNumber, but a separate member. The form fills only IdNumber, so this one
        ''' is sent as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IRSIdNumberField As Long
        
        ''' <summary>
        ''' btnGetRequestsList_Click parses an 11-character slice with Convert.ToInt64. For example
        ''' "00012345678" becomes 12345678, dropping its leading zeros. A Long is needed because 11
        ''' digits can pass Integer's limit of 2,147,483,647.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdNumberField As Long
        
        ''' <summary>
        ''' The form trims the 40-character slice that starts at offset 44, so trailing padding from
        ''' the fixed-width record never reaches the service.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' A String, so leading zeros survive. Outside production the form takes six characters
        ''' from the 11-digit padded IdNumber. For example 12003456 pads to "00012003456" and yields
        ''' "003456"; a numeric type would have turned that into 3456.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotebookIdField As String
        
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
        Public Property EntityID() As Long
            Get
                Return Me.EntityIDField
            End Get
            Set
                If (Me.EntityIDField.Equals(value) <> true) Then
                    Me.EntityIDField = value
                    Me.RaisePropertyChanged("EntityID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CheckBusiness2 returns a Business with this filled. On the object built from the report
        ''' file it is Nothing until that call replaces the object.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As WindowsApplication1.ServiceReference1.ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                ' Only a different ErrorInfo reference counts as a change here. Editing the
                ' current one's Description raises on that ErrorInfo alone.
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExternalBusinesID() As String
            Get
                Return Me.ExternalBusinesIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExternalBusinesIDField, value) <> true) Then
                    Me.ExternalBusinesIDField = value
                    Me.RaisePropertyChanged("ExternalBusinesID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IRSIdNumber() As Long
            Get
                Return Me.IRSIdNumberField
            End Get
            Set
                If (Me.IRSIdNumberField.Equals(value) <> true) Then
                    Me.IRSIdNumberField = value
                    Me.RaisePropertyChanged("IRSIdNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdNumber() As Long
            Get
                ' The grid's RequestBusinessNumber column shows requestsList.Business.IdNumber. It
                ' therefore shows the value the service returns in each list, not the one parsed
                ' from the file.
                Return Me.IdNumberField
            End Get
            Set
                If (Me.IdNumberField.Equals(value) <> true) Then
                    Me.IdNumberField = value
                    Me.RaisePropertyChanged("IdNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NotebookId() As String
            Get
                Return Me.NotebookIdField
            End Get
            Set
                ' Assigning the property its own current value, as the production branch of
                ' btnGetRequestsList_Click does, passes the same reference and raises nothing.
                If (Object.ReferenceEquals(Me.NotebookIdField, value) <> true) Then
                    Me.NotebookIdField = value
                    Me.RaisePropertyChanged("NotebookId")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds person data nested in Reporter and Form100, and in CreditCard under the name OnerId.
    ''' btnGetRequestsList_Click fills LastName, FirstName, IdNumber, Gender and BirthDay from the
    ''' local table and leaves ExternalCitizenID and ErrorInfo unset. DebuggerStepThrough makes the
    ''' debugger step over these accessors, so a breakpoint must sit inside them to stop there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Citizen", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Citizen
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' If a Citizen is nested in a Reporter and the whole Reporter round-trips, unknown
        ''' elements are kept at each level on their own: the Citizen keeps its own and the Reporter
        ''' keeps its own.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' btnGetRequestsList_Click stores only the date part here, having rebuilt the value from
        ''' year, month and day. The time of day is always midnight for the reporter's birthday.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BirthDayField As Date
        
        ''' <summary>
        ''' This is separate from the Reporter's ErrorInfo. The form checks only oReporter.ErrorInfo
        ''' after CheckReporter2, so an error flagged only here is never tested.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' Left as Nothing by the form; no other member of the class derives it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExternalCitizenIDField As String
        
        ''' <summary>
        ''' Filled with trimmed text, so padding from the stored field is gone before the value is
        ''' set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        ''' <summary>
        ''' A String, not an enum, so the setter accepts any text. The form sends one of two
        ''' single-character codes, chosen by whether the stored value is 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GenderField As String
        
        ''' <summary>
        ''' An Integer, so leading zeros are lost and the limit is 2,147,483,647. The form assigns
        ''' trimmed text, which VB converts implicitly. For example "012345678" is stored as
        ''' 12345678, and text that is not a number throws before the setter runs.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdNumberField As Integer
        
        ''' <summary>
        ''' Trimmed by the form before assignment, like FirstName; the class does no trimming
        ''' itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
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
        Public Property BirthDay() As Date
            Get
                Return Me.BirthDayField
            End Get
            Set
                ' Two Dates on the same day at different times differ in ticks and count as a
                ' change. Because the form builds BirthDay at midnight, setting the same birthday
                ' again raises nothing.
                If (Me.BirthDayField.Equals(value) <> true) Then
                    Me.BirthDayField = value
                    Me.RaisePropertyChanged("BirthDay")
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
        Public Property ExternalCitizenID() As String
            Get
                Return Me.ExternalCitizenIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExternalCitizenIDField, value) <> true) Then
                    Me.ExternalCitizenIDField = value
                    Me.RaisePropertyChanged("ExternalCitizenID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Gender() As String
            Get
                Return Me.GenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GenderField, value) <> true) Then
                    Me.GenderField = value
                    Me.RaisePropertyChanged("Gender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdNumber() As Integer
            Get
                Return Me.IdNumberField
            End Get
            Set
                ' Integer.Equals compares values, so the same ID assigned after a new parse raises
                ' no event.
                If (Me.IdNumberField.Equals(value) <> true) Then
                    Me.IdNumberField = value
                    Me.RaisePropertyChanged("IdNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> true) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A phone as two numbers with no text, so dashes and leading zeros cannot be kept.
    ''' btnGetRequestsList_Click builds one for ClarificationPhone and one for AdditionalPhone,
    ''' turning an empty stored field into 0 for each member. The DataContract Name must match the
    ''' service's type name for the serializer to map the element to this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Phone", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Phone
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Leading zeros are lost: "0123" is stored as 123. Convert.ToInt32 in the form throws on
        ''' text above 2,147,483,647 or with non-digits, before this setter is reached.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Integer
        
        ''' <summary>
        ''' A Short, range -32,768 to 32,767. The form's Convert.ToInt16 throws for a prefix above
        ''' that. A prefix such as "054" is stored as 54, and any width is lost.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrefixField As Short
        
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
        Public Property Number() As Integer
            Get
                Return Me.NumberField
            End Get
            Set
                ' A fresh Phone holds 0, so setting an empty stored field, which the form sends as
                ' 0, raises no event at all.
                If (Me.NumberField.Equals(value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Prefix() As Short
            Get
                Return Me.PrefixField
            End Get
            Set
                If (Me.PrefixField.Equals(value) <> true) Then
                    Me.PrefixField = value
                    Me.RaisePropertyChanged("Prefix")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The person who files the report and how to reach him.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Reporter", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Reporter
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CheckReporter2 returns the Reporter that GetRequestsList then receives. Unknown elements
        ''' the service put here reach that later call unchanged.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to False. btnGetRequestsList_Click sets none of the four Boolean members of
        ''' Reporter, so all four go out as False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddCopyFormToTheReceiptField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddVoucherToTheReceiptField As Boolean
        
        ''' <summary>
        ''' Holds a reference to a separate Phone object. The form fills Number and Prefix on that
        ''' object after assigning it, so those changes raise events only on the Phone, not here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdditionalPhoneField As WindowsApplication1.ServiceReference1.Phone
        
        ''' <summary>
        ''' Holds the reporter's own person data. Form100 has a Citizen of its own, so the two are
        ''' never the same member even if they hold the same person.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CitizenField As WindowsApplication1.ServiceReference1.Citizen
        
        ''' <summary>
        ''' Built by the form from the first pair of stored phone fields; AdditionalPhone uses the
        ''' second pair.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClarificationPhoneField As WindowsApplication1.ServiceReference1.Phone
        
        ''' <summary>
        ''' Filled from a trimmed table field; the class applies no length or format rule.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        ''' <summary>
        ''' A plain String; nothing here checks its form as an address.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        ''' <summary>
        ''' CheckReporter2 fills this on the Reporter it returns, and the form tests Exists there
        ''' before going on to the business check.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' A Boolean that goes out as False unless set; it travels with the Reporter into every
        ''' contract that holds one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GenerateReceiptToReportReferenceField As Boolean
        
        ''' <summary>
        ''' Named as it stands. Like the other three flags it defaults to False and is left unset by
        ''' the form.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendMeReceiptsToMyMmailField As Boolean
        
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
        Public Property AddCopyFormToTheReceipt() As Boolean
            Get
                Return Me.AddCopyFormToTheReceiptField
            End Get
            Set
                If (Me.AddCopyFormToTheReceiptField.Equals(value) <> true) Then
                    Me.AddCopyFormToTheReceiptField = value
                    Me.RaisePropertyChanged("AddCopyFormToTheReceipt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AddVoucherToTheReceipt() As Boolean
            Get
                Return Me.AddVoucherToTheReceiptField
            End Get
            Set
                If (Me.AddVoucherToTheReceiptField.Equals(value) <> true) Then
                    Me.AddVoucherToTheReceiptField = value
                    Me.RaisePropertyChanged("AddVoucherToTheReceipt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AdditionalPhone() As WindowsApplication1.ServiceReference1.Phone
            Get
                Return Me.AdditionalPhoneField
            End Get
            Set
                ' Nested objects are compared by reference only. A new Phone with the same Number
                ' and Prefix still counts as a change and raises "AdditionalPhone".
                If (Object.ReferenceEquals(Me.AdditionalPhoneField, value) <> true) Then
                    Me.AdditionalPhoneField = value
                    Me.RaisePropertyChanged("AdditionalPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Citizen() As WindowsApplication1.ServiceReference1.Citizen
            Get
                Return Me.CitizenField
            End Get
            Set
                ' Replacing the whole Citizen raises "Citizen". Editing LastName on the current
                ' Citizen raises only on that Citizen's event.
                If (Object.ReferenceEquals(Me.CitizenField, value) <> true) Then
                    Me.CitizenField = value
                    Me.RaisePropertyChanged("Citizen")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClarificationPhone() As WindowsApplication1.ServiceReference1.Phone
            Get
                Return Me.ClarificationPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClarificationPhoneField, value) <> true) Then
                    Me.ClarificationPhoneField = value
                    Me.RaisePropertyChanged("ClarificationPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> true) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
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
        Public Property GenerateReceiptToReportReference() As Boolean
            Get
                Return Me.GenerateReceiptToReportReferenceField
            End Get
            Set
                If (Me.GenerateReceiptToReportReferenceField.Equals(value) <> true) Then
                    Me.GenerateReceiptToReportReferenceField = value
                    Me.RaisePropertyChanged("GenerateReceiptToReportReference")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendMeReceiptsToMyMmail() As Boolean
            Get
                Return Me.SendMeReceiptsToMyMmailField
            End Get
            Set
                If (Me.SendMeReceiptsToMyMmailField.Equals(value) <> true) Then
                    Me.SendMeReceiptsToMyMmailField = value
                    Me.RaisePropertyChanged("SendMeReceiptsToMyMmail")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Identifies one report: business, code, year, month and report number. The IsReport*Exist
    ''' operations return it with ErrorInfo filled.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReportData", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ReportData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A ReportData can sit inside Form100, PaymentRequest, Form102, Form612, Form126 and
        ''' Form659. Its unknown elements are stored here once, whichever outer object carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds a Business by reference. Two ReportData objects given the same Business share it,
        ''' so an edit through one is seen by the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessField As WindowsApplication1.ServiceReference1.Business
        
        ''' <summary>
        ''' A Short, range -32,768 to 32,767; an absent element reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeField As Short
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' An Integer with no range check in the setter, so 0 or 13 is stored as readily as 1 to
        ''' 12.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MonthField As Integer
        
        ''' <summary>
        ''' An Integer like Month and Year; the three are independent members and nothing here
        ''' combines them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Integer
        
        ''' <summary>
        ''' Date.MinValue when not sent. Like every Date setter here, it compares by ticks and keeps
        ''' the first Kind it was given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDateTimeField As Date
        
        ''' <summary>
        ''' An Integer, while CreditCard.Year is a Short. The same idea is held in different widths
        ''' in the two contracts.
        ''' </summary>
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
        Public Property Business() As WindowsApplication1.ServiceReference1.Business
            Get
                Return Me.BusinessField
            End Get
            Set
                ' A different Business with equal field values still counts as a change. Only the
                ' very same instance is skipped.
                If (Object.ReferenceEquals(Me.BusinessField, value) <> true) Then
                    Me.BusinessField = value
                    Me.RaisePropertyChanged("Business")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Code() As Short
            Get
                Return Me.CodeField
            End Get
            Set
                If (Me.CodeField.Equals(value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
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
        Public Property Month() As Integer
            Get
                Return Me.MonthField
            End Get
            Set
                ' Integer.Equals, so writing the current month again raises nothing.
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
        Public Property ReportDateTime() As Date
            Get
                Return Me.ReportDateTimeField
            End Get
            Set
                If (Me.ReportDateTimeField.Equals(value) <> true) Then
                    Me.ReportDateTimeField = value
                    Me.RaisePropertyChanged("ReportDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Year() As Integer
            Get
                Return Me.YearField
            End Get
            Set
                If (Me.YearField.Equals(value) <> true) Then
                    Me.YearField = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A postal address nested in BankBranch and AccountDebitAuthorization. The text members keep
    ''' exactly what is given, letters and leading zeros included; only HouseNumber and ZipCode are
    ''' numbers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Address", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Address
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A String, not an enum, so any text is accepted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressTypeField As String
        
        ''' <summary>
        ''' Kept as a String, so values with letters or leading zeros such as "04" survive.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApartmentField As String
        
        ''' <summary>
        ''' Free text; the class does no lookup or normalising of city names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityNameField As String
        
        ''' <summary>
        ''' A String like Apartment, so it is not limited to digits.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntranceField As String
        
        ''' <summary>
        ''' Separate from HouseNumber, so a house "12A" travels as HouseNumber 12 plus HouseLetter
        ''' "A".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HouseLetterField As String
        
        ''' <summary>
        ''' A Short: 0 when absent, and at most 32,767.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HouseNumberField As Short
        
        ''' <summary>
        ''' Free text with no length check here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetNameField As String
        
        ''' <summary>
        ''' An Integer, so leading zeros are lost: "01234" is stored as 1234. Code that prints it
        ''' back needs a fixed width to restore them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipCodeField As Integer
        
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
        Public Property AddressType() As String
            Get
                Return Me.AddressTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressTypeField, value) <> true) Then
                    Me.AddressTypeField = value
                    Me.RaisePropertyChanged("AddressType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Apartment() As String
            Get
                Return Me.ApartmentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ApartmentField, value) <> true) Then
                    Me.ApartmentField = value
                    Me.RaisePropertyChanged("Apartment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CityName() As String
            Get
                Return Me.CityNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityNameField, value) <> true) Then
                    Me.CityNameField = value
                    Me.RaisePropertyChanged("CityName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Entrance() As String
            Get
                Return Me.EntranceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EntranceField, value) <> true) Then
                    Me.EntranceField = value
                    Me.RaisePropertyChanged("Entrance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HouseLetter() As String
            Get
                Return Me.HouseLetterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HouseLetterField, value) <> true) Then
                    Me.HouseLetterField = value
                    Me.RaisePropertyChanged("HouseLetter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HouseNumber() As Short
            Get
                Return Me.HouseNumberField
            End Get
            Set
                ' Short.Equals compares values; repeating the number raises nothing.
                If (Me.HouseNumberField.Equals(value) <> true) Then
                    Me.HouseNumberField = value
                    Me.RaisePropertyChanged("HouseNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StreetName() As String
            Get
                Return Me.StreetNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetNameField, value) <> true) Then
                    Me.StreetNameField = value
                    Me.RaisePropertyChanged("StreetName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZipCode() As Integer
            Get
                Return Me.ZipCodeField
            End Get
            Set
                If (Me.ZipCodeField.Equals(value) <> true) Then
                    Me.ZipCodeField = value
                    Me.RaisePropertyChanged("ZipCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A bank identified by a Short Id and a name, nested in BankBranch. An Id read from text loses
    ''' its leading zeros, so "012" is held as 12.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Bank", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Bank
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Short, range up to 32,767; 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As Short
        
        ''' <summary>
        ''' Compared by reference in the setter like every String member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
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
        Public Property Id() As Short
            Get
                Return Me.IdField
            End Get
            Set
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A branch with its own Short Id plus the Bank and Address it belongs to. A BankAccount
    ''' reaches the bank and the address only through this object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BankBranch", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class BankBranch
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds an Address reference. Changing the street inside it raises no "Address" event
        ''' here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As WindowsApplication1.ServiceReference1.Address
        
        ''' <summary>
        ''' The Bank object this branch points to. Two branches can share one Bank instance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BankField As WindowsApplication1.ServiceReference1.Bank
        
        ''' <summary>
        ''' A Short like Bank.Id, but a separate member; the class keeps no link between the two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As Short
        
        ''' <summary>
        ''' The branch name, separate from Bank.Name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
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
        Public Property Address() As WindowsApplication1.ServiceReference1.Address
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Bank() As WindowsApplication1.ServiceReference1.Bank
            Get
                Return Me.BankField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BankField, value) <> true) Then
                    Me.BankField = value
                    Me.RaisePropertyChanged("Bank")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Id() As Short
            Get
                Return Me.IdField
            End Get
            Set
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' An account number and type under a BankBranch. AccountDebitAuthorization holds two of these,
    ''' BankAccount and CurrentBankAccount.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BankAccount", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class BankAccount
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An Integer: no leading zeros and at most 2,147,483,647. "0012345" is stored as 12345.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountField As Integer
        
        ''' <summary>
        ''' The name on the account as free text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountNameField As String
        
        ''' <summary>
        ''' An Integer code; 0 when absent. The class gives the values no meaning.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountTypeField As Integer
        
        ''' <summary>
        ''' The branch, and through it the bank and the address. Only replacing the whole branch
        ''' raises an event on this object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BankBranchField As WindowsApplication1.ServiceReference1.BankBranch
        
        ''' <summary>
        ''' Same member name as BTLUser.CheckSum but a separate String on a separate type; setting
        ''' one never affects the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckSumField As String
        
        ''' <summary>
        ''' Filled by the service on a returned BankAccount; Nothing on one built locally.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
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
        Public Property Account() As Integer
            Get
                Return Me.AccountField
            End Get
            Set
                If (Me.AccountField.Equals(value) <> true) Then
                    Me.AccountField = value
                    Me.RaisePropertyChanged("Account")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AccountName() As String
            Get
                Return Me.AccountNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccountNameField, value) <> true) Then
                    Me.AccountNameField = value
                    Me.RaisePropertyChanged("AccountName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AccountType() As Integer
            Get
                Return Me.AccountTypeField
            End Get
            Set
                If (Me.AccountTypeField.Equals(value) <> true) Then
                    Me.AccountTypeField = value
                    Me.RaisePropertyChanged("AccountType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BankBranch() As WindowsApplication1.ServiceReference1.BankBranch
            Get
                Return Me.BankBranchField
            End Get
            Set
                ' Changing BankBranch.Bank.Name raises an event only on the Bank object.
                ' Subscribers to this account hear nothing.
                If (Object.ReferenceEquals(Me.BankBranchField, value) <> true) Then
                    Me.BankBranchField = value
                    Me.RaisePropertyChanged("BankBranch")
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A card to charge, nested in CreditDeal as CreditCardToDebbit. The holder is a Citizen under
    ''' OnerId, and the expiry is kept as a Byte month and a Short year.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreditCard", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class CreditCard
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An Integer, so leading zeros are lost: "012" is stored as 12.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCVField As Integer
        
        ''' <summary>
        ''' A String, unlike most Id members here, so any leading zeros in it are kept.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditCardCompanyIdField As String
        
        ''' <summary>
        ''' Free text next to CreditCardCompanyId; nothing links the two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditCardCompanyNameField As String
        
        ''' <summary>
        ''' The card's own ErrorInfo, separate from the CreditDeal's.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' A Byte, range 0 to 255. The setter accepts 0 or 13 without complaint, and converting a
        ''' value above 255 to Byte throws in the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MonthField As Byte
        
        ''' <summary>
        ''' A Long: 16 digits fit within its 19-digit range but not in an Integer. Leading zeros are
        ''' lost.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberField As Long
        
        ''' <summary>
        ''' Holds a whole Citizen, not a number. Assigning one from a Reporter shares that instance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OnerIdField As WindowsApplication1.ServiceReference1.Citizen
        
        ''' <summary>
        ''' A Short year; 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private YearField As Short
        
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
        Public Property CCV() As Integer
            Get
                Return Me.CCVField
            End Get
            Set
                If (Me.CCVField.Equals(value) <> true) Then
                    Me.CCVField = value
                    Me.RaisePropertyChanged("CCV")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditCardCompanyId() As String
            Get
                Return Me.CreditCardCompanyIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditCardCompanyIdField, value) <> true) Then
                    Me.CreditCardCompanyIdField = value
                    Me.RaisePropertyChanged("CreditCardCompanyId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditCardCompanyName() As String
            Get
                Return Me.CreditCardCompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditCardCompanyNameField, value) <> true) Then
                    Me.CreditCardCompanyNameField = value
                    Me.RaisePropertyChanged("CreditCardCompanyName")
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
        Public Property Month() As Byte
            Get
                Return Me.MonthField
            End Get
            Set
                ' Byte.Equals compares values, so repeating the month raises nothing.
                If (Me.MonthField.Equals(value) <> true) Then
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
                If (Me.NumberField.Equals(value) <> true) Then
                    Me.NumberField = value
                    Me.RaisePropertyChanged("Number")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OnerId() As WindowsApplication1.ServiceReference1.Citizen
            Get
                Return Me.OnerIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OnerIdField, value) <> true) Then
                    Me.OnerIdField = value
                    Me.RaisePropertyChanged("OnerId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Year() As Short
            Get
                Return Me.YearField
            End Get
            Set
                If (Me.YearField.Equals(value) <> true) Then
                    Me.YearField = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A credit-card charge: what the client sends and the references the service gives back.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreditDeal", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class CreditDeal
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CreditDeal comes back from the service with its references filled. Unknown elements it
        ''' adds are kept here and sent back if the object is sent again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A String reference. Among the deal's three references only ClientReference is numeric.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BTLPaymentReferenceField As String
        
        ''' <summary>
        ''' An Integer, while Form100.ClientReference is a String: the same name has different types
        ''' in the two contracts.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientReferenceField As Integer
        
        ''' <summary>
        ''' The card to charge, held by reference; its own ErrorInfo is separate from this deal's.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditCardToDebbitField As WindowsApplication1.ServiceReference1.CreditCard
        
        ''' <summary>
        ''' A String reference, like BTLPaymentReference; the setter checks no format.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditPaymentReferenceField As String
        
        ''' <summary>
        ''' Tells of the deal's error or warning. The nested card carries an ErrorInfo of its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' A Double, so an amount such as 0.10 is held as the nearest binary value, not exactly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstPaymentField As Double
        
        ''' <summary>
        ''' A String, so "0042" keeps its leading zeros. The length is not checked to be four.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Last4DigitsField As String
        
        ''' <summary>
        ''' Declared before NumberOfPayments, but with no Order set the serializer writes
        ''' NumberOfPayments first, in alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PayeeIdField As Long
        
        ''' <summary>
        ''' An Integer count; the class does not check it against FirstPayment or RestOfPayments.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberOfPaymentsField As Integer
        
        ''' <summary>
        ''' A Double; nothing here ties it to FirstPayment plus RestOfPayments, and the class
        ''' computes no totals.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentField As Double
        
        ''' <summary>
        ''' Date.MinValue when absent; Date setters compare by ticks only.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentDateField As Date
        
        ''' <summary>
        ''' An Integer code, separate from NumberOfPayments.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentsCodeField As Integer
        
        ''' <summary>
        ''' A Double like the other amounts.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RestOfPaymentsField As Double
        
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
        Public Property CreditCardToDebbit() As WindowsApplication1.ServiceReference1.CreditCard
            Get
                Return Me.CreditCardToDebbitField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditCardToDebbitField, value) <> true) Then
                    Me.CreditCardToDebbitField = value
                    Me.RaisePropertyChanged("CreditCardToDebbit")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditPaymentReference() As String
            Get
                Return Me.CreditPaymentReferenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditPaymentReferenceField, value) <> true) Then
                    Me.CreditPaymentReferenceField = value
                    Me.RaisePropertyChanged("CreditPaymentReference")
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
        Public Property FirstPayment() As Double
            Get
                Return Me.FirstPaymentField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises only
                ' once. 0.0 and -0.0 also compare equal, so switching between them stores nothing.
                If (Me.FirstPaymentField.Equals(value) <> true) Then
                    Me.FirstPaymentField = value
                    Me.RaisePropertyChanged("FirstPayment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Last4Digits() As String
            Get
                Return Me.Last4DigitsField
            End Get
            Set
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
        Public Property NumberOfPayments() As Integer
            Get
                Return Me.NumberOfPaymentsField
            End Get
            Set
                If (Me.NumberOfPaymentsField.Equals(value) <> true) Then
                    Me.NumberOfPaymentsField = value
                    Me.RaisePropertyChanged("NumberOfPayments")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Payment() As Double
            Get
                Return Me.PaymentField
            End Get
            Set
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
                If (Me.PaymentDateField.Equals(value) <> true) Then
                    Me.PaymentDateField = value
                    Me.RaisePropertyChanged("PaymentDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentsCode() As Integer
            Get
                Return Me.PaymentsCodeField
            End Get
            Set
                If (Me.PaymentsCodeField.Equals(value) <> true) Then
                    Me.PaymentsCodeField = value
                    Me.RaisePropertyChanged("PaymentsCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RestOfPayments() As Double
            Get
                Return Me.RestOfPaymentsField
            End Get
            Set
                If (Me.RestOfPaymentsField.Equals(value) <> true) Then
                    Me.RestOfPaymentsField = value
                    Me.RaisePropertyChanged("RestOfPayments")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The same four software members that BTLUser carries, without login data or ErrorInfo.
    ''' Form100 holds one so that a report can name its software on its own.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReportedSoftware", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ReportedSoftware
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Set separately from BTLUser.CompanySoftwareName; a Form100 does not copy the value from
        ''' the user.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanySoftwareNameField As String
        
        ''' <summary>
        ''' A String identifier; compared by reference in the setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoftwareCodeIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoftwareDescriptionField As String
        
        ''' <summary>
        ''' A String version, compared as text only.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoftwareVersionField As String
        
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
        Public Property CompanySoftwareName() As String
            Get
                Return Me.CompanySoftwareNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanySoftwareNameField, value) <> true) Then
                    Me.CompanySoftwareNameField = value
                    Me.RaisePropertyChanged("CompanySoftwareName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SoftwareCodeId() As String
            Get
                Return Me.SoftwareCodeIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoftwareCodeIdField, value) <> true) Then
                    Me.SoftwareCodeIdField = value
                    Me.RaisePropertyChanged("SoftwareCodeId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SoftwareDescription() As String
            Get
                Return Me.SoftwareDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoftwareDescriptionField, value) <> true) Then
                    Me.SoftwareDescriptionField = value
                    Me.RaisePropertyChanged("SoftwareDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SoftwareVersion() As String
            Get
                Return Me.SoftwareVersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoftwareVersionField, value) <> true) Then
                    Me.SoftwareVersionField = value
                    Me.RaisePropertyChanged("SoftwareVersion")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One salary item of a month. Only the Value member that matches the item's kind is filled.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EmployeeSalaryProperty", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class EmployeeSalaryProperty
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Items of a month come inside EmployeeMonthSalary100.EmployeeSalaryPropertys, and each
        ''' item keeps its own unknown elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The item's code as a String, so leading zeros in it are kept.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeNameField As String
        
        ''' <summary>
        ''' Date.MinValue when absent. Nothing checks that it comes before ToDatePeriod.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FromDatePeriodField As Date
        
        ''' <summary>
        ''' A Boolean flag in the item, False by default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GetDescriptionField As Boolean
        
        ''' <summary>
        ''' Paired with FromDatePeriod; the setter accepts a date earlier than the start.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ToDatePeriodField As Date
        
        ''' <summary>
        ''' A String code for the value's unit; the class gives it no meaning.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitCodeField As String
        
        ''' <summary>
        ''' The unfilled Value members still go out with their defaults: False, Date.MinValue, 0, 0
        ''' and Nothing. DataMember leaves EmitDefaultValue on, so the receiver sees all five.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueBooleanField As Boolean
        
        ''' <summary>
        ''' Holds Date.MinValue when the item's value is not a date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueDateTimeField As Date
        
        ''' <summary>
        ''' Decimal keeps its scale, so 1.0 and 1.00 are separate values as written. The setter,
        ''' though, treats them as equal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueDecimalField As Decimal
        
        ''' <summary>
        ''' 0 when the item is not an integer, which cannot be told apart from a real 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueIntField As Integer
        
        ''' <summary>
        ''' Nothing when the item is not text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueStringField As String
        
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
        Public Property CodeName() As String
            Get
                Return Me.CodeNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodeNameField, value) <> true) Then
                    Me.CodeNameField = value
                    Me.RaisePropertyChanged("CodeName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FromDatePeriod() As Date
            Get
                Return Me.FromDatePeriodField
            End Get
            Set
                If (Me.FromDatePeriodField.Equals(value) <> true) Then
                    Me.FromDatePeriodField = value
                    Me.RaisePropertyChanged("FromDatePeriod")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GetDescription() As Boolean
            Get
                Return Me.GetDescriptionField
            End Get
            Set
                If (Me.GetDescriptionField.Equals(value) <> true) Then
                    Me.GetDescriptionField = value
                    Me.RaisePropertyChanged("GetDescription")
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UnitCode() As String
            Get
                Return Me.UnitCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnitCodeField, value) <> true) Then
                    Me.UnitCodeField = value
                    Me.RaisePropertyChanged("UnitCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValueBoolean() As Boolean
            Get
                Return Me.ValueBooleanField
            End Get
            Set
                If (Me.ValueBooleanField.Equals(value) <> true) Then
                    Me.ValueBooleanField = value
                    Me.RaisePropertyChanged("ValueBoolean")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValueDateTime() As Date
            Get
                Return Me.ValueDateTimeField
            End Get
            Set
                If (Me.ValueDateTimeField.Equals(value) <> true) Then
                    Me.ValueDateTimeField = value
                    Me.RaisePropertyChanged("ValueDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValueDecimal() As Decimal
            Get
                Return Me.ValueDecimalField
            End Get
            Set
                ' Decimal.Equals ignores scale. After ValueDecimal = 1.0, assigning 1.00 counts as
                ' no change, so the field keeps 1.0 and the event does not fire.
                If (Me.ValueDecimalField.Equals(value) <> true) Then
                    Me.ValueDecimalField = value
                    Me.RaisePropertyChanged("ValueDecimal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValueInt() As Integer
            Get
                Return Me.ValueIntField
            End Get
            Set
                If (Me.ValueIntField.Equals(value) <> true) Then
                    Me.ValueIntField = value
                    Me.RaisePropertyChanged("ValueInt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValueString() As String
            Get
                Return Me.ValueStringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ValueStringField, value) <> true) Then
                    Me.ValueStringField = value
                    Me.RaisePropertyChanged("ValueString")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One month of one employee in Form100: SalaryYear and SalaryMonth as Integers, two Integer
    ''' codes, and an array of EmployeeSalaryProperty items for that month.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EmployeeMonthSalary100", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class EmployeeMonthSalary100
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An array field, Nothing until assigned. The serializer writes Nothing as a nil element,
        ''' not as an empty list.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmployeeSalaryPropertysField() As WindowsApplication1.ServiceReference1.EmployeeSalaryProperty
        
        ''' <summary>
        ''' An Integer code, separate from ResidencyCode; 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobTypeCodeField As Integer
        
        ''' <summary>
        ''' An Integer code like JobTypeCode.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidencyCodeField As Integer
        
        ''' <summary>
        ''' An Integer with no range check; 0 or 13 is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SalaryMonthField As Integer
        
        ''' <summary>
        ''' An Integer year; nothing links it to ReportData.Year of the enclosing Form100.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SalaryYearField As Integer
        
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
        Public Property EmployeeSalaryPropertys() As WindowsApplication1.ServiceReference1.EmployeeSalaryProperty()
            Get
                Return Me.EmployeeSalaryPropertysField
            End Get
            Set
                ' Only a different array counts as a change. Replacing an element in place, as in
                ' arr(0) = x, raises no event.
                If (Object.ReferenceEquals(Me.EmployeeSalaryPropertysField, value) <> true) Then
                    Me.EmployeeSalaryPropertysField = value
                    Me.RaisePropertyChanged("EmployeeSalaryPropertys")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property JobTypeCode() As Integer
            Get
                Return Me.JobTypeCodeField
            End Get
            Set
                If (Me.JobTypeCodeField.Equals(value) <> true) Then
                    Me.JobTypeCodeField = value
                    Me.RaisePropertyChanged("JobTypeCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidencyCode() As Integer
            Get
                Return Me.ResidencyCodeField
            End Get
            Set
                If (Me.ResidencyCodeField.Equals(value) <> true) Then
                    Me.ResidencyCodeField = value
                    Me.RaisePropertyChanged("ResidencyCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SalaryMonth() As Integer
            Get
                Return Me.SalaryMonthField
            End Get
            Set
                If (Me.SalaryMonthField.Equals(value) <> true) Then
                    Me.SalaryMonthField = value
                    Me.RaisePropertyChanged("SalaryMonth")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SalaryYear() As Integer
            Get
                Return Me.SalaryYearField
            End Get
            Set
                If (Me.SalaryYearField.Equals(value) <> true) Then
                    Me.SalaryYearField = value
                    Me.RaisePropertyChanged("SalaryYear")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Wage report 100 for one employee, one EmployeeMonthSalary100 per month.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form100", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form100
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Form100 nests Citizen, ReportData, ReportedSoftware and Reporter. Each of them stores
        ''' its own unknown elements apart from this one.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The Citizen the report is about. Reporter.Citizen is a separate member, and
        ''' btnGetRequestsList_Click fills that one with the reporter's own details.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CitizenField As WindowsApplication1.ServiceReference1.Citizen
        
        ''' <summary>
        ''' A String, unlike CreditDeal.ClientReference, which is an Integer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientReferenceField As String
        
        ''' <summary>
        ''' One entry per month, as the summary says. Nothing here rejects two entries for the same
        ''' SalaryYear and SalaryMonth.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmployeeMonthSalarys100Field() As WindowsApplication1.ServiceReference1.EmployeeMonthSalary100
        
        ''' <summary>
        ''' The report's own ErrorInfo, separate from those of the nested Reporter and ReportData.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' A String next to ClientReference; the class keeps no link between them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReferenceField As String
        
        ''' <summary>
        ''' Held by reference, so a ReportData shared with another contract changes in both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDataField As WindowsApplication1.ServiceReference1.ReportData
        
        ''' <summary>
        ''' A separate object from BTLUser. Setting the user's software members does not fill this.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportedSoftwareField As WindowsApplication1.ServiceReference1.ReportedSoftware
        
        ''' <summary>
        ''' The same Reporter type the form checks with CheckReporter2.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As WindowsApplication1.ServiceReference1.Reporter
        
        ''' <summary>
        ''' Date.MinValue when absent; nothing orders it against StartOfWorkDateLast.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StartOfWorkDateFirstField As Date
        
        ''' <summary>
        ''' Paired with StartOfWorkDateFirst; the setter accepts any Date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StartOfWorkDateLastField As Date
        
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
        Public Property Citizen() As WindowsApplication1.ServiceReference1.Citizen
            Get
                Return Me.CitizenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CitizenField, value) <> true) Then
                    Me.CitizenField = value
                    Me.RaisePropertyChanged("Citizen")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientReference() As String
            Get
                Return Me.ClientReferenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientReferenceField, value) <> true) Then
                    Me.ClientReferenceField = value
                    Me.RaisePropertyChanged("ClientReference")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmployeeMonthSalarys100() As WindowsApplication1.ServiceReference1.EmployeeMonthSalary100()
            Get
                Return Me.EmployeeMonthSalarys100Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmployeeMonthSalarys100Field, value) <> true) Then
                    Me.EmployeeMonthSalarys100Field = value
                    Me.RaisePropertyChanged("EmployeeMonthSalarys100")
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
        Public Property Reference() As String
            Get
                Return Me.ReferenceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReferenceField, value) <> true) Then
                    Me.ReferenceField = value
                    Me.RaisePropertyChanged("Reference")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportData() As WindowsApplication1.ServiceReference1.ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportDataField, value) <> true) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportedSoftware() As WindowsApplication1.ServiceReference1.ReportedSoftware
            Get
                Return Me.ReportedSoftwareField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportedSoftwareField, value) <> true) Then
                    Me.ReportedSoftwareField = value
                    Me.RaisePropertyChanged("ReportedSoftware")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As WindowsApplication1.ServiceReference1.Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReporterField, value) <> true) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StartOfWorkDateFirst() As Date
            Get
                Return Me.StartOfWorkDateFirstField
            End Get
            Set
                If (Me.StartOfWorkDateFirstField.Equals(value) <> true) Then
                    Me.StartOfWorkDateFirstField = value
                    Me.RaisePropertyChanged("StartOfWorkDateFirst")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StartOfWorkDateLast() As Date
            Get
                Return Me.StartOfWorkDateLastField
            End Get
            Set
                If (Me.StartOfWorkDateLastField.Equals(value) <> true) Then
                    Me.StartOfWorkDateLastField = value
                    Me.RaisePropertyChanged("StartOfWorkDateLast")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds a payment request for one report. ReportData picks the report, Reporter says who asks,
    ''' and SendToSmsPhone is a Phone of its own; Payment is a Double and PaymentMessage a String.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PaymentRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class PaymentRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Filled by the service on a returned request.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' A Double, so fractions are held in binary, not exactly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentField As Double
        
        ''' <summary>
        ''' Free text, compared by reference in the setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentMessageField As String
        
        ''' <summary>
        ''' A ReportData by reference; the same object can be shared with a Form100.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDataField As WindowsApplication1.ServiceReference1.ReportData
        
        ''' <summary>
        ''' A Reporter by reference, like the one built in btnGetRequestsList_Click.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As WindowsApplication1.ServiceReference1.Reporter
        
        ''' <summary>
        ''' A Phone separate from the Reporter's two phones; nothing here copies one into another.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendToSmsPhoneField As WindowsApplication1.ServiceReference1.Phone
        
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
        Public Property Payment() As Double
            Get
                Return Me.PaymentField
            End Get
            Set
                If (Me.PaymentField.Equals(value) <> true) Then
                    Me.PaymentField = value
                    Me.RaisePropertyChanged("Payment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentMessage() As String
            Get
                Return Me.PaymentMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PaymentMessageField, value) <> true) Then
                    Me.PaymentMessageField = value
                    Me.RaisePropertyChanged("PaymentMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportData() As WindowsApplication1.ServiceReference1.ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportDataField, value) <> true) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As WindowsApplication1.ServiceReference1.Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReporterField, value) <> true) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendToSmsPhone() As WindowsApplication1.ServiceReference1.Phone
            Get
                Return Me.SendToSmsPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SendToSmsPhoneField, value) <> true) Then
                    Me.SendToSmsPhoneField = value
                    Me.RaisePropertyChanged("SendToSmsPhone")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Bank debit authorization request; the service returns the filled form in FileBuffer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AccountDebitAuthorization", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class AccountDebitAuthorization
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The filled form comes back in FileBuffer; unknown elements that come with it are kept
        ''' here.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The Address at the top level, separate from BankAccount.BankBranch.Address.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As WindowsApplication1.ServiceReference1.Address
        
        ''' <summary>
        ''' The first of two BankAccount members. Setting CurrentBankAccount to this same object
        ''' makes both members share one instance, so an edit through either shows in both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BankAccountField As WindowsApplication1.ServiceReference1.BankAccount
        
        ''' <summary>
        ''' A Business by reference, as in ReportData.Business.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessField As WindowsApplication1.ServiceReference1.Business
        
        ''' <summary>
        ''' Separate from BankAccount, and Nothing until assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CurrentBankAccountField As WindowsApplication1.ServiceReference1.BankAccount
        
        ''' <summary>
        ''' The authorization's own ErrorInfo, separate from those of the nested bank accounts.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' A Byte array, which the DataContractSerializer writes as base64 text of about four
        ''' characters per three bytes: 300 bytes become 400 characters.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileBufferField() As Byte
        
        ''' <summary>
        ''' A Reporter by reference, shared with any other contract given the same object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As WindowsApplication1.ServiceReference1.Reporter
        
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
        Public Property Address() As WindowsApplication1.ServiceReference1.Address
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BankAccount() As WindowsApplication1.ServiceReference1.BankAccount
            Get
                Return Me.BankAccountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BankAccountField, value) <> true) Then
                    Me.BankAccountField = value
                    Me.RaisePropertyChanged("BankAccount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Business() As WindowsApplication1.ServiceReference1.Business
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
        Public Property CurrentBankAccount() As WindowsApplication1.ServiceReference1.BankAccount
            Get
                Return Me.CurrentBankAccountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CurrentBankAccountField, value) <> true) Then
                    Me.CurrentBankAccountField = value
                    Me.RaisePropertyChanged("CurrentBankAccount")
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
        Public Property FileBuffer() As Byte()
            Get
                Return Me.FileBufferField
            End Get
            Set
                ' Writing bytes into the current array raises nothing; only assigning a different
                ' array does.
                If (Object.ReferenceEquals(Me.FileBufferField, value) <> true) Then
                    Me.FileBufferField = value
                    Me.RaisePropertyChanged("FileBuffer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As WindowsApplication1.ServiceReference1.Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReporterField, value) <> true) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A report with three numbered groups of Integer counts and sums, in the members ending in 1,
    ''' 2 and 3. It also has AddReducedSalary1, a Long DebitAmount, a Double ActualPayment,
    ''' ReportData and Reporter. The class computes nothing: no total is derived from the groups.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form102", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form102
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Double, while DebitAmount is a Long, so only ActualPayment can carry a fraction.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActualPaymentField As Double
        
        ''' <summary>
        ''' Only group 1 has this member; groups 2 and 3 have no counterpart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddReducedSalary1Field As Integer
        
        ''' <summary>
        ''' A Long, so it holds whole numbers beyond Integer's limit.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebitAmountField As Long
        
        ''' <summary>
        ''' The report's ErrorInfo, filled by the service on a returned Form102.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' Each numbered member is an Integer, range up to 2,147,483,647. A caller's conversion of
        ''' a larger sum throws before the setter runs.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullSalaryEmployees1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullSalaryEmployees2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullSalaryEmployees3Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullSalaryEmployers1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullSalaryEmployers2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullSalaryEmployers3Field As Integer
        
        ''' <summary>
        ''' The InsuranceFee members are stored as given; nothing derives them from the salaries.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceFee1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceFee2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceFee3Field As Integer
        
        ''' <summary>
        ''' NumOfEmployees1 is not checked against the sum of FullSalaryEmployees1 and
        ''' ReducedSalaryEmployees1.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumOfEmployees1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumOfEmployees2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumOfEmployees3Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReducedSalaryEmployees1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReducedSalaryEmployees2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReducedSalaryEmployees3Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReducedSalaryEmployers1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReducedSalaryEmployers2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReducedSalaryEmployers3Field As Integer
        
        ''' <summary>
        ''' A ReportData by reference, as in the other report contracts.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDataField As WindowsApplication1.ServiceReference1.ReportData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As WindowsApplication1.ServiceReference1.Reporter
        
        ''' <summary>
        ''' TotalSalary1 is an Integer like the other group members, so the same limit applies.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalSalary1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalSalary2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalSalary3Field As Integer
        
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
        Public Property ActualPayment() As Double
            Get
                Return Me.ActualPaymentField
            End Get
            Set
                ' Double.Equals, so NaN repeated counts as no change.
                If (Me.ActualPaymentField.Equals(value) <> true) Then
                    Me.ActualPaymentField = value
                    Me.RaisePropertyChanged("ActualPayment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AddReducedSalary1() As Integer
            Get
                Return Me.AddReducedSalary1Field
            End Get
            Set
                If (Me.AddReducedSalary1Field.Equals(value) <> true) Then
                    Me.AddReducedSalary1Field = value
                    Me.RaisePropertyChanged("AddReducedSalary1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DebitAmount() As Long
            Get
                Return Me.DebitAmountField
            End Get
            Set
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
        Public Property FullSalaryEmployees1() As Integer
            Get
                Return Me.FullSalaryEmployees1Field
            End Get
            Set
                If (Me.FullSalaryEmployees1Field.Equals(value) <> true) Then
                    Me.FullSalaryEmployees1Field = value
                    Me.RaisePropertyChanged("FullSalaryEmployees1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FullSalaryEmployees2() As Integer
            Get
                Return Me.FullSalaryEmployees2Field
            End Get
            Set
                If (Me.FullSalaryEmployees2Field.Equals(value) <> true) Then
                    Me.FullSalaryEmployees2Field = value
                    Me.RaisePropertyChanged("FullSalaryEmployees2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FullSalaryEmployees3() As Integer
            Get
                Return Me.FullSalaryEmployees3Field
            End Get
            Set
                If (Me.FullSalaryEmployees3Field.Equals(value) <> true) Then
                    Me.FullSalaryEmployees3Field = value
                    Me.RaisePropertyChanged("FullSalaryEmployees3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FullSalaryEmployers1() As Integer
            Get
                Return Me.FullSalaryEmployers1Field
            End Get
            Set
                If (Me.FullSalaryEmployers1Field.Equals(value) <> true) Then
                    Me.FullSalaryEmployers1Field = value
                    Me.RaisePropertyChanged("FullSalaryEmployers1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FullSalaryEmployers2() As Integer
            Get
                Return Me.FullSalaryEmployers2Field
            End Get
            Set
                If (Me.FullSalaryEmployers2Field.Equals(value) <> true) Then
                    Me.FullSalaryEmployers2Field = value
                    Me.RaisePropertyChanged("FullSalaryEmployers2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FullSalaryEmployers3() As Integer
            Get
                Return Me.FullSalaryEmployers3Field
            End Get
            Set
                If (Me.FullSalaryEmployers3Field.Equals(value) <> true) Then
                    Me.FullSalaryEmployers3Field = value
                    Me.RaisePropertyChanged("FullSalaryEmployers3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceFee1() As Integer
            Get
                Return Me.InsuranceFee1Field
            End Get
            Set
                If (Me.InsuranceFee1Field.Equals(value) <> true) Then
                    Me.InsuranceFee1Field = value
                    Me.RaisePropertyChanged("InsuranceFee1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceFee2() As Integer
            Get
                Return Me.InsuranceFee2Field
            End Get
            Set
                If (Me.InsuranceFee2Field.Equals(value) <> true) Then
                    Me.InsuranceFee2Field = value
                    Me.RaisePropertyChanged("InsuranceFee2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceFee3() As Integer
            Get
                Return Me.InsuranceFee3Field
            End Get
            Set
                If (Me.InsuranceFee3Field.Equals(value) <> true) Then
                    Me.InsuranceFee3Field = value
                    Me.RaisePropertyChanged("InsuranceFee3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumOfEmployees1() As Integer
            Get
                Return Me.NumOfEmployees1Field
            End Get
            Set
                If (Me.NumOfEmployees1Field.Equals(value) <> true) Then
                    Me.NumOfEmployees1Field = value
                    Me.RaisePropertyChanged("NumOfEmployees1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumOfEmployees2() As Integer
            Get
                Return Me.NumOfEmployees2Field
            End Get
            Set
                If (Me.NumOfEmployees2Field.Equals(value) <> true) Then
                    Me.NumOfEmployees2Field = value
                    Me.RaisePropertyChanged("NumOfEmployees2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumOfEmployees3() As Integer
            Get
                Return Me.NumOfEmployees3Field
            End Get
            Set
                If (Me.NumOfEmployees3Field.Equals(value) <> true) Then
                    Me.NumOfEmployees3Field = value
                    Me.RaisePropertyChanged("NumOfEmployees3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReducedSalaryEmployees1() As Integer
            Get
                Return Me.ReducedSalaryEmployees1Field
            End Get
            Set
                If (Me.ReducedSalaryEmployees1Field.Equals(value) <> true) Then
                    Me.ReducedSalaryEmployees1Field = value
                    Me.RaisePropertyChanged("ReducedSalaryEmployees1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReducedSalaryEmployees2() As Integer
            Get
                Return Me.ReducedSalaryEmployees2Field
            End Get
            Set
                If (Me.ReducedSalaryEmployees2Field.Equals(value) <> true) Then
                    Me.ReducedSalaryEmployees2Field = value
                    Me.RaisePropertyChanged("ReducedSalaryEmployees2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReducedSalaryEmployees3() As Integer
            Get
                Return Me.ReducedSalaryEmployees3Field
            End Get
            Set
                If (Me.ReducedSalaryEmployees3Field.Equals(value) <> true) Then
                    Me.ReducedSalaryEmployees3Field = value
                    Me.RaisePropertyChanged("ReducedSalaryEmployees3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReducedSalaryEmployers1() As Integer
            Get
                Return Me.ReducedSalaryEmployers1Field
            End Get
            Set
                If (Me.ReducedSalaryEmployers1Field.Equals(value) <> true) Then
                    Me.ReducedSalaryEmployers1Field = value
                    Me.RaisePropertyChanged("ReducedSalaryEmployers1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReducedSalaryEmployers2() As Integer
            Get
                Return Me.ReducedSalaryEmployers2Field
            End Get
            Set
                If (Me.ReducedSalaryEmployers2Field.Equals(value) <> true) Then
                    Me.ReducedSalaryEmployers2Field = value
                    Me.RaisePropertyChanged("ReducedSalaryEmployers2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReducedSalaryEmployers3() As Integer
            Get
                Return Me.ReducedSalaryEmployers3Field
            End Get
            Set
                If (Me.ReducedSalaryEmployers3Field.Equals(value) <> true) Then
                    Me.ReducedSalaryEmployers3Field = value
                    Me.RaisePropertyChanged("ReducedSalaryEmployers3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportData() As WindowsApplication1.ServiceReference1.ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportDataField, value) <> true) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As WindowsApplication1.ServiceReference1.Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReporterField, value) <> true) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalSalary1() As Integer
            Get
                Return Me.TotalSalary1Field
            End Get
            Set
                If (Me.TotalSalary1Field.Equals(value) <> true) Then
                    Me.TotalSalary1Field = value
                    Me.RaisePropertyChanged("TotalSalary1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalSalary2() As Integer
            Get
                Return Me.TotalSalary2Field
            End Get
            Set
                If (Me.TotalSalary2Field.Equals(value) <> true) Then
                    Me.TotalSalary2Field = value
                    Me.RaisePropertyChanged("TotalSalary2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalSalary3() As Integer
            Get
                Return Me.TotalSalary3Field
            End Get
            Set
                If (Me.TotalSalary3Field.Equals(value) <> true) Then
                    Me.TotalSalary3Field = value
                    Me.RaisePropertyChanged("TotalSalary3")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Two numbered groups instead of Form102's three. It adds ExemptSalary, FullSalary1,
    ''' ReducedSalary1, NumOfAdditionalEmployees1 and InsuranceFeeCredit3, with ActualPayment as a
    ''' Double. Like Form102 it computes no totals.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form612", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form612
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActualPaymentField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        ''' <summary>
        ''' Exempt, full and reduced amounts are independent Integers; none is derived from another.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExemptSalary1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExemptSalary2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullSalary1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceFee1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceFee2Field As Integer
        
        ''' <summary>
        ''' Named with suffix 3 although the other members here use only groups 1 and 2.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InsuranceFeeCredit3Field As Integer
        
        ''' <summary>
        ''' An Integer count separate from NumOfEmployees1.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumOfAdditionalEmployees1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumOfEmployees1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumOfEmployees2Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReducedSalary1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDataField As WindowsApplication1.ServiceReference1.ReportData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As WindowsApplication1.ServiceReference1.Reporter
        
        ''' <summary>
        ''' The same Integer limit as Form102's totals applies.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalSalary1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalSalary2Field As Integer
        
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
        Public Property ActualPayment() As Double
            Get
                Return Me.ActualPaymentField
            End Get
            Set
                If (Me.ActualPaymentField.Equals(value) <> true) Then
                    Me.ActualPaymentField = value
                    Me.RaisePropertyChanged("ActualPayment")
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
        Public Property ExemptSalary1() As Integer
            Get
                Return Me.ExemptSalary1Field
            End Get
            Set
                If (Me.ExemptSalary1Field.Equals(value) <> true) Then
                    Me.ExemptSalary1Field = value
                    Me.RaisePropertyChanged("ExemptSalary1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExemptSalary2() As Integer
            Get
                Return Me.ExemptSalary2Field
            End Get
            Set
                If (Me.ExemptSalary2Field.Equals(value) <> true) Then
                    Me.ExemptSalary2Field = value
                    Me.RaisePropertyChanged("ExemptSalary2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FullSalary1() As Integer
            Get
                Return Me.FullSalary1Field
            End Get
            Set
                If (Me.FullSalary1Field.Equals(value) <> true) Then
                    Me.FullSalary1Field = value
                    Me.RaisePropertyChanged("FullSalary1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceFee1() As Integer
            Get
                Return Me.InsuranceFee1Field
            End Get
            Set
                If (Me.InsuranceFee1Field.Equals(value) <> true) Then
                    Me.InsuranceFee1Field = value
                    Me.RaisePropertyChanged("InsuranceFee1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceFee2() As Integer
            Get
                Return Me.InsuranceFee2Field
            End Get
            Set
                If (Me.InsuranceFee2Field.Equals(value) <> true) Then
                    Me.InsuranceFee2Field = value
                    Me.RaisePropertyChanged("InsuranceFee2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsuranceFeeCredit3() As Integer
            Get
                Return Me.InsuranceFeeCredit3Field
            End Get
            Set
                If (Me.InsuranceFeeCredit3Field.Equals(value) <> true) Then
                    Me.InsuranceFeeCredit3Field = value
                    Me.RaisePropertyChanged("InsuranceFeeCredit3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumOfAdditionalEmployees1() As Integer
            Get
                Return Me.NumOfAdditionalEmployees1Field
            End Get
            Set
                If (Me.NumOfAdditionalEmployees1Field.Equals(value) <> true) Then
                    Me.NumOfAdditionalEmployees1Field = value
                    Me.RaisePropertyChanged("NumOfAdditionalEmployees1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumOfEmployees1() As Integer
            Get
                Return Me.NumOfEmployees1Field
            End Get
            Set
                If (Me.NumOfEmployees1Field.Equals(value) <> true) Then
                    Me.NumOfEmployees1Field = value
                    Me.RaisePropertyChanged("NumOfEmployees1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumOfEmployees2() As Integer
            Get
                Return Me.NumOfEmployees2Field
            End Get
            Set
                If (Me.NumOfEmployees2Field.Equals(value) <> true) Then
                    Me.NumOfEmployees2Field = value
                    Me.RaisePropertyChanged("NumOfEmployees2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReducedSalary1() As Integer
            Get
                Return Me.ReducedSalary1Field
            End Get
            Set
                If (Me.ReducedSalary1Field.Equals(value) <> true) Then
                    Me.ReducedSalary1Field = value
                    Me.RaisePropertyChanged("ReducedSalary1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportData() As WindowsApplication1.ServiceReference1.ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportDataField, value) <> true) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As WindowsApplication1.ServiceReference1.Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReporterField, value) <> true) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalSalary1() As Integer
            Get
                Return Me.TotalSalary1Field
            End Get
            Set
                If (Me.TotalSalary1Field.Equals(value) <> true) Then
                    Me.TotalSalary1Field = value
                    Me.RaisePropertyChanged("TotalSalary1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalSalary2() As Integer
            Get
                Return Me.TotalSalary2Field
            End Get
            Set
                If (Me.TotalSalary2Field.Equals(value) <> true) Then
                    Me.TotalSalary2Field = value
                    Me.RaisePropertyChanged("TotalSalary2")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Has no DataMember at all. Every element the service sends for this type lands in
    ''' ExtensionData and is written back unchanged when the object is sent again. Nothing inside
    ''' the class calls RaisePropertyChanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form6062", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form6062
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Memberless like Form6062. Its content can be carried only through ExtensionData, and code
    ''' cannot read it by name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form6978", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form6978
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same empty shape. A subclass could raise PropertyChanged through the Protected
    ''' RaisePropertyChanged, but nothing in this class does.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form6631", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form6631
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds a ReportData and a byte buffer only. Unlike Form100 or Form659 it has no ErrorInfo or
    ''' Reporter, so a caller has no Exists flag to test on it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form126", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form126
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Byte array sent as base64. Only assigning a different array raises "FileBuffer".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileBufferField() As Byte
        
        ''' <summary>
        ''' Names the report this buffer belongs to; held by reference.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDataField As WindowsApplication1.ServiceReference1.ReportData
        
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
        Public Property FileBuffer() As Byte()
            Get
                Return Me.FileBufferField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileBufferField, value) <> true) Then
                    Me.FileBufferField = value
                    Me.RaisePropertyChanged("FileBuffer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReportData() As WindowsApplication1.ServiceReference1.ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportDataField, value) <> true) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds ReportData, Reporter and ErrorInfo with no report values of its own.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Form659", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Form659
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The ErrorInfo to test after a call that returns a Form659.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As WindowsApplication1.ServiceReference1.ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReportDataField As WindowsApplication1.ServiceReference1.ReportData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReporterField As WindowsApplication1.ServiceReference1.Reporter
        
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
        Public Property ReportData() As WindowsApplication1.ServiceReference1.ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReportDataField, value) <> true) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Reporter() As WindowsApplication1.ServiceReference1.Reporter
            Get
                Return Me.ReporterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReporterField, value) <> true) Then
                    Me.ReporterField = value
                    Me.RaisePropertyChanged("Reporter")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Memberless, so its data can pass only through ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EmployeeSalary102", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class EmployeeSalary102
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' No DataMember, so code reads nothing from it by name; its elements only round-trip.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DownloadFileInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class DownloadFileInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Empty contract like DownloadFileInfo; the event is declared but never raised here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FileListToDownload", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class FileListToDownload
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries no named members; whatever comes for it stays in ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UploadReceive", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class UploadReceive
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Empty and unrelated to Citizen: it neither inherits from it nor holds one.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ForeignCitizen", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class ForeignCitizen
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' No members of its own; any file details come only as extension data.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RemoteFileInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class RemoteFileInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Memberless. Its ExtensionData is the only way its content reaches client code.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PlannedDownTime", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class PlannedDownTime
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Empty contract with only the extension store and the event.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DummyEnumClass", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class DummyEnumClass
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Claim type of a reserve period; the grid's "1 - מקור" gives Original.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ClaimType501Enum", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices")>  _
    Public Enum ClaimType501Enum
        
        ''' <summary>
        ''' The default of an unassigned ClaimType501Enum field, so a value never set goes out as
        ''' zEmpty rather than Original.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        zEmpty = 0
        
        ''' <summary>
        ''' The serializer writes the member name, not the number. A value outside the two marked
        ''' members, such as CType(2, ClaimType501Enum), cannot be serialized and throws.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Original = 1
    End Enum
    
    ''' <summary>
    ''' Fault detail the service throws when its input fails validation: one ValidationDetail per
    ''' broken rule.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ValidationFault", [Namespace]:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation"),  _
     System.SerializableAttribute()>  _
    Public Class ValidationFault
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The fault detail arrives through FaultException(Of ValidationFault).
        ''' btnGetRequestsList_Click passes ex.Detail, this whole object, to AssignErrorToErrorInfo.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing when the detail carries no list, so a loop over Details needs a Nothing check
        ''' first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DetailsField() As WindowsApplication1.ServiceReference1.ValidationDetail
        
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
        ''' An array that holds the rules broken in a single call, one entry each.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Details() As WindowsApplication1.ServiceReference1.ValidationDetail()
            Get
                Return Me.DetailsField
            End Get
            Set
                ' Editing an element of the current array raises nothing; only a new array counts.
                If (Object.ReferenceEquals(Me.DetailsField, value) <> true) Then
                    Me.DetailsField = value
                    Me.RaisePropertyChanged("Details")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Two strings, Key and Message, with no ErrorInfo of their own. In this file the type is
    ''' referenced only from ValidationFault.Details.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ValidationDetail", [Namespace]:="http://www.microsoft.com/practices/EnterpriseLibrary/2007/01/wcf/validation"),  _
     System.SerializableAttribute()>  _
    Public Class ValidationDetail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A String compared by reference in the setter; no meaning is given to its text here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KeyField As String
        
        ''' <summary>
        ''' The text for one broken rule.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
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
                If (Object.ReferenceEquals(Me.KeyField, value) <> true) Then
                    Me.KeyField = value
                    Me.RaisePropertyChanged("Key")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
