' Builds a Form100 report object from a fixed-width header string and a fixed-width salary file,
' producing one monthly salary entry for each line of the file. assignToform100 first slices the
' header into class fields for the reporter, the business and the report period. It then copies
' those fields into the nested report objects, and reads the file at StPathfileSend, turning each
' line into an EmployeeMonthSalary100 that carries coded salary properties. The _addSalaryProperty
' overloads share one pattern: the value-less overload appends a property to a ByRef array, and
' each typed overload calls it and then sets the value field matching its parameter type. Both
' inputs are read purely by character position, so a short line or a non-numeric digit field
' raises an exception that ends the whole build.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.IO
Imports WindowsApplication1.ServiceReference1
Imports System.Globalization.NumberFormatInfo
Imports System.Data.Odbc.OdbcConnection
Imports System.ServiceModel
Imports System.Net.WebUtility
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the given form100 in place and returns that same instance. Stinput is the header
    ''' record, and every field is a fixed column span; the deepest span read ends at column 791, so
    ''' a shorter string throws ArgumentOutOfRangeException. Header values are stored in class
    ''' fields before being copied into the object, so those fields still hold this header's values
    ''' after the call.
    ''' </summary>
    Private Function assignToform100(ByVal form100 As Form100, ByVal Stinput As String) As Form100
        Dim StEntityId As String = Nothing
        '******************************reportedSoftware assinment data
        IntNumDoch = 1
        ' The code is a single digit at column 105. Month is read at 110-111 and year at 112-115,
        ' so in the header the month comes before the year.
        ShCodDoch = Convert.ToInt16(Stinput.Substring(105, 1))
        IntYearDoch = Convert.ToInt32(Stinput.Substring(112, 4))
        IntMonthDoch = Convert.ToInt32(Stinput.Substring(110, 2))
        ' Business id is 11 digits at 718. It feeds Business.IdNumber, the derived NotebookId
        ' outside production, and the front of ClientReference.
        StTikNekuyemDoch = Convert.ToInt64(Stinput.Substring(718, 11))
        StNameMaasikDoch = Trim(Stinput.Substring(752, 40))
        StNumPenkas = Trim(Stinput.Substring(729, 13))
        StExternalBusinesNum = Trim(Stinput.Substring(742, 10))
        ' Kept local rather than on the class; an all-blank span becomes 0 further down instead of
        ' failing Convert.ToInt64.
        StEntityId = Trim(Stinput.Substring(94, 11))
        StLastNameSend = Trim(Stinput.Substring(534, 20))
        StFirstNameSend = Trim(Stinput.Substring(554, 20))
        IntNumIdSend = Convert.ToInt32(Stinput.Substring(574, 9))
        ' A gender character of 0 maps to the first Hebrew letter and any other digit to the
        ' second; a non-numeric character makes CDbl throw.
        StGenderSend = IIf(CDbl(Stinput.Substring(583, 1)) = 0, "ז", "נ")
        ' Birth date is an eight-character year-month-day run starting at 584. An impossible date,
        ' such as month 13, makes the Date constructor throw.
        DtBirthDaySend = New Date(CInt(Stinput.Substring(584, 4)), CInt(Stinput.Substring(588, 2)), CInt(Stinput.Substring(590, 2)))
        StEmail102Send = Trim(Stinput.Substring(592, 50))
        StCompanyNameSend = Trim(Stinput.Substring(642, 40))
        ' The two phones come from identical 18-character groups at 682 and 700. Each group is a
        ' 15-character number followed by a 3-digit prefix, and the number is taken untrimmed.
        IntNumTel1Send = Stinput.Substring(682, 15)
        ShKedomet1Send = CType(Stinput.Substring(697, 3), Short)
        IntNumTel2Send = Stinput.Substring(700, 15)
        ShKedomet2Send = CType(Stinput.Substring(715, 3), Short)

        ' Software identification is constant text plus ConstAppVersion; none of it comes from the
        ' header.
        form100.ReportedSoftware = New ReportedSoftware
        form100.ReportedSoftware.SoftwareDescription = "Example Payroll"
        form100.ReportedSoftware.SoftwareVersion = ConstAppVersion
        form100.ReportedSoftware.CompanySoftwareName = "Example Software Ltd"
        form100.ReportedSoftware.SoftwareCodeId = "SOFTWARE_CODE_ID"

        form100.Reporter = New Reporter
        form100.Reporter.Citizen = New Citizen
        form100.Reporter.Citizen.LastName = StLastNameSend
        form100.Reporter.Citizen.FirstName = StFirstNameSend
        form100.Reporter.Citizen.IdNumber = IntNumIdSend
        form100.Reporter.Citizen.Gender = StGenderSend
        form100.Reporter.Citizen.BirthDay = DtBirthDaySend
        form100.Reporter.Email = StEmail102Send
        form100.Reporter.CompanyName = StCompanyNameSend
        form100.Reporter.ClarificationPhone = New Phone
        form100.Reporter.ClarificationPhone.Number = IntNumTel1Send
        form100.Reporter.ClarificationPhone.Prefix = ShKedomet1Send
        form100.Reporter.AdditionalPhone = New Phone
        form100.Reporter.AdditionalPhone.Number = IntNumTel2Send
        form100.Reporter.AdditionalPhone.Prefix = ShKedomet2Send

        ' The employee block sits near the front of the header: external id at 3, last name at 14,
        ' first name at 34, id at 54. Unlike the reporter's, this gender character is copied as
        ' is, without mapping.
        form100.Citizen = New Citizen
        form100.Citizen.FirstName = Trim(Stinput.Substring(34, 20))
        form100.Citizen.LastName = Trim(Stinput.Substring(14, 20))
        form100.Citizen.IdNumber = Convert.ToInt32(Stinput.Substring(54, 9))
        form100.Citizen.Gender = Stinput.Substring(63, 1)
        ' The string pieces convert implicitly to integers for the Date constructor, so blank or
        ' zero date parts throw here.
        form100.Citizen.BirthDay = New Date(Stinput.Substring(64, 4), Stinput.Substring(68, 2), Stinput.Substring(70, 2))
        form100.Citizen.ExternalCitizenID = Trim(Stinput.Substring(3, 11))
        '*********************************** retrive reportData                            
        form100.ReportData = New ReportData
        form100.ReportData.Business = New Business

        form100.ReportData.Business.IdNumber = StTikNekuyemDoch
        form100.ReportData.Business.Name = StNameMaasikDoch

        ' A blank entity id is sent as 0 rather than left unset.
        If Trim(StEntityId) <> "" Then
            form100.ReportData.Business.EntityID = Convert.ToInt64(StEntityId)
        Else
            form100.ReportData.Business.EntityID = 0
        End If

        form100.ReportData.Business.IRSIdNumber = 0
        form100.ReportData.Business.ExternalBusinesID = StExternalBusinesNum
        form100.ReportData.ReportDateTime = Date.Now
        ' In production the notebook id is read from header columns 729-741; otherwise it is
        ' derived from the business id. Example: IdNumber 123456789 is padded to 00123456789, and
        ' the six characters from index 5 give 456789.
        If IsProduction = True Then
            form100.ReportData.Business.NotebookId = StNumPenkas
        Else
            form100.ReportData.Business.NotebookId = String.Format("{0:00000000000}", form100.ReportData.Business.IdNumber).Substring(5, 6)
        End If

        form100.ReportData.Year = IntYearDoch
        form100.ReportData.Month = IntMonthDoch
        form100.ReportData.Code = ShCodDoch
        form100.ReportData.Number = IntNumDoch
        form100.ReportData.ReportDateTime = Date.Now
        ' First and last start-of-work dates are two consecutive year-month-day runs at 118 and
        ' 126, and both must be valid dates.
        form100.StartOfWorkDateFirst = New Date(Stinput.Substring(118, 4), Stinput.Substring(122, 2), Stinput.Substring(124, 2))
        form100.StartOfWorkDateLast = New Date(Stinput.Substring(126, 4), Stinput.Substring(130, 2), Stinput.Substring(132, 2))
        ' The reference is the zero-padded concatenation of business id (10), citizen id (9), year
        ' (4), month (2) and code (2), 27 digits in all. For example, month 3 and code 1 end the
        ' string with 0301. A business id longer than 10 digits is not cut, so it widens the
        ' string.
        form100.ClientReference = String.Format("{0:0000000000}{1:000000000}{2:0000}{3:00}{4:00}",
                                                              form100.ReportData.Business.IdNumber,
                                                              form100.Citizen.IdNumber,
                                                              form100.ReportData.Year,
                                                              form100.ReportData.Month,
                                                              form100.ReportData.Code)


        '*****************************************

        Dim employeeMonthSalarys100 As EmployeeMonthSalary100() = {}
        Dim employeeSalaryPropertys As EmployeeSalaryProperty() = {}
        Dim indexEmployeeMonthSalary As Integer = 0
        Dim RoundToMonth As Date = New Date(form100.ReportData.Year, form100.ReportData.Month, 1)
        Dim RoundTo As Date
        RoundTo = New Date(RoundToMonth.Year, 1, 1).AddYears(-2) 'the beginning of the year two years back
        ' Descriptions are requested only outside production, and this flag is passed unchanged to
        ' every _addSalaryProperty call below.
        Dim AssignDescriptionToEmployeeSalaryProperty As Boolean = Not IsProduction

        Dim reader As System.IO.StreamReader
        ' The file is decoded with the system default code page and byte-order marks are not
        ' examined, so the column offsets below count characters in that encoding.
        reader = New System.IO.StreamReader(StPathfileSend, System.Text.Encoding.Default, False, 512)
        ' The Finally block closes the reader whether the loop finishes or a field fails to parse.
        ' A parse exception still propagates to the caller, and the salary array is never attached
        ' to form100.
        Try
        Dim line As String = Nothing
        Do
            line = reader.ReadLine()
            ' End of file is detected here before any parsing, so an empty file yields an empty
            ' salary array rather than an error.
            If line Is Nothing Then Exit Do
            ' The array grows by one per line, so the new entry is always at the last index and
            ' entries keep file order.
            Array.Resize(employeeMonthSalarys100, employeeMonthSalarys100.Count + 1)
            indexEmployeeMonthSalary = employeeMonthSalarys100.Count - 1
            employeeMonthSalarys100(indexEmployeeMonthSalary) = New EmployeeMonthSalary100
            ' Salary month sits at 116-117 and year at 106-109. Several dated properties below
            ' rebuild the first day of this month from the same columns.
            employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryMonth = Convert.ToInt32(line.Substring(116, 2))
            employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryYear = Convert.ToInt32(line.Substring(106, 4))
            ' Residency and job type are fixed at 1 for every line.
            employeeMonthSalarys100(indexEmployeeMonthSalary).ResidencyCode = 1
            employeeMonthSalarys100(indexEmployeeMonthSalary).JobTypeCode = 1

            ' A fresh array per line, so each month entry gets its own property list when it is
            ' assigned at the end of the loop body.
            employeeSalaryPropertys = {}

            '*****תשלום והפסקה***********************************************

            Dim propertyValueDecimal As Decimal = 0
            Dim propertyValueInt As Integer = 0
            Dim propertyValueBoolean As Boolean = False
            Dim propertyValueString As String = ""

            Dim propertyUnitCode As String = ""
            Dim propertyCodeName As String = ""

            ' Properties added without an If test are recorded even when their value is zero; the
            ' amounts wrapped in If tests are skipped when zero. Convert.ToDecimal uses the
            ' current culture and tolerates surrounding spaces, but an all-blank field throws.
            propertyValueDecimal = Convert.ToDecimal(line.Substring(134, 12))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.PaidSalaryWithMax.ToString()
            ' Passing Nothing to a Date parameter gives the default Date value, so undated
            ' properties carry that default in both period fields.
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueInt = Convert.ToInt32(line.Substring(146, 1))
            propertyUnitCode = "לר"
            propertyCodeName = PropertyCodeNameEnum.EmployeeType.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueInt, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueDecimal = Convert.ToDecimal(line.Substring(147, 12))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.PaidSalary.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueDecimal = Convert.ToDecimal(line.Substring(159, 12))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.AdditionalPaidSalary.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            ' The field is parsed twice, once for the zero test and once for the value. Both ends
            ' of the period are the first day of the salary month; for example, month field 07
            ' gives the 1st of July of the year field.
            If Convert.ToDecimal(line.Substring(171, 12)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(171, 12))
                propertyUnitCode = "שח"
                propertyCodeName = PropertyCodeNameEnum.UnNotificationAmount.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, New Date(line.Substring(106, 4), line.Substring(116, 2), 1), New Date(line.Substring(106, 4), line.Substring(116, 2), 1), AssignDescriptionToEmployeeSalaryProperty)

            End If
            If Convert.ToDecimal(line.Substring(183, 12)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(183, 12))
                propertyUnitCode = "שח"
                propertyCodeName = PropertyCodeNameEnum.AdaptationAmount.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, New Date(line.Substring(106, 4), line.Substring(116, 2), 1), New Date(line.Substring(106, 4), line.Substring(116, 2), 1), AssignDescriptionToEmployeeSalaryProperty)

            End If

            '******************************************************
            propertyValueDecimal = Convert.ToDecimal(line.Substring(195, 6))
            propertyUnitCode = "אח"
            propertyCodeName = PropertyCodeNameEnum.PercentageJobPart.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueDecimal = Convert.ToDecimal(line.Substring(201, 5))
            propertyUnitCode = "ימ"
            propertyCodeName = PropertyCodeNameEnum.MonthWorkingPaydDays.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueDecimal = Convert.ToDecimal(line.Substring(206, 5))
            propertyUnitCode = "ימ"
            propertyCodeName = PropertyCodeNameEnum.MonthWorkingDays.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueDecimal = Convert.ToDecimal(line.Substring(211, 6))
            propertyUnitCode = "שע"
            propertyCodeName = PropertyCodeNameEnum.DailyRequiredHours.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueDecimal = Convert.ToDecimal(line.Substring(217, 6))
            propertyUnitCode = "שע"
            propertyCodeName = PropertyCodeNameEnum.MonthWorkingHours.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)


            propertyValueDecimal = Convert.ToDecimal(line.Substring(223, 9))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.TimeValue.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueInt = Convert.ToInt32(line.Substring(232, 1))
            propertyUnitCode = "ימ"
            propertyCodeName = PropertyCodeNameEnum.WeekEmployingDays.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueInt, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            ' True only when the character is exactly 1; any other character, including a space,
            ' gives False.
            propertyValueBoolean = line.Substring(233, 1) = "1"
            propertyUnitCode = "לר"
            propertyCodeName = PropertyCodeNameEnum.IsShiftJob.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueBoolean, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            '*********** חופשה
            If Convert.ToDecimal(line.Substring(234, 4)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(234, 4))
                propertyUnitCode = Trim(line.Substring(378, 3))
                propertyCodeName = PropertyCodeNameEnum.PaidVacationDaysOrHoures.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            End If
            If Convert.ToDecimal(line.Substring(238, 12)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(238, 12))
                propertyUnitCode = "שח"
                propertyCodeName = PropertyCodeNameEnum.PaidVacationAmount.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            End If
            If Convert.ToDecimal(line.Substring(250, 12)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(250, 12))
                propertyUnitCode = "שח"
                propertyCodeName = PropertyCodeNameEnum.ExchangeVacationAmount.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            End If
            If Convert.ToDecimal(line.Substring(262, 12)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(262, 12))
                propertyUnitCode = "שח"
                propertyCodeName = PropertyCodeNameEnum.RedemptionVacationAmount.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            End If


            propertyValueDecimal = Convert.ToDecimal(line.Substring(274, 5))
            propertyUnitCode = Trim(line.Substring(378, 3))
            propertyCodeName = PropertyCodeNameEnum.RemainingVacationDaysOrHoures.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            If Convert.ToDecimal(line.Substring(279, 12)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(279, 12))
                propertyUnitCode = "שח"
                propertyCodeName = PropertyCodeNameEnum.SeverancePackage.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            End If
            ' Paid and remaining illness counts share the unit read at 381-383, and unlike the
            ' illness amount they are added even when zero.
            propertyValueDecimal = Convert.ToDecimal(line.Substring(291, 3))
            propertyUnitCode = Trim(line.Substring(381, 3))
            propertyCodeName = PropertyCodeNameEnum.PaidIllnessDaysOrHoures.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            If Convert.ToDecimal(line.Substring(294, 12)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(294, 12))
                propertyUnitCode = "שח"
                propertyCodeName = PropertyCodeNameEnum.PaidIllnessAmount.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            End If

            propertyValueDecimal = Convert.ToDecimal(line.Substring(306, 5))
            propertyUnitCode = Trim(line.Substring(381, 3))
            propertyCodeName = PropertyCodeNameEnum.RemainingIllnessDaysOrHoures.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            '****************************** גמלה
            propertyValueDecimal = Convert.ToDecimal(line.Substring(311, 12))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.DBEmployee.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            propertyValueDecimal = Convert.ToDecimal(line.Substring(323, 12))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.DBHEmployee.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            propertyValueDecimal = Convert.ToDecimal(line.Substring(335, 12))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.DBBusiness.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueBoolean = line.Substring(347, 1) = "1"
            propertyUnitCode = "לר"
            propertyCodeName = PropertyCodeNameEnum.AdditionalJob.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueBoolean, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            ' The trimmed five-character text goes through Visual Basic's implicit
            ' string-to-Boolean conversion before being stored.
            propertyValueBoolean = Trim(line.Substring(348, 5))
            propertyUnitCode = "לר"
            propertyCodeName = PropertyCodeNameEnum.ControllingHolder.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueBoolean, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueInt = Convert.ToInt32(line.Substring(353, 2))
            propertyUnitCode = "לר"
            propertyCodeName = PropertyCodeNameEnum.PopulationCode.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueInt, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            ' The absence count is two characters and always uses the fixed day unit, unlike the
            ' vacation and illness counts, whose unit comes from the file.
            propertyValueDecimal = Convert.ToDecimal(line.Substring(355, 2))
            propertyUnitCode = "ימ"
            propertyCodeName = PropertyCodeNameEnum.AbsenceDaysOrHoures.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)

            propertyValueDecimal = Convert.ToDecimal(line.Substring(357, 12))
            propertyUnitCode = "שח"
            propertyCodeName = PropertyCodeNameEnum.AbsenceAmount.ToString()
            _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal, Nothing, Nothing, AssignDescriptionToEmployeeSalaryProperty)
            ' Unsuitability hours are dated to the first day of the salary month, built from the
            ' already-parsed SalaryYear and SalaryMonth rather than from the raw columns.
            If Convert.ToDecimal(line.Substring(369, 3)) <> 0 Then
                propertyValueDecimal = Convert.ToDecimal(line.Substring(369, 3))
                propertyUnitCode = "שע"
                propertyCodeName = PropertyCodeNameEnum.UnsuitabilityHours.ToString()
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueDecimal,
                                   New Date(employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryYear, employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryMonth, 1),
                                   New Date(employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryYear, employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryMonth, 1),
                                   AssignDescriptionToEmployeeSalaryProperty)
            End If

            ' The termination code is the two characters at 376, and its period depends on two
            ' year-month-day runs at 792 and 800.
            If Convert.ToInt32(line.Substring(372, 4)) >= 0 Then
                propertyValueString = line.Substring(376, 2)
                propertyUnitCode = "לר"
                propertyCodeName = PropertyCodeNameEnum.EmploymentTerminationCode.ToString()
                Dim FromDate As Date
                Dim ToDate As Date
                ' Both year parts are evaluated because And does not short-circuit, so any line
                ' reaching this test must be at least 804 characters long. If both years are
                ' positive, both dates are set. If only the start year is positive, ToDate keeps
                ' the default Date. Otherwise, including a start of 0 with a positive end, the
                ' period starts on the first day of the salary month and has no end.
                If CInt(line.Substring(792, 4)) > 0 And CInt(line.Substring(800, 4)) > 0 Then
                    FromDate = New Date(CInt(line.Substring(792, 4)), CInt(line.Substring(796, 2)), CInt(line.Substring(798, 2)))
                    ToDate = New Date(CInt(line.Substring(800, 4)), CInt(line.Substring(804, 2)), CInt(line.Substring(806, 2)))
                ElseIf CInt(line.Substring(792, 4)) > 0 And CInt(line.Substring(800, 4)) = 0 Then
                    FromDate = New Date(CInt(line.Substring(792, 4)), CInt(line.Substring(796, 2)), CInt(line.Substring(798, 2)))
                    ToDate = Nothing
                Else
                    FromDate = New Date(employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryYear, employeeMonthSalarys100(indexEmployeeMonthSalary).SalaryMonth, 1)
                    ToDate = Nothing
                End If
                _addSalaryProperty(employeeSalaryPropertys, propertyCodeName, propertyUnitCode, propertyValueString, FromDate, ToDate, AssignDescriptionToEmployeeSalaryProperty)
            End If


            ' The assignment must follow all additions, because Array.Resize replaces the array
            ' each time; attaching it earlier would leave the entry holding an older, shorter
            ' array.
            employeeMonthSalarys100(indexEmployeeMonthSalary).EmployeeSalaryPropertys = employeeSalaryPropertys

        Loop Until line Is Nothing
        Finally
            reader.Close()
        End Try
        ' The whole array is attached once, after the file has been read to the end.
        form100.EmployeeMonthSalarys100 = employeeMonthSalarys100
        Return form100
    End Function


    ''' <summary>
    ''' Base overload shared by the typed overloads: it appends one element and sets the common
    ''' fields but no value. The array is passed ByRef because Array.Resize allocates a new array
    ''' and stores it into the variable; passed ByVal, the caller would keep the old array and the
    ''' new property would be lost.
    ''' </summary>
    Private Sub _addSalaryProperty(ByRef EmployeeSalaryPropertys As EmployeeSalaryProperty(), ByVal codeName As String, ByVal unitCode As String, ByVal fromDatePeriod As Date, ByVal toDatePeriod As Date, ByVal assignDescriptionToEmployeeSalaryProperty As Boolean)
        Dim index As Integer = 0
        ' Growing by one per call keeps properties in the order they are added, so index is the
        ' last slot.
        Array.Resize(EmployeeSalaryPropertys, EmployeeSalaryPropertys.Count + 1)
        index = EmployeeSalaryPropertys.Count - 1
        EmployeeSalaryPropertys(index) = New EmployeeSalaryProperty
        EmployeeSalaryPropertys(index).CodeName = codeName
        EmployeeSalaryPropertys(index).UnitCode = unitCode
        EmployeeSalaryPropertys(index).FromDatePeriod = fromDatePeriod
        EmployeeSalaryPropertys(index).ToDatePeriod = toDatePeriod
        EmployeeSalaryPropertys(index).GetDescription = assignDescriptionToEmployeeSalaryProperty

    End Sub


    ''' <summary>
    ''' The compiler picks a typed overload by the static type of the value argument (Decimal,
    ''' Integer, String, Date or Boolean). Each overload sets only the matching value field on the
    ''' element the base overload has just appended.
    ''' </summary>
    Private Sub _addSalaryProperty(ByRef employeeSalaryPropertys() As EmployeeSalaryProperty, ByVal codeName As String, ByVal unitCode As String, ByVal value As Decimal,
                              ByVal fromDatePeriod As Date, ByVal toDatePeriod As Date, ByVal assignDescriptionToEmployeeSalaryProperty As Boolean)
        _addSalaryProperty(employeeSalaryPropertys, codeName, unitCode, fromDatePeriod, toDatePeriod, assignDescriptionToEmployeeSalaryProperty)
        ' Count - 1 is the element the base call just added, because the ByRef array was already
        ' replaced before that call returned.
        employeeSalaryPropertys(employeeSalaryPropertys.Count - 1).ValueDecimal = value

    End Sub
    Private Sub _addSalaryProperty(ByRef employeeSalaryPropertys() As EmployeeSalaryProperty, ByVal codeName As String, ByVal unitCode As String, ByVal value As Integer,
                                   ByVal fromDatePeriod As Date, ByVal toDatePeriod As Date, ByVal assignDescriptionToEmployeeSalaryProperty As Boolean)
        _addSalaryProperty(employeeSalaryPropertys, codeName, unitCode, fromDatePeriod, toDatePeriod, assignDescriptionToEmployeeSalaryProperty)
        ' Integer values, such as the employee type and the population code, go into ValueInt.
        employeeSalaryPropertys(employeeSalaryPropertys.Count - 1).ValueInt = value

    End Sub
    Private Sub _addSalaryProperty(ByRef employeeSalaryPropertys() As EmployeeSalaryProperty, ByVal codeName As String, ByVal unitCode As String, ByVal value As String,
                                   ByVal fromDatePeriod As Date, ByVal toDatePeriod As Date, ByVal assignDescriptionToEmployeeSalaryProperty As Boolean)
        _addSalaryProperty(employeeSalaryPropertys, codeName, unitCode, fromDatePeriod, toDatePeriod, assignDescriptionToEmployeeSalaryProperty)
        ' String values, here the termination code, go into ValueString.
        employeeSalaryPropertys(employeeSalaryPropertys.Count - 1).ValueString = value

    End Sub
    Private Sub _addSalaryProperty(ByRef employeeSalaryPropertys() As EmployeeSalaryProperty, ByVal codeName As String, ByVal unitCode As String, ByVal value As Date,
                                  ByVal fromDatePeriod As Date, ByVal toDatePeriod As Date, ByVal assignDescriptionToEmployeeSalaryProperty As Boolean)
        _addSalaryProperty(employeeSalaryPropertys, codeName, unitCode, fromDatePeriod, toDatePeriod, assignDescriptionToEmployeeSalaryProperty)
        ' The Date value goes into ValueDateTime, separate from the period dates passed to the
        ' base overload.
        employeeSalaryPropertys(employeeSalaryPropertys.Count - 1).ValueDateTime = value

    End Sub
    Private Sub _addSalaryProperty(ByRef employeeSalaryPropertys() As EmployeeSalaryProperty, ByVal codeName As String, ByVal unitCode As String, ByVal value As Boolean,
                                  ByVal fromDatePeriod As Date, ByVal toDatePeriod As Date, ByVal assignDescriptionToEmployeeSalaryProperty As Boolean)
        _addSalaryProperty(employeeSalaryPropertys, codeName, unitCode, fromDatePeriod, toDatePeriod, assignDescriptionToEmployeeSalaryProperty)
        ' Boolean values, such as the shift, additional-job and controlling-holder flags, go into
        ' ValueBoolean.
        employeeSalaryPropertys(employeeSalaryPropertys.Count - 1).ValueBoolean = value

    End Sub
End Class
