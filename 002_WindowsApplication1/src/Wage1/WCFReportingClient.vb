' Acts as the WCF client proxy for the IWCFReporting service. Each operation passes its argument
' unchanged to the channel that ClientBase builds, and returns whatever the service sends back.
' The constructor that is used decides the binding and the endpoint address. After that, every
' call goes through that same client instance.
Namespace Wage1

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WCFReportingClient
        Inherits System.ServiceModel.ClientBase(Of WindowsApplication1.Wage1.IWCFReporting)
        Implements WindowsApplication1.Wage1.IWCFReporting

        ''' <summary>
        ''' Reads the binding and address from the application configuration file, using the
        ''' endpoint configured for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Selects one named endpoint element from the configuration file.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Keeps the named endpoint's binding settings but replaces its address with the given URI
        ''' string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Builds the client entirely in code, with no lookup in the configuration file.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function CheckMonthly(ByVal wage As Wage) As Results Implements IWCFReporting.CheckMonthly
            ' The Channel property creates the channel on first access and then reuses it, so
            ' every operation here shares one channel.
            Return MyBase.Channel.CheckMonthly(wage)
        End Function

        Public Function CheckOnDemand(ByVal wage As Wage) As Results Implements IWCFReporting.CheckOnDemand
            Return MyBase.Channel.CheckOnDemand(wage)
        End Function

        Public Function ComCheck(ByVal sender As String) As String Implements IWCFReporting.ComCheck
            Return MyBase.Channel.ComCheck(sender)
        End Function

        Public Function DeleteReportOnDemand(ByVal deleteOnDemandObj As DeleteOnDemandObj) As Results Implements IWCFReporting.DeleteReportOnDemand
            Return MyBase.Channel.DeleteReportOnDemand(deleteOnDemandObj)
        End Function

        Public Function FeedbackRequest(ByVal feedback As Feedback) As Results Implements IWCFReporting.FeedbackRequest
            Return MyBase.Channel.FeedbackRequest(feedback)
        End Function

        Public Function FeedbackRequest_V2(ByVal feedback As Feedback_New) As Results Implements IWCFReporting.FeedbackRequest_V2
            Return MyBase.Channel.FeedbackRequest_V2(feedback)
        End Function

        Public Function GetErrorByNum(ByVal errorNumber As String) As [Error] Implements IWCFReporting.GetErrorByNum
            Return MyBase.Channel.GetErrorByNum(errorNumber)
        End Function

        Public Function GetPoolRequest(ByVal pool As Pool) As KeyValue() Implements IWCFReporting.GetPoolRequest
            Return MyBase.Channel.GetPoolRequest(pool)
        End Function

        Public Function ReportMonthly(ByVal wage As Wage) As Results Implements IWCFReporting.ReportMonthly
            Return MyBase.Channel.ReportMonthly(wage)
        End Function

        Public Function ReportOnDemand(ByVal wage As Wage) As Results Implements IWCFReporting.ReportOnDemand
            ' Like every operation here, this call blocks until the service replies or the
            ' binding's send timeout expires. Service faults and communication failures arrive as
            ' exceptions.
            Return MyBase.Channel.ReportOnDemand(wage)
        End Function
    End Class
End Namespace
