Imports System.Reflection
Imports System.Xml.Linq

''' <summary>
''' What the part 002 tests share: the stand-in service on the loopback port that the client endpoints of App.config
''' name (Mono reads a client section once per process, so the service goes where the config points), the program's
''' main form, finding controls, and the answering of the dialogs a job opens.
''' </summary>
Public Module TestSupport
    Private Const AnyInstance = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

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
        Dim forms = GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return forms.GetType().GetProperty("FrmDev102BL").GetValue(forms)
    End Function

    ''' <summary>The payroll file chosen as ButPath102File chooses it: the report jobs' field and the wage forms' one.</summary>
    Public Sub ChooseReportFile(frm As FrmDev102BL, strFile As String)
        frm.StPathfileSend = strFile
        GetType(FrmDev102BL).Assembly.GetType("WindowsApplication1.Module1").GetField("StPathfileSend2").SetValue(Nothing, strFile)
    End Sub

    ''' <summary>The control of that name anywhere on the owner.</summary>
    Public Function Ctl(owner As Control, strName As String) As Control
        Return owner.Controls.Find(strName, True)(0)
    End Function

    ''' <summary>Brings the button's tab to front, as the user does, shows the button if hidden (as no code does) and clicks it.</summary>
    Public Sub ClickOnItsTab(frm As Form, strButton As String)
        Dim btn = Ctl(frm, strButton)
        If TypeOf btn.Parent Is TabPage Then CType(btn.Parent.Parent, TabControl).SelectedTab = btn.Parent
        btn.Visible = True
        CType(btn, Button).PerformClick()
    End Sub

    ''' <summary>Answer with no reply: each form is read and closed.</summary>
    Public Function Answer(act As Action) As List(Of Dictionary(Of String, String))
        Return Answer(Of Form)(act, Nothing)
    End Function

    ''' <summary>
    ''' Runs act while a timer takes each modal form it opens, once, in the order shown. A message box gets its first
    ''' button. Any other form is handed to reply when it is a T, posted to its own message loop so that the dialogs
    ''' reply opens are taken too, and is then closed. Returns, per form, its type under "Form", a message box's text
    ''' under "msgbox_text", and the texts of its controls by name as they were when it closed.
    ''' </summary>
    Public Function Answer(Of T As Form)(act As Action, reply As Action(Of T)) As List(Of Dictionary(Of String, String))
        Dim lstSeen As New List(Of Dictionary(Of String, String))
        Dim taken As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible))
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     ' A closed dialog stays among the open forms, hidden, and may be shown again.
                                     taken.RemoveWhere(Function(f) Not f.Visible)
                                     For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not taken.Contains(f)).ToList()
                                         taken.Add(dlg)
                                         Dim texts As New Dictionary(Of String, String) From {{"Form", dlg.GetType().Name}}
                                         lstSeen.Add(texts)
                                         If texts("Form") = "MessageBoxForm" Then
                                             texts("msgbox_text") = dlg.GetType().GetField("msgbox_text", AnyInstance).GetValue(dlg)
                                             CType(dlg.GetType().GetField("buttons", AnyInstance).GetValue(dlg), Button())(0).PerformClick()
                                             Continue For
                                         End If
                                         Dim form = dlg
                                         form.BeginInvoke(Sub()
                                                              Try
                                                                  If reply IsNot Nothing AndAlso TypeOf form Is T Then reply(form)
                                                              Finally
                                                                  Dim add As Action(Of Control) = Sub(c)
                                                                                                      texts(c.Name) = c.Text
                                                                                                      For Each child As Control In c.Controls : add(child) : Next
                                                                                                  End Sub
                                                                  For Each child As Control In form.Controls : add(child) : Next
                                                                  form.Close()
                                                              End Try
                                                          End Sub)
                                     Next
                                 End Sub
            tmr.Start()
            act()
        End Using
        Return lstSeen
    End Function

    ''' <summary>The common dialog (file, print) whose Mono window is dlg, or Nothing.</summary>
    Public Function DialogOf(dlg As Form) As CommonDialog
        Return If(dlg.GetType().Name = "DialogForm", TryCast(dlg.GetType().GetField("owner", AnyInstance).GetValue(dlg), CommonDialog), Nothing)
    End Function

    ''' <summary>Types strFile into a file dialog's name box and presses its Open/Save button.</summary>
    Public Sub ChooseFile(dlg As FileDialog, strFile As String)
        Dim fldOf = Function(strField As String) GetType(FileDialog).GetField(strField, AnyInstance).GetValue(dlg)
        CType(fldOf("fileNameComboBox"), ComboBox).Text = strFile
        CType(fldOf("openSaveButton"), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Answers the print dialog with "print to file" and the file name dialog that follows with strPrinted; any other
    ''' form goes to answer.
    ''' </summary>
    Public Function PrintTo(strPrinted As String, Optional answer As Action(Of Form) = Nothing) As Action(Of Form)
        Return Sub(dlg)
                   Dim dlgCommon = DialogOf(dlg)
                   If TypeOf dlgCommon Is PrintDialog Then
                       CType(GetType(PrintDialog).GetField("chkbox_print", AnyInstance).GetValue(dlgCommon), CheckBox).Checked = True
                       CType(GetType(PrintDialog).GetField("accept_button", AnyInstance).GetValue(dlgCommon), Button).PerformClick()
                   ElseIf TypeOf dlgCommon Is SaveFileDialog Then
                       ChooseFile(dlgCommon, strPrinted)
                   ElseIf answer IsNot Nothing Then
                       answer(dlg)
                   End If
               End Sub
    End Function

    ''' <summary>Fills FrmPrteCredit with a valid card and confirms; prints the receipt to strPrinted when that is given.</summary>
    Public Function PayByCard(Optional strPrinted As String = Nothing) As Action(Of Form)
        Return PrintTo(strPrinted, Sub(f)
                                       If TypeOf f Is FrmPrteCredit Then
                                           Dim strFields() As String = {"textBoxCreditNo", "4580123412341234", "textBoxCreditYear", (Today.Year + 2).ToString(), "textBoxCreditMonth", "12", "TextCvv", "123",
                                                                        "textBoxCreditIdHolder", "123456782", "tBox_CreditlastName", "כהן", "tBox_CreditFirstName", "דנה"}
                                           For i = 0 To strFields.Length - 1 Step 2
                                               Ctl(f, strFields(i)).Text = strFields(i + 1)
                                           Next
                                           CType(Ctl(f, "ButEshur"), Button).PerformClick()
                                       ElseIf TypeOf f Is Receipt AndAlso strPrinted IsNot Nothing Then
                                           CType(Ctl(f, "printButton"), Button).PerformClick()
                                       End If
                                   End Sub)
    End Function
End Module
