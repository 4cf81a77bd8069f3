''' <summary>
''' A form where reserve periods are entered in a grid and sent to a report. Cell formatting fills
''' default combo values, shows FromDate and ToDate as dd/MM/yyyy, derives PeriodDays from the two
''' dates and keeps ClaimAmount to whole numbers. Two buttons set the shared pay type on FrmDev102BL
''' and then call its Report501, each with its own mode string. A third button closes the form.
''' </summary>
Public Class FrmTviaaLmiluiem

    ''' <summary>
    ''' Runs on every paint of every cell. The three combo cells of any row still empty get their
    ''' first option here, so each displayed row always carries a service type, claim type and
    ''' resolution. A value written here repaints its cell and runs this again, so the new row (whose values do
    ''' not stay) is left alone and the day count is written only when it changes.
    ''' </summary>
    Private Sub dataGridReservePeriod501_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridReservePeriod501.CellFormatting
        Dim myRow As DataGridViewRow = dataGridReservePeriod501.Rows(e.RowIndex)
        If myRow.IsNewRow Then Exit Sub
        If (myRow.Cells("ReserveServiceType").Value Is Nothing) Then
            myRow.Cells("ReserveServiceType").Value = "1 - רגיל"
        End If
        If (myRow.Cells("ClaimType").Value Is Nothing) Then
            myRow.Cells("ClaimType").Value = "1 - מקור"
        End If
        If (myRow.Cells("Resolution").Value Is Nothing) Then
            myRow.Cells("Resolution").Value = "1 - אישור"
        End If
        If (Not e.Value Is Nothing) And (Not (e.Value Is "")) Then
            If (dataGridReservePeriod501.Columns(e.ColumnIndex).Name = "FromDate" OrElse dataGridReservePeriod501.Columns(e.ColumnIndex).Name = "ToDate") Then
                Try
                    ' Accepts a one- or two-digit day and month with a four-digit year, and pads
                    ' both to two digits for display. Passing Nothing as the provider means the
                    ' current culture's calendar is used.
                    Dim tempDate As Date = Date.ParseExact(e.Value.ToString(), "d/M/yyyy", Nothing)
                    e.Value = tempDate.ToString("dd/MM/yyyy")
                    e.FormattingApplied = True
                Catch formatException As FormatException
                    Try
                        ' maybe it is in format (dd / mm / yy )
                        Dim tempDate As Date = Date.ParseExact(e.Value.ToString(), "d/M/yy", Nothing)
                        e.Value = tempDate.ToString("dd/MM/yyyy")
                        e.FormattingApplied = True
                    Catch formatException2 As FormatException
                        ' what ever other format (!)
                        e.Value = Nothing
                        e.FormattingApplied = False
                    End Try
                End Try
            End If
            If (Not myRow.Cells("ReserveServiceType").Value Is Nothing) Then
                Dim tempFromDate As Date = Nothing
                Dim tempToDate As Date = Nothing
                If (Not myRow.Cells("FromDate").Value Is Nothing) AndAlso (Not myRow.Cells("ToDate").Value Is Nothing) Then
                    ' Once both dates are present, the day count is derived and can no longer be
                    ' typed.
                    myRow.Cells("PeriodDays").ReadOnly = True
                    Try
                        ' Each date cell is read from its stored value, not from e.Value, so it is
                        ' parsed here even when the cell being painted is another column.
                        tempFromDate = Date.ParseExact(myRow.Cells("FromDate").Value.ToString(), "d/M/yyyy", Nothing)
                    Catch
                        Try
                            tempFromDate = Date.ParseExact(myRow.Cells("FromDate").Value.ToString(), "d/M/yy", Nothing)
                        Catch
                            tempFromDate = Nothing
                        End Try
                    End Try
                    Try
                        tempToDate = Date.ParseExact(myRow.Cells("ToDate").Value.ToString(), "d/M/yyyy", Nothing)
                    Catch
                        Try
                            tempToDate = Date.ParseExact(myRow.Cells("ToDate").Value.ToString(), "d/M/yy", Nothing)
                        Catch
                            tempToDate = Nothing
                        End Try
                    End Try
                    ' A Date left at Nothing is Date.MinValue, so a failed parse of either date
                    ' skips the count and leaves any earlier count in place.
                    If (Not tempToDate = Nothing) AndAlso (Not tempFromDate = Nothing) Then
                        ' The count includes both ends: from the 1st to the 10th of a month gives
                        ' 9 + 1 = 10. If ToDate is before FromDate, the result is zero or
                        ' negative.
                        Dim strDays As String = ((tempToDate - tempFromDate).Days + 1).ToString()
                        If myRow.Cells("PeriodDays").Value <> strDays Then myRow.Cells("PeriodDays").Value = strDays
                    End If
                    e.FormattingApplied = True
                Else
                    ' Clears the count when either date is missing. The check first avoids a
                    ' needless write and the repaint it would cause.
                    If myRow.Cells("PeriodDays").Value IsNot Nothing Then myRow.Cells("PeriodDays").Value = Nothing
                    e.FormattingApplied = False
                End If
            End If
        End If
        If (Not e.Value Is Nothing) And (Not (e.Value Is "")) Then
            If (dataGridReservePeriod501.Columns(e.ColumnIndex).Name = "ClaimAmount") Then
                Try
                    Dim IntClaimAmount As Integer = 0
                    ' TryParse does not throw. Decimals, separators and values outside the Integer
                    ' range fail, so they display blank: "1500" stays, "12.5" shows empty.
                    If Integer.TryParse(e.Value.ToString, IntClaimAmount) Then
                        e.Value = IntClaimAmount.ToString()
                    Else
                        e.Value = Nothing
                    End If
                    e.FormattingApplied = True
                Catch formatException As FormatException
                    e.Value = Nothing
                    e.FormattingApplied = False
                End Try
            End If
        End If
    End Sub

    Private Sub buttonCheckReport501_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCheckReport501.Click
        ' The pay type is set on FrmDev102BL before Report501 runs. This button passes the check
        ' mode string.
        FrmDev102BL.DevoahPayType = "מילואים"
        FrmDev102BL.Report501("בדיקה")
    End Sub

    Private Sub buttonReport501_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReport501.Click
        ' Same as the check button, but it passes the reporting mode string to Report501.
        FrmDev102BL.DevoahPayType = "מילואים"
        FrmDev102BL.Report501("דיווח")
    End Sub

    Private Sub FrmTviaaLmiluiem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub

    Private Sub ButExitFrm_Click(sender As Object, e As EventArgs) Handles ButExitFrm.Click
        Me.Close()
    End Sub
End Class
