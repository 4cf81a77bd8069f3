' Holds data contract types for a remote service: Column2Of612, Column3Of612, Form613,
' EmployeeHalat613 and Form613_v2, whose values the DataContractSerializer reads and writes
' through the properties marked DataMember. Each value lives in a private backing field behind a
' property whose setter stores a new value and then raises PropertyChanged, or does nothing when
' the value is unchanged. Form613 and Form613_v2 each hold an array of EmployeeHalat613 rows, and
' every type carries its own ErrorInfo reference. The types share no state, and their properties
' can be set in any order.
Namespace ServiceReference1
    
    ''' <summary>
    ''' Column2Of612 holds four Integer values and an ErrorInfo. The contract name and namespace in
    ''' DataContractAttribute decide how its XML elements are matched, so renaming the class is
    ''' harmless but changing either attribute argument stops it matching the service's data.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Column2Of612", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"),  _
     System.SerializableAttribute()>  _
    Public Class Column2Of612
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the round-trip extension data out of formatters driven by
        ''' SerializableAttribute. The DataContractSerializer fills it through the ExtensionData
        ''' property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a SerializableAttribute-based formatter read a stream that lacks this
        ''' field, leaving it at 0 rather than failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DBL6Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorInfoField As ErrorInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExemptIncomeDBL3Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberOfEmployeesL1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaidSalaryL2Field As Integer
        
        ''' <summary>
        ''' The DataContractSerializer puts any XML elements it does not recognise here and writes
        ''' them back out on the next serialization, so a round trip keeps extra data.
        ''' Browsable(false) hides it from property grids. Unlike the data properties, this setter
        ''' raises no PropertyChanged.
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
        ''' DataMember with no Name or Order means the element is named after the property and
        ''' placed in alphabetical order among the members. Renaming the property therefore changes
        ''' both the wire name and the position of the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DBL6() As Integer
            Get
                Return Me.DBL6Field
            End Get
            Set
                ' Integer.Equals compares values. If DBL6 holds 5, setting it to 5 changes nothing
                ' and raises no event, while setting it to 6 stores 6 and raises PropertyChanged
                ' with "DBL6".
                If (Me.DBL6Field.Equals(value) <> true) Then
                    Me.DBL6Field = value
                    Me.RaisePropertyChanged("DBL6")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorInfo() As ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                ' For a reference, only a different instance counts as a change. Assigning Nothing
                ' over Nothing raises nothing, while replacing an object with Nothing, or the
                ' reverse, raises "ErrorInfo". Changing members inside the same ErrorInfo object
                ' never reaches this setter.
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When the element is missing from the XML, the setter is not called and the value stays
        ''' 0, the Integer default. A missing value and a real 0 therefore look the same.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExemptIncomeDBL3() As Integer
            Get
                Return Me.ExemptIncomeDBL3Field
            End Get
            Set
                If (Me.ExemptIncomeDBL3Field.Equals(value) <> true) Then
                    Me.ExemptIncomeDBL3Field = value
                    Me.RaisePropertyChanged("ExemptIncomeDBL3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumberOfEmployeesL1() As Integer
            Get
                Return Me.NumberOfEmployeesL1Field
            End Get
            Set
                ' An Integer holds only values from -2,147,483,648 to 2,147,483,647. An incoming
                ' element beyond that range cannot be read into this property.
                If (Me.NumberOfEmployeesL1Field.Equals(value) <> true) Then
                    Me.NumberOfEmployeesL1Field = value
                    Me.RaisePropertyChanged("NumberOfEmployeesL1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaidSalaryL2() As Integer
            Get
                Return Me.PaidSalaryL2Field
            End Get
            Set
                If (Me.PaidSalaryL2Field.Equals(value) <> true) Then
                    Me.PaidSalaryL2Field = value
                    Me.RaisePropertyChanged("PaidSalaryL2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Binding clients subscribe here. The setters raise it only after the backing field
        ''' already holds the new value, so a handler that reads the property sees the updated
        ''' value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter passes its own property name as a literal string. A misspelt name still
        ''' raises the event, but listeners bound to the real property miss the update.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field Visual Basic creates for the
            ' event. Copying it to a local means a handler removed on another thread between the
            ' test and the call cannot leave a null delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, so no event arguments are built and the
            ' setter just stores the value.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the thread that called the setter. An exception
                ' thrown by a handler therefore passes back through the setter, after the field
                ' has already changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Column3Of612 holds one Integer, DiscountDBL7, plus an ErrorInfo, and follows the same field,
    ''' notification and extension-data pattern as Column2Of612.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="Column3Of612", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"), System.SerializableAttribute()>
    Public Class Column3Of612
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Marked NonSerialized for the same reason as in Column2Of612: only the
        ''' DataContractSerializer path fills and writes it.
        ''' </summary>
        <System.NonSerializedAttribute()> Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> Private DiscountDBL7Field As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> Private ErrorInfoField As ErrorInfo

        <Global.System.ComponentModel.BrowsableAttribute(false)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DiscountDBL7() As Integer
            Get
                Return Me.DiscountDBL7Field
            End Get
            Set
                ' Setting DiscountDBL7 from 0 to 0, as on a fresh instance, raises no event.
                ' Setting it from 0 to 15 stores 15 and raises "DiscountDBL7".
                If (Me.DiscountDBL7Field.Equals(value) <> true) Then
                    Me.DiscountDBL7Field = value
                    Me.RaisePropertyChanged("DiscountDBL7")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ErrorInfo() As ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                ' Comparison is by identity, so assigning a freshly built ErrorInfo with the same
                ' contents as the current one still raises "ErrorInfo".
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Form613 gathers the form-level totals, the rate, the minimum wage, report metadata and the
    ''' employee rows into one contract object. It has no base type in common with Form613_v2, so
    ''' code that handles both must copy each member across by hand.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="Form613", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"), System.SerializableAttribute()>
    Public Class Form613
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private BarCodePaymentAmountField As Integer

        ''' <summary>
        ''' DBEmployeeRate is the only Decimal member of this type. Every other numeric member is an
        ''' Integer, so the type allows no fractional values except the rate.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private DBEmployeeRateField As Decimal

        ''' <summary>
        ''' The array is kept by reference and never copied. Callers that change elements of the
        ''' array they passed in change this object's data directly, and nothing is raised.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private EmployeeHalats613Field() As EmployeeHalat613

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private EmployeeMinimumWageField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ErrorInfoField As ErrorInfo

        ''' <summary>
        ''' FormName is carried as data, and this type does not check it against its contract name.
        ''' An empty string and Nothing are distinct values here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private FormNameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ReportDataField As ReportData

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ReporterField As Reporter

        ''' <summary>
        ''' TotalDB is stored as given. The shown code never computes it from the rows in
        ''' EmployeeHalats613, so keeping the two consistent is up to whoever fills the object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TotalDBField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TotalNumberOfMonthsToBePaydField As Integer

        <Global.System.ComponentModel.BrowsableAttribute(false)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BarCodePaymentAmount() As Integer
            Get
                Return Me.BarCodePaymentAmountField
            End Get
            Set
                If (Me.BarCodePaymentAmountField.Equals(value) <> true) Then
                    Me.BarCodePaymentAmountField = value
                    Me.RaisePropertyChanged("BarCodePaymentAmount")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DBEmployeeRate() As Decimal
            Get
                Return Me.DBEmployeeRateField
            End Get
            Set
                ' Decimal.Equals compares numeric value and ignores scale. If the field holds 1.0
                ' and the new value is 1.00, no event fires and the field keeps 1.0, so the scale
                ' sent on the wire stays as before.
                If (Me.DBEmployeeRateField.Equals(value) <> true) Then
                    Me.DBEmployeeRateField = value
                    Me.RaisePropertyChanged("DBEmployeeRate")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EmployeeHalats613() As EmployeeHalat613()
            Get
                Return Me.EmployeeHalats613Field
            End Get
            Set
                ' Only a new array instance raises "EmployeeHalats613". Swapping one element
                ' inside the current array, or assigning the same array again, does not.
                If (Object.ReferenceEquals(Me.EmployeeHalats613Field, value) <> true) Then
                    Me.EmployeeHalats613Field = value
                    Me.RaisePropertyChanged("EmployeeHalats613")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EmployeeMinimumWage() As Integer
            Get
                Return Me.EmployeeMinimumWageField
            End Get
            Set
                If (Me.EmployeeMinimumWageField.Equals(value) <> true) Then
                    Me.EmployeeMinimumWageField = value
                    Me.RaisePropertyChanged("EmployeeMinimumWage")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property FormName() As String
            Get
                Return Me.FormNameField
            End Get
            Set
                ' Strings are compared by reference, not by text. Assigning "A" built at run time
                ' over an equal but separate "A" stores the new instance and raises "FormName".
                If (Object.ReferenceEquals(Me.FormNameField, value) <> true) Then
                    Me.FormNameField = value
                    Me.RaisePropertyChanged("FormName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ReportData() As ReportData
            Get
                Return Me.ReportDataField
            End Get
            Set
                ' ReportData and Reporter follow the identity rule of the other reference members.
                ' A change to a member of either object never raises an event on Form613.
                If (Object.ReferenceEquals(Me.ReportDataField, value) <> true) Then
                    Me.ReportDataField = value
                    Me.RaisePropertyChanged("ReportData")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Reporter() As Reporter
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TotalDB() As Integer
            Get
                Return Me.TotalDBField
            End Get
            Set
                If (Me.TotalDBField.Equals(value) <> true) Then
                    Me.TotalDBField = value
                    Me.RaisePropertyChanged("TotalDB")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TotalNumberOfMonthsToBePayd() As Integer
            Get
                Return Me.TotalNumberOfMonthsToBePaydField
            End Get
            Set
                ' As with every Integer member, a value absent from the XML leaves 0 in place, and
                ' no event fires during that skip.
                If (Me.TotalNumberOfMonthsToBePaydField.Equals(value) <> true) Then
                    Me.TotalNumberOfMonthsToBePaydField = value
                    Me.RaisePropertyChanged("TotalNumberOfMonthsToBePayd")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' EmployeeHalat613 is one row of the employee array in Form613 and Form613_v2, holding a
    ''' Citizen, an ErrorInfo and an Integer Index.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="EmployeeHalat613", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"), System.SerializableAttribute()>
    Public Class EmployeeHalat613
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CitizenField As Citizen

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ErrorInfoField As ErrorInfo

        ''' <summary>
        ''' Nothing here ties Index to the row's position in the parent array or keeps it unique.
        ''' Two rows may both hold Index 3, and a row at array position 0 may hold any Index.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private IndexField As Integer

        <Global.System.ComponentModel.BrowsableAttribute(false)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Citizen() As Citizen
            Get
                Return Me.CitizenField
            End Get
            Set
                ' Citizen is stored by reference. Because the same row object may sit in more than
                ' one parent array, a new Citizen assigned here shows in every array that holds
                ' this row.
                If (Object.ReferenceEquals(Me.CitizenField, value) <> true) Then
                    Me.CitizenField = value
                    Me.RaisePropertyChanged("Citizen")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ErrorInfo() As ErrorInfo
            Get
                Return Me.ErrorInfoField
            End Get
            Set
                ' Row-level ErrorInfo is kept apart from the parent form's ErrorInfo, and setting
                ' one never touches the other.
                If (Object.ReferenceEquals(Me.ErrorInfoField, value) <> true) Then
                    Me.ErrorInfoField = value
                    Me.RaisePropertyChanged("ErrorInfo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Index() As Integer
            Get
                Return Me.IndexField
            End Get
            Set
                If (Me.IndexField.Equals(value) <> true) Then
                    Me.IndexField = value
                    Me.RaisePropertyChanged("Index")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Form613_v2 repeats the Form613 members except TotalNumberOfMonthsToBePayd, and adds
    ''' NumOfEmployeesBelowMinimum, TotalNumberOfEmployeesToBePay and TotalSalaryToCalculateDB. It
    ''' is a separate contract, named Form613_v2, so the two cannot be serialized in place of each
    ''' other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="Form613_v2", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices"), System.SerializableAttribute()>
    Public Class Form613_v2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private BarCodePaymentAmountField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private DBEmployeeRateField As Decimal

        ''' <summary>
        ''' Holds the same EmployeeHalat613 row type as Form613, so one row object can be placed in
        ''' arrays of both form types.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private EmployeeHalats613Field() As EmployeeHalat613

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private EmployeeMinimumWageField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ErrorInfoField As ErrorInfo

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private FormNameField As String

        ''' <summary>
        ''' Like the other counts and totals, this member is never derived from the rows. If three
        ''' rows are for employees below the minimum, the number 3 must still be set here by the
        ''' caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NumOfEmployeesBelowMinimumField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ReportDataField As ReportData

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ReporterField As Reporter

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TotalDBField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TotalNumberOfEmployeesToBePayField As Integer

        ''' <summary>
        ''' TotalSalaryToCalculateDB is an Integer, so a salary total over 2,147,483,647 cannot be
        ''' held. Summing many row salaries into it in Visual Basic with overflow checks on raises
        ''' OverflowException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TotalSalaryToCalculateDBField As Integer

        <Global.System.ComponentModel.BrowsableAttribute(false)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BarCodePaymentAmount() As Integer
            Get
                Return Me.BarCodePaymentAmountField
            End Get
            Set
                If (Me.BarCodePaymentAmountField.Equals(value) <> true) Then
                    Me.BarCodePaymentAmountField = value
                    Me.RaisePropertyChanged("BarCodePaymentAmount")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DBEmployeeRate() As Decimal
            Get
                Return Me.DBEmployeeRateField
            End Get
            Set
                ' Decimal.Equals ignores scale here too: if the field holds 0.5, setting 0.50
                ' raises nothing and the stored value stays 0.5.
                If (Me.DBEmployeeRateField.Equals(value) <> true) Then
                    Me.DBEmployeeRateField = value
                    Me.RaisePropertyChanged("DBEmployeeRate")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EmployeeHalats613() As EmployeeHalat613()
            Get
                Return Me.EmployeeHalats613Field
            End Get
            Set
                ' Setting Nothing keeps the array absent, and the serializer writes it as a nil
                ' element. An empty array is a different instance, so it raises
                ' "EmployeeHalats613" and is written as an empty element.
                If (Object.ReferenceEquals(Me.EmployeeHalats613Field, value) <> true) Then
                    Me.EmployeeHalats613Field = value
                    Me.RaisePropertyChanged("EmployeeHalats613")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EmployeeMinimumWage() As Integer
            Get
                Return Me.EmployeeMinimumWageField
            End Get
            Set
                If (Me.EmployeeMinimumWageField.Equals(value) <> true) Then
                    Me.EmployeeMinimumWageField = value
                    Me.RaisePropertyChanged("EmployeeMinimumWage")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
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

        <System.Runtime.Serialization.DataMemberAttribute()>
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NumOfEmployeesBelowMinimum() As Integer
            Get
                Return Me.NumOfEmployeesBelowMinimumField
            End Get
            Set
                ' Setting the same count again raises nothing. Going from 2 to 4 stores 4 and
                ' raises "NumOfEmployeesBelowMinimum".
                If (Me.NumOfEmployeesBelowMinimumField.Equals(value) <> true) Then
                    Me.NumOfEmployeesBelowMinimumField = value
                    Me.RaisePropertyChanged("NumOfEmployeesBelowMinimum")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ReportData() As ReportData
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Reporter() As Reporter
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

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TotalDB() As Integer
            Get
                Return Me.TotalDBField
            End Get
            Set
                If (Me.TotalDBField.Equals(value) <> true) Then
                    Me.TotalDBField = value
                    Me.RaisePropertyChanged("TotalDB")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TotalNumberOfEmployeesToBePay() As Integer
            Get
                Return Me.TotalNumberOfEmployeesToBePayField
            End Get
            Set
                If (Me.TotalNumberOfEmployeesToBePayField.Equals(value) <> true) Then
                    ' Only this member's name is raised. Listeners that show totals computed from
                    ' it must react to this name themselves, because no related property raises
                    ' its own event.
                    Me.TotalNumberOfEmployeesToBePayField = value
                    Me.RaisePropertyChanged("TotalNumberOfEmployeesToBePay")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TotalSalaryToCalculateDB() As Integer
            Get
                Return Me.TotalSalaryToCalculateDBField
            End Get
            Set
                ' TotalSalaryToCalculateDB keeps whatever whole number was last set. Any
                ' fractional salary the caller works with must be rounded before it can be stored.
                If (Me.TotalSalaryToCalculateDBField.Equals(value) <> true) Then
                    Me.TotalSalaryToCalculateDBField = value
                    Me.RaisePropertyChanged("TotalSalaryToCalculateDB")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This copy is separate from the identical method in the other four types. A change to how
        ''' notification works must be made in each type.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the event's hidden delegate field once into a local, so the test for Nothing
            ' and the call that follows use the same delegate.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is this Form613_v2 instance, so a handler shared across several forms
                ' can tell from the sender which form changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
