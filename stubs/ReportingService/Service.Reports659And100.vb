' Stand-in for the national-insurance reporting web service: credits 659, report exists, form 100.
Partial Public Class Service

    ''' <summary>The rule a report's data breaks, or Nothing: a business number and a month 1-12 of a year not to come.</summary>
    Private Shared Function ReportDataBroken(reportData As ServiceReference1.ReportData) As String
        If reportData Is Nothing OrElse reportData.Business Is Nothing Then Return "חסרים נתוני הדוח והמעסיק"
        If reportData.Business.IdNumber <= 0 Then Return "חסר מספר תיק ניכויים"
        If reportData.Month < 1 OrElse reportData.Month > 12 Then Return "חודש הדיווח חייב להיות בין 1 ל-12"
        If reportData.Year < 1990 OrElse reportData.Year > Today.Year Then Return "שנת הדיווח " & reportData.Year & " אינה תקינה"
        Return Nothing
    End Function

    Private Shared Function Form659Broken(form659 As ServiceReference1.Form659) As String
        If form659.Reporter Is Nothing OrElse form659.Reporter.Citizen Is Nothing Then Return "חסרים פרטי המדווח"
        Return ReportDataBroken(form659.ReportData)
    End Function

    ''' <summary>Keeps an accepted report and answers with its reference number and time.</summary>
    Private Function KeepWithReference(report As Object, strFormName As String) As ServiceReference1.ReportReference
        Return New ServiceReference1.ReportReference With {.CloseReference = Keep(report), .FormName = strFormName, .ReportDateTime = Now, .ErrorInfo = Checked()}
    End Function

    ''' <summary>
    ''' Looks among the kept reports of one form for the business, year, month, code and number asked about, whose
    ''' insurance fees total what was typed. Found: the answer carries the report's reference number in SuggestedSolution
    ''' and the business name it was filed with.
    ''' </summary>
    Private Function ReportExists(strForm As String, reportData As ServiceReference1.ReportData, intTotal As Integer) As ServiceReference1.ReportData
        Dim strBroken = ReportDataBroken(reportData)
        If strBroken Is Nothing AndAlso intTotal < 0 Then strBroken = "סך דמי הביטוח אינו יכול להיות שלילי"
        If strBroken Is Nothing Then
            For Each kv In Reports
                If kv.Value.GetType().Name <> strForm Then Continue For
                Dim kept As ServiceReference1.ReportData = kv.Value.ReportData
                If kept.Business.IdNumber = reportData.Business.IdNumber AndAlso kept.Year = reportData.Year AndAlso kept.Month = reportData.Month AndAlso
                   kept.Code = reportData.Code AndAlso kept.Number = reportData.Number AndAlso intTotal = If(strForm = "Form102", Amount102(kv.Value), Amount612(kv.Value)) Then
                    reportData.Business.Name = kept.Business.Name
                    reportData.ErrorInfo = Checked()
                    reportData.ErrorInfo.SuggestedSolution = kv.Key
                    Return reportData
                End If
            Next
            strBroken = String.Format("לא נמצא דיווח {0} לתיק {1} לחודש {2:00}/{3}", strForm.Substring(4), reportData.Business.IdNumber, reportData.Month, reportData.Year)
        End If
        reportData.ErrorInfo = Checked(strBroken)
        Return reportData
    End Function

    Public Function CheckReport659(ByVal btlUser As ServiceReference1.BTLUser, ByVal form659 As ServiceReference1.Form659) As ServiceReference1.ReportReference Implements ServiceReference1.IService.CheckReport659
        Dim reportReference As New ServiceReference1.ReportReference With {.FormName = "659", .ReportDateTime = Now, .ErrorInfo = Checked(Form659Broken(form659))}
        If Not reportReference.ErrorInfo.Exists Then reportReference.ErrorInfo.CautionDescription = "בדיקה בלבד: הדוח תקין ולא דווח"
        Return reportReference
    End Function

    Public Function CheckReport659Form(ByVal btlUser As ServiceReference1.BTLUser, ByVal form659 As ServiceReference1.Form659) As ServiceReference1.Form659 Implements ServiceReference1.IService.CheckReport659Form
        form659.ErrorInfo = Checked(Form659Broken(form659))
        If Not form659.ErrorInfo.Exists Then form659.ErrorInfo.Description = "הדוח תקין"
        Return form659
    End Function

    Public Function IsReport102Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal DBTotalL7 As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport102Exist
        Return ReportExists("Form102", reportData, DBTotalL7)
    End Function

    Public Function IsReport612Exist(ByVal btlUser As ServiceReference1.BTLUser, ByVal reportData As ServiceReference1.ReportData, ByVal DBTotal As Integer) As ServiceReference1.ReportData Implements ServiceReference1.IService.IsReport612Exist
        Return ReportExists("Form612", reportData, DBTotal)
    End Function

    Public Function Report100(ByVal btlUser As ServiceReference1.BTLUser, ByVal form100 As ServiceReference1.Form100) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report100
        Dim strBroken = ReportDataBroken(form100.ReportData)
        If strBroken Is Nothing AndAlso form100.Citizen Is Nothing Then strBroken = "חסרים פרטי העובד"
        If strBroken Is Nothing AndAlso (form100.EmployeeMonthSalarys100 Is Nothing OrElse form100.EmployeeMonthSalarys100.Length = 0) Then strBroken = "לא ניתן לדווח ללא רשומות רכיבי שכר"
        If strBroken IsNot Nothing Then Return New ServiceReference1.ReportReference With {.ErrorInfo = Checked(strBroken)}
        Return KeepWithReference(form100, "100")
    End Function

    Public Function Report659(ByVal btlUser As ServiceReference1.BTLUser, ByVal form659 As ServiceReference1.Form659) As ServiceReference1.ReportReference Implements ServiceReference1.IService.Report659
        Dim strBroken = Form659Broken(form659)
        If strBroken IsNot Nothing Then Return New ServiceReference1.ReportReference With {.ErrorInfo = Checked(strBroken)}
        Return KeepWithReference(form659, "659")
    End Function
End Class
