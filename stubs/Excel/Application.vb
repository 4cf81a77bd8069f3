' Stand-in for Excel's Application (and ApplicationClass), Workbooks and Window from Microsoft.Office.Interop.Excel.
' No Excel runs: each workbook added holds one sheet, whose cells its SaveAs writes out.

''' <summary>The Excel application; Visible and DisplayAlerts are kept, nothing more.</summary>
Public Class Application
    Public Property Visible As Boolean
    Public Property DisplayAlerts As Boolean
    Public ReadOnly Property Workbooks As New Workbooks(Me)
    Public ReadOnly Property ActiveWindow As New Window

    Public Sub Quit()
    End Sub
End Class

''' <summary>The creatable class behind Application.</summary>
Public Class ApplicationClass
    Inherits Application
End Class

Public Class Workbooks
    Private ReadOnly mApp As Application

    Friend Sub New(app As Application)
        mApp = app
    End Sub

    ''' <summary>A new workbook with one empty sheet; the template is ignored.</summary>
    Public Function Add(Optional Template As Object = Nothing) As Workbook
        Return New Workbook(mApp)
    End Function
End Class

''' <summary>SplitRow and FreezePanes are kept, nothing more.</summary>
Public Class Window
    Public Property SplitRow As Object
    Public Property FreezePanes As Boolean
End Class
