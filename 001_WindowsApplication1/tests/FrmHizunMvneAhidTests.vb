''' <summary>
''' Part 001 through its real form: a feedback file named in TxtLoadFileName, a click on ButOpenFile,
''' and the sheet saved as Hizun.xls in Application.StartupPath (tab-separated text from the Excel stand-in).
''' </summary>
Public Class FrmHizunMvneAhidTests
    Implements IDisposable

    Private ReadOnly mStrXls As String = Path.Combine(Application.StartupPath, "Hizun.xls")
    Private ReadOnly mStrInput As String = Path.GetTempFileName()

    Public Sub New()
        File.Delete(mStrXls)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(mStrXls)
        File.Delete(mStrInput)
    End Sub

    ''' <summary>Converts the sections given and returns the saved lines. Mono cannot open the saved file with a program, so the last step throws.</summary>
    Private Function Convert(strSections As String) As String()
        File.WriteAllText(mStrInput, "<Mimshak>" & strSections & "</Mimshak>")
        Using frm As New WindowsApplication1.FrmHizunMvneAhid
            frm.Show()
            frm.Controls("TxtLoadFileName").Text = mStrInput
            Assert.Throws(Of ComponentModel.Win32Exception)(Sub() CType(frm.Controls("ButOpenFile"), Button).PerformClick())
        End Using
        Return File.ReadAllLines(mStrXls)
    End Function

    Private Shared Function Row(ParamArray arrCells() As String) As String
        Return String.Join(vbTab, arrCells)
    End Function

    ' MISPAR-HAKOVETZ and MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN get one caption each with the value below it; dates are day/month/year.
    <Fact>
    Public Sub Code20_KovezHiZunRashoney()
        Dim arrLines = Convert("<KoteretKovetz><SUG-MIMSHAK>20</SUG-MIMSHAK><TAARICH-BITZUA>20240325143005</TAARICH-BITZUA>" &
            "<MISPAR-HAKOVETZ>777</MISPAR-HAKOVETZ><MISPAR-SIDURI>5</MISPAR-SIDURI></KoteretKovetz>" &
            "<NetuneiGoremSholech><MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN>A1</MISPAR-ZIHUI-ETZEL-YATZRAN-NIMAAN></NetuneiGoremSholech>")
        Assert.Equal({Row("קובץ היזון חוזר ראשוני - כותרת", "סוג ממשק", "תאריך ביצוע", "מספר קובץ", "מספר סידורי"),
                      Row("", "ממשק היזון חוזר ראשוני", "25/03/2024 14:30:05", "777", "5"),
                      Row("", "", "", "", ""),
                      Row("נתוני גורם שולח", "מספר מזהה פנימי אצל יצרן", "", "", ""),
                      Row("", "A1", "", "", "")}, arrLines)
    End Sub

    <Fact>
    Public Sub Code15_KovezHizunMsakem()
        Dim arrLines = Convert("<KoteretKovetz><SUG-MIMSHAK>15</SUG-MIMSHAK></KoteretKovetz>" &
            "<PirteiOved><SHEM-PRATI>דנה</SHEM-PRATI><TAARICH-LEIDA>19800102</TAARICH-LEIDA></PirteiOved>")
        Assert.Equal({Row("קובץ היזון חוזר מסכם - כותרת", "סוג ממשק", ""),
                      Row("", "ממשק מעסיקים - היזון חוזר מסכם - עדכון סטאטוס חודשי", ""),
                      Row("", "", ""),
                      Row("פרטי עובד", "שם פרטי", "תאריך לידה"),
                      Row("", "דנה", "02/01/1980")}, arrLines)
    End Sub

    <Fact>
    Public Sub Code16_SubKovezHizunMsakemShnati()
        Dim arrLines = Convert("<KoteretKovetz><SUG-MIMSHAK>16</SUG-MIMSHAK><TAARICH-BITZUA>20240325143005</TAARICH-BITZUA></KoteretKovetz>" &
            "<PirteiMutzar><SUG-MUTZAR>2</SUG-MUTZAR></PirteiMutzar>")
        Assert.Equal({Row("קובץ היזון חוזר מסכם שנתי - כותרת", "סוג ממשק", "תאריך ביצוע"),
                      Row("", "ממשק מעסיקים - היזון חוזר מסכם - שנתי", "25/03/2024 14:30:05"),
                      Row("", "", ""),
                      Row("פרטי מוצר", "סוג מוצר", ""),
                      Row("", "קרן פנסיה", "")}, arrLines)
    End Sub

    ''' <summary>The text of the message box that a click shows for the name given (answered by a timer; Mono's MessageBoxForm keeps it in msgbox_text).</summary>
    Private Shared Function MessageFor(strName As String) As String
        Dim strMsg As String = Nothing
        Using frm As New WindowsApplication1.FrmHizunMvneAhid, tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     Dim frmMsg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                     If frmMsg Is Nothing Then Exit Sub
                                     strMsg = frmMsg.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmMsg)
                                     frmMsg.Close()
                                 End Sub
            frm.Show()
            frm.Controls("TxtLoadFileName").Text = strName
            tmr.Start()
            CType(frm.Controls("ButOpenFile"), Button).PerformClick()
            Assert.Equal(Cursors.Default, frm.Cursor)
        End Using
        Return strMsg
    End Function

    <Fact>
    Public Sub EmptyName_ShowsMessage_SavesNothing()
        Assert.Equal("לא בחרת קובץ מתאים", MessageFor(""))
        Assert.False(File.Exists(mStrXls))
    End Sub

    ''' <summary>A typed name of a file that is not there: the read error is shown and the cursor is back.</summary>
    <Fact>
    Public Sub MissingFile_ShowsTheReadError_SavesNothing()
        Assert.StartsWith("Cannot read file from disk.", MessageFor(mStrInput & ".missing"))
        Assert.False(File.Exists(mStrXls))
    End Sub

    ''' <summary>A file of each kind that breaks off inside a section: the read error is shown and the file is not left open.</summary>
    <Fact>
    Public Sub BrokenFile_ShowsTheReadError_AndLeavesTheFileClosed()
        For Each strCode In {"20", "15", "16"}
            File.WriteAllText(mStrInput, "<Mimshak><KoteretKovetz><SUG-MIMSHAK>" & strCode & "</SUG-MIMSHAK></KoteretKovetz><PirteiOved>")
            Assert.StartsWith("Cannot read file from disk.", MessageFor(mStrInput))
            File.Open(mStrInput, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
            Assert.False(File.Exists(mStrXls))
        Next
    End Sub
End Class
