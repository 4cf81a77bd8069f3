''' <summary>The connection test (ButBdiktConnection) against the stand-in service, up and down.</summary>
Public Class ConnectionTests

    Private Shared Function ClickConnection() As List(Of String)
        Using frm As New FrmDev102BL
            frm.Show()
            Return AnswerMessages(Sub() CType(frm.Controls.Find("ButBdiktConnection", True)(0), Button).PerformClick())
        End Using
    End Function

    <Fact>
    Public Sub ConnectionTest_ServiceUp_ReportsSuccess()
        Dim service As ReportingService.Service = Nothing
        Using StartService(service)
            Dim lstTexts = ClickConnection()
            Assert.Equal(1, lstTexts.Count)
            Assert.Contains("עבר בהצלחה", lstTexts(0))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionTest_ServiceDown_ShowsFailureInErrorForm()
        Dim lstTexts = ClickConnection()
        Assert.Equal(1, lstTexts.Count)
        Assert.Contains("שגיאת מערכת", lstTexts(0))
        Assert.Contains("ConnectFailure", lstTexts(0))
    End Sub
End Class
