' Declares the wire types that a WCF client uses to talk to two remote services. The first
' namespace holds data-contract enums that the DataContractSerializer writes and reads by member
' name. The second namespace holds a synchronous service contract whose operations send request
' objects and receive result objects. The enums and the interface share no state. The only
' ordering they impose is that each name and Action string must stay in step with the service's
' published contract.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace ServiceReference1
    
    ''' <summary>
    ''' The Name and Namespace pair fixes the contract identity on the wire, so renaming the VB enum
    ''' is harmless but changing either string breaks matching with the service. Because
    ''' EnumMemberAttribute sets no Value, each member travels as its own name. Renaming a member
    ''' changes what is sent. An incoming name with no matching member makes deserialization throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PropertyCodeNameEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices")>  _
    Public Enum PropertyCodeNameEnum
        
        ''' <summary>
        ''' Zero is the default of any unset field of this enum type, so a field that is never
        ''' assigned serializes as PaidSalaryWithMax rather than being omitted.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PaidSalaryWithMax = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PaidSalary = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AdditionalPaidSalary = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnNotificationAmount = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AdaptationAmount = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EmployeeType = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PercentageJobPart = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MonthWorkingPaydDays = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MonthWorkingDays = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DailyRequiredHours = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MonthWorkingHours = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MonthAdditionalWorkingHours = 11
        
        ''' <summary>
        ''' The numbers are not sent on the wire, only the names. However, code that casts integers
        ''' to this enum relies on them, and under Option Strict that cast must be explicit, for
        ''' example CType(12, PropertyCodeNameEnum) gives TimeValue.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        TimeValue = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        WeekEmployingDays = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        IsShiftJob = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PaidVacationDaysOrHoures = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PaidVacationAmount = 16
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ExchangeVacationAmount = 17
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RedemptionVacationAmount = 18
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RemainingVacationDaysOrHoures = 19
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SeverancePackage = 20
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PaidIllnessDaysOrHoures = 21
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PaidIllnessAmount = 22
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RemainingIllnessDaysOrHoures = 23
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DBEmployee = 24
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DBHEmployee = 25
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DBBusiness = 26
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AdditionalJob = 27
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ControllingHolder = 28
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PopulationCode = 29
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AbsenceDaysOrHoures = 30
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AbsenceAmount = 31
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnsuitabilityHours = 32
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EmploymentTerminationCode = 33
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Miluim = 34
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DemeyPegiaa = 35
    End Enum
    
    ''' <summary>
    ''' Uses the same contract namespace as the other enums, so all of them must stay in step with
    ''' one service definition.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReserveServiceType501Enum", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices")>  _
    Public Enum ReserveServiceType501Enum
        
        ''' <summary>
        ''' Zero is the default value of an uninitialized enum field, so a field never assigned goes
        ''' out as zEmpty. A reader can therefore tell an unset choice from RegularService.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        zEmpty = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RegularService = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EconomyEmergencyService = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OneHalfDayService = 3
    End Enum
    
    ''' <summary>
    ''' Follows the same zEmpty-at-zero layout, so a newly created request object carries zEmpty
    ''' until a resolution is chosen.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Resolution501Enum", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices")>  _
    Public Enum Resolution501Enum
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        zEmpty = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RequestForApproval = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        RequestForCancellation = 2
    End Enum
    
    ''' <summary>
    ''' Has ten members, and the first two are zEmpty and Irrelevant, so "not set" and "explicitly
    ''' not applicable" stay distinct values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UnitCodeEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/BTL.B2B.WCF.BTLWCFB2BServices")>  _
    Public Enum UnitCodeEnum
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        zEmpty = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Irrelevant = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        NewShekel = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Percentage = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Years = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Months = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Weeks = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Days = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Hours = 8
        
        ''' <summary>
        ''' The member name is serialized as spelled, so it must stay Minits for the service to
        ''' recognize it.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Minits = 9
    End Enum
End Namespace

Namespace Wage1
    
    ''' <summary>
    ''' ConfigurationName must equal the contract attribute of the client endpoint in the
    ''' application configuration, or the channel cannot locate its endpoint. Every operation
    ''' returns its reply directly, so each call blocks the calling thread until the service answers
    ''' or the binding times out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="Wage1.IWCFReporting")>  _
    Public Interface IWCFReporting
        
        ''' <summary>
        ''' Action is the header WCF uses to route the request to the service operation, so it must
        ''' match the service's value exactly. A ReplyAction of an asterisk means no specific reply
        ''' action is fixed for this operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/CheckMonthly", ReplyAction:="*")>  _
        Function CheckMonthly(ByVal wage As Wage) As Results
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/CheckOnDemand", ReplyAction:="*")>  _
        Function CheckOnDemand(ByVal wage As Wage) As Results
        
        ''' <summary>
        ''' Takes and returns plain strings rather than data contracts, so it can be called without
        ''' building any request object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/ComCheck", ReplyAction:="*")>  _
        Function ComCheck(ByVal sender As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/DeleteReportOnDemand", ReplyAction:="*")>  _
        Function DeleteReportOnDemand(ByVal deleteOnDemandObj As DeleteOnDemandObj) As Results
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/FeedbackRequest", ReplyAction:="*")>  _
        Function FeedbackRequest(ByVal feedback As Feedback) As Results
        
        ''' <summary>
        ''' Takes Feedback_New instead of Feedback and has its own Action string. Both operations
        ''' exist side by side, and the service picks which one to run by that header.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/FeedbackRequest_V2", ReplyAction:="*")>  _
        Function FeedbackRequest_V2(ByVal feedback As Feedback_New) As Results
        
        ''' <summary>
        ''' Error is a Visual Basic keyword, so the return type name is bracketed to be usable as an
        ''' identifier.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/GetErrorByNum", ReplyAction:="*")>  _
        Function GetErrorByNum(ByVal errorNumber As String) As [Error]
        
        ''' <summary>
        ''' Returns an array, which may come back with zero elements, so callers should check its
        ''' length before indexing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/GetPoolRequest", ReplyAction:="*")>  _
        Function GetPoolRequest(ByVal pool As Pool) As KeyValue()
        
        ''' <summary>
        ''' Takes the same Wage parameter as CheckMonthly, so one populated object can be passed to
        ''' both operations. Each call is a separate request to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/ReportMonthly", ReplyAction:="*")>  _
        Function ReportMonthly(ByVal wage As Wage) As Results
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFReporting/ReportOnDemand", ReplyAction:="*")>  _
        Function ReportOnDemand(ByVal wage As Wage) As Results
    End Interface
End Namespace
