''' <summary>The connection test (ButBdiktConnection) against the stand-in service, up and down.</summary>
Public Class ConnectionTests

    ''' <summary>
    ''' Shows a fresh main form and clicks its connection test button. Single makes the test fail
    ''' unless the click brings up exactly one form, and the returned dictionary holds that form's
    ''' texts. Disposing the form ends with the Using block, after the answer is taken.
    ''' </summary>
    Private Shared Function ClickConnection() As Dictionary(Of String, String)
        Using frm As New FrmDev102BL
            frm.Show()
            Return Answer(Sub() CType(Ctl(frm, "ButBdiktConnection"), Button).PerformClick()).Single()
        End Using
    End Function

    <Fact>
    Public Sub ConnectionTest_ServiceUp_ReportsSuccess()
        Dim service As ReportingService.Service = Nothing
        ' StartService fills service through its argument and returns the handle that stops it, so
        ' the click must run inside this Using.
        Using StartService(service)
            Assert.Contains("עבר בהצלחה", ClickConnection()("msgbox_text"))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionTest_ServiceDown_ShowsFailureInErrorForm()
        ' No service is started here, so the same click must end in the error form.
        Dim seen = ClickConnection()
        Assert.Equal("ErrorForm", seen("Form"))
        Assert.Contains("שגיאת מערכת", seen("textBoxDescription"))
        Assert.Contains("ConnectFailure", seen("textSystemErrorsDes"))
    End Sub
End Class
