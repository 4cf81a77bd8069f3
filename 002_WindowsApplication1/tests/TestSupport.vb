Imports System.Xml.Linq

''' <summary>
''' What the part 002 tests share: the stand-in service on the loopback port that the client endpoints of App.config
''' name (Mono reads a client section once per process, so the service goes where the config points), and the
''' answering of modal message boxes.
''' </summary>
Public Module TestSupport
    ''' <summary>Starts a new stand-in service where the client endpoints point; dispose to stop it.</summary>
    Public Function StartService(ByRef service As ReportingService.Service) As IDisposable
        Dim doc = XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        Dim intPort = New Uri(doc.Descendants("endpoint").First().Attribute("address").Value).Port
        ' Mono's web client resumes its calls on the caller's synchronization context; a form's would wait for the
        ' very thread the test's click blocks, so the tests' forms get none.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        service = New ReportingService.Service()
        Return ReportingService.Program.OpenHost(service, intPort)
    End Function

    ''' <summary>The program's own main form: the default instance (My.Forms) that the other forms read.</summary>
    Public Function DefaultMainForm() As FrmDev102BL
        Dim forms = GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Return forms.GetType().GetProperty("FrmDev102BL").GetValue(forms)
    End Function

    ''' <summary>The payroll file chosen as ButPath102File chooses it: the report jobs' field and the wage forms' one.</summary>
    Public Sub ChooseReportFile(frm As FrmDev102BL, strFile As String)
        frm.StPathfileSend = strFile
        GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.Module1").GetField("StPathfileSend2").SetValue(Nothing, strFile)
    End Sub

    ''' <summary>
    ''' Runs act on the UI thread while a timer answers each modal message box (Mono's MessageBoxForm) with its
    ''' first button and records its text, and closes each ErrorForm recording its text boxes' texts. Returns the
    ''' texts in the order shown.
    ''' </summary>
    Public Function AnswerMessages(act As Action) As List(Of String)
        Dim lstTexts As New List(Of String)
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     Dim frmMsg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" OrElse TypeOf f Is ErrorForm)
                                     If frmMsg Is Nothing Then Exit Sub
                                     If TypeOf frmMsg Is ErrorForm Then
                                         lstTexts.Add(String.Join(vbLf, frmMsg.Controls.OfType(Of TextBox).Select(Function(t) t.Text)))
                                     Else
                                         lstTexts.Add(frmMsg.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmMsg))
                                     End If
                                     frmMsg.Close()
                                 End Sub
            tmr.Start()
            act()
        End Using
        Return lstTexts
    End Function
End Module
