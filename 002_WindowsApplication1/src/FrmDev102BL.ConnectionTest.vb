Imports System.ServiceModel
Imports WindowsApplication1.ServiceReference1
Partial Class FrmDev102BL

    ''' <summary>
    ''' Connection test: TestConnection, then CheckBTLUser with the user of Module1's constants. Success is shown in
    ''' a message box; a refused user or a failed call in the error form.
    ''' </summary>
    Private Sub ButBdiktConnection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButBdiktConnection.Click
        Dim myService As New ServiceClient
        Try
            Cursor = Cursors.WaitCursor
            myService.TestConnection(New DummyEnumClass)
            Dim myUser As BTLUser = myService.CheckBTLUser(NewBTLUserReq())
            CloseServiceClient(myService)
            Cursor = Cursors.Default
            If myUser.ErrorInfo.Exists Then
                DisplayErrorInfo(myUser.ErrorInfo, Nothing)
            Else
                DisplayErr(myUser.ErrorInfo, True)
            End If
        Catch ex As FaultException(Of ValidationFault)
            CloseServiceClient(myService)
            Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex.Detail), Nothing)
        Catch ex As Exception
            CloseServiceClient(myService)
            Cursor = Cursors.Default
            DisplayErrorInfo(AssignErrorToErrorInfo(ex), Nothing)
        End Try
    End Sub
End Class
