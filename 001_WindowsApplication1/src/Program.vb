' Reads an XML file picked by the user and hands it to a processing routine chosen by the code in
' its first recognized SUG-MIMSHAK element. ButLoadFile_Click stores the chosen path in
' TxtLoadFileName, and ButOpenFile_Click reads that text box, so a path must be there before
' opening. The path can come from the dialog or be typed in. releaseObject lets callers free COM
' wrappers. ShmiratKovezHizun saves a worksheet under a fixed name in the application's startup
' folder.
Imports System
Imports System.Xml
Imports System.Security.Cryptography
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Excel
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class FrmHizunMvneAhid
    Inherits System.Windows.Forms.Form

    '***************************************************************************
    '*                                                                         *
    '*                 שחרור משאבים עבור עבודה תקינה יותר                    *
    '*                                                                         *
    '***************************************************************************
    Private Sub releaseObject(ByVal obj As Object)
        ' ReleaseComObject lowers the reference count of the runtime wrapper around the COM
        ' object. Any exception, such as from a non-COM argument, is swallowed so that cleanup
        ' never interrupts the caller.
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Runs after both success and failure, forcing a collection so released wrappers are
            ' finalized promptly.
            GC.Collect()
        End Try
    End Sub

    '***************************************************************************
    '*                                                                         *
    '*                       טעינת קובץת לזיהוי מבנה הקובץ                    *
    '*                                                                         *
    '***************************************************************************
    Private Sub ButLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLoadFile.Click

        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()

        ' Both the start directory and the file name come from the text box, so reopening the
        ' dialog starts from the last chosen path.
        openFileDialog1.InitialDirectory = Me.TxtLoadFileName.Text
        openFileDialog1.Filter = "All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True
        openFileDialog1.Title = "פתיחת קובץ"
        openFileDialog1.FileName = Me.TxtLoadFileName.Text

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TxtLoadFileName.Text = openFileDialog1.FileName
            ' Trimming keeps leading or trailing spaces out of the path that ButOpenFile_Click
            ' later passes to XmlTextReader.
            TxtLoadFileName.Text = Trim(TxtLoadFileName.Text)
            Try
                ' The stream is opened only to prove the file can be read, and Finally closes it.
                ' A read failure is reported, but the path already put in the text box stays
                ' there.
                myStream = openFileDialog1.OpenFile()
                If (myStream IsNot Nothing) Then
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try
        End If

    End Sub

    '***************************************************************************
    '*                                                                         *
    '*                       פתיחת קובץ קיים מיקום                            *
    '*                 טען מראה מקום וקובץ קיים                               *
    '*                 קריאת דגל לשאיבת הנתונים                               *
    '*                 סוג חיתוך לפי סוג מסמך                                 *
    '*                                                                         *
    '***************************************************************************
    Private Sub ButOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOpenFile.Click

        ' An empty text box means no file was chosen, so the handler stops before switching to the
        ' wait cursor.
        If Me.TxtLoadFileName.Text = "" Then
            MsgBox("לא בחרת קובץ מתאים", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Question + MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim strLoadFileName As String = Me.TxtLoadFileName.Text
        Dim xmlLoadFile As XmlTextReader = Nothing
        Try
        xmlLoadFile = New XmlTextReader(strLoadFileName)
        ' With no resolver, external DTDs and entities that the file references are not fetched.
        xmlLoadFile.XmlResolver = Nothing
        Dim parentName As String = Nothing

        While xmlLoadFile.Read()
            Select Case xmlLoadFile.NodeType
                Case XmlNodeType.Element
                    If xmlLoadFile.Name = "SUG-MIMSHAK" Then
                        ' parentName is cleared at any other element or end tag, so only text
                        ' directly inside a SUG-MIMSHAK element is tested.
                        parentName = "SUG-MIMSHAK"
                    Else
                        parentName = Nothing
                    End If

                Case XmlNodeType.EndElement
                    parentName = Nothing

                Case XmlNodeType.Text
                    If parentName = "SUG-MIMSHAK" Then
                        ' The element text is compared as a number. 20 goes to KovezHiZunRashoney,
                        ' 14, 15 and 18 go to KovezHizunMsakem, and 16 goes to
                        ' SubKovezHizunMsakemShnati. For example, <SUG-MIMSHAK>15</SUG-MIMSHAK>
                        ' calls KovezHizunMsakem, and Exit While then stops reading, so only the
                        ' first recognized code is acted on. Any other value lets the loop
                        ' continue to later elements.
                        If xmlLoadFile.Value = 20 Then
                            KovezHiZunRashoney()
                            Exit While
                        ElseIf xmlLoadFile.Value = 14 Then
                            KovezHizunMsakem()
                            Exit While
                        ElseIf xmlLoadFile.Value = 15 Then
                            KovezHizunMsakem()
                            Exit While
                        ElseIf xmlLoadFile.Value = 18 Then
                            KovezHizunMsakem()
                            Exit While
                        ElseIf xmlLoadFile.Value = 16 Then
                            SubKovezHizunMsakemShnati()
                            Exit While
                        End If
                    End If
            End Select
        End While


        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException
            ' Only I/O and XML errors are shown here. Other exceptions propagate after the Finally
            ' block has closed the reader.
            MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
        Finally
            If xmlLoadFile IsNot Nothing Then
                xmlLoadFile.Close()
            End If
            ' The cursor is restored whether or not the loop finishes without an exception.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '***************************************************************************
    '*                                                                         *
    '*                                 שמירת קובץ חיתוך                        *
    '*                                                                         *
    '***************************************************************************
    Public Sub ShmiratKovezHizun(ByVal xlWorkSheet As Object)
        ' The worksheet parameter is typed Object, so SaveAs is bound at run time. The path is
        ' fixed, so every call saves under the name Hizun in the application's startup folder.
        xlWorkSheet.SaveAs(System.Windows.Forms.Application.StartupPath + "\Hizun") ' שמירת כל הגליונות שבספר

    End Sub

    Private Sub FrmHizunMvneAhid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub


    '***************************************************************************
    '*                                                                         *
    '*                              יציאה מהחיתוך                             *
    '*                                                                         *
    '***************************************************************************
    Private Sub ButExitFrmHizunMvneAhid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExitFrmHizunMvneAhid.Click
        ' The form is hidden first, so it is already out of view when Close raises its closing
        ' events.
        Me.Hide()
        Me.Close()
    End Sub

End Class
