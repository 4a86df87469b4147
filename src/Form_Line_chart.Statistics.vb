' Summarises the readings in pbs_gluc_T_data that fall inside the shown date window into the
' statistics grid of FpSpread2, and swaps control images on hover. Change_Report_View first finds
' the date of the first qualifying record. It then makes one pass that gathers the sum, extremes,
' distinct days, band counts and up to eleven sample rows above and below the limits. Finally it
' writes the figures to columns 1, 5 and 3 of the active sheet and mirrors each shown text into
' pvs_statc. It relies on shared form state set elsewhere (pbs_Datas settings, pbs_Last_data_cnt
' and pvdate_show_date) and overwrites pbs_Total_T.
Option Explicit On


Imports FarPoint.Win.Spread.Model

Partial Public Class Form_Line_chart
    Inherits System.Windows.Forms.Form

#Region "차트출력관련 전역변수"

    ''' <summary>
    ''' Sixteen slots, 0 to 15; Change_Report_View fills slots 0 to 14 with the grid texts.
    ''' </summary>
    Dim pvs_statc(15) As String

    ''' <summary>
    ''' Inclusive bounds of the shown date window: element 0 is the start and element 1 the end.
    ''' Both must be set before Change_Report_View runs.
    ''' </summary>
    Dim pvdate_show_date() As Date
    ''' <summary>
    ''' Holds the date of the previous counted record while distinct days are tallied; it is reset
    ''' to Nothing at the start of each report.
    ''' </summary>
    Dim pvdate_Last_Restore_date As Date

    ''' <summary>
    ''' Date, time and value of readings outside the target range, either below it but above the
    ''' pbs_Datas(16) limit, or above it. Indices 0 to 10 give eleven rows, and later entries are
    ''' dropped.
    ''' </summary>
    Dim pvs_Over_Date(10) As String
    Dim pvs_Over_Time(10) As String
    Dim pvs_Over_Value(10) As String

    ''' <summary>
    ''' Same layout for readings at or below the pbs_Datas(16) limit; only the first eleven are
    ''' stored, though all of them are counted.
    ''' </summary>
    Dim pvs_Low_Date(10) As String
    Dim pvs_Low_Time(10) As String
    Dim pvs_Low_Value(10) As String

    ''' <summary>
    ''' Counts per band, rebuilt on each report: index 0 is below the target range, 1 is above it
    ''' and 2 is inside it.
    ''' </summary>
    Dim pvi_Taget_R() As Integer

#End Region

    ''' <summary>
    ''' Must run after pvdate_show_date and the pbs_ data are loaded. It recomputes pbs_Total_T,
    ''' restarts the band counters and sample arrays from index 0, and rewrites five rows in each of
    ''' columns 1, 3 and 5 of the active sheet.
    ''' </summary>
    Public Sub Change_Report_View()
        Dim idx, cnt_Total As Integer
        Dim cnt_Over As Integer
        Dim sum_Value, max_Value As Double
        Dim cnt_Target, cnt_Low, cnt_Day As Integer
        Dim date_Data As Date
        Dim s_Year As String
        Dim date_Data2 As Date
        Dim s_Year2 As String

        ' The target range spans both configured ranges: its lower end comes from item 12 or 14
        ' and its upper end from item 13 or 15, whichever of each pair is numerically lower or higher.
        If Val(pbs_Datas(12)) >= Val(pbs_Datas(14)) Then
            pbs_Total_T(0) = pbs_Datas(14)
        Else
            pbs_Total_T(0) = pbs_Datas(12)
        End If
        If Val(pbs_Datas(13)) >= Val(pbs_Datas(15)) Then
            pbs_Total_T(1) = pbs_Datas(13)
        Else
            pbs_Total_T(1) = pbs_Datas(15)
        End If

        ' Starts high so that the first reading below 1000 replaces it, while max_Value starts at
        ' 0.
        Dim min_Value As Double = 1000

        pvdate_Last_Restore_date = Nothing
        cnt_Total = 0

        ' Seeds pvdate_Last_Restore_date with the date of the first record in the window that the
        ' second loop will also count, so that first day does not register as a change; this is
        ' why the grid later shows cnt_Day + 1. Mode "4000" skips type 3 records, and other modes
        ' skip type 5 and any record whose type column fails CInt.
        For idx = 0 To pbs_Last_data_cnt - 1
            If pvdate_show_date(0) > CDate(pbs_gluc_T_data(idx, 0)) Or pvdate_show_date(1) < CDate(pbs_gluc_T_data(idx, 0)) Then
                Continue For
            End If
            If pbs_Datas(19).Equals("4000") Then
                If CInt(pbs_gluc_T_data(idx, 2)) = 3 Then
                    Continue For
                End If
                pvdate_Last_Restore_date = CDate(pbs_gluc_T_data(idx, 0))
                Exit For
            End If
            Try
                If CInt(pbs_gluc_T_data(idx, 2)) = 5 Then
                    Continue For
                End If
                pvdate_Last_Restore_date = CDate(pbs_gluc_T_data(idx, 0))
            Catch ex As Exception
                Continue For
            End Try
            Exit For
        Next

        ' ReDim without Preserve gives four zeroed counters, indices 0 to 3.
        ReDim pvi_Taget_R(3)

        ' A single pass over all records. Each branch repeats the same accumulation and differs
        ' only in the excluded type: 3 for mode "4000" and 5 otherwise.
        For idx = 0 To pbs_Last_data_cnt - 1
            If pbs_Datas(19).Equals("4000") Then
                If CInt(pbs_gluc_T_data(idx, 2)) <> 3 Then
                    If pvdate_show_date(0) > CDate(pbs_gluc_T_data(idx, 0)) Or pvdate_show_date(1) < CDate(pbs_gluc_T_data(idx, 0)) Then
                    Else
                        sum_Value += CDbl(pbs_gluc_T_data(idx, 1))
                        cnt_Total += 1
                        If max_Value <= CDbl(pbs_gluc_T_data(idx, 1)) Then
                            max_Value = CDbl(pbs_gluc_T_data(idx, 1))
                        End If
                        If min_Value >= CDbl(pbs_gluc_T_data(idx, 1)) Then
                            min_Value = CDbl(pbs_gluc_T_data(idx, 1))
                        End If
                        ' A day is counted whenever the date differs from the previous counted
                        ' record. Dates A, A, B, C give cnt_Day 2, shown as 3, and A, B, A also
                        ' shows 3, so the count assumes records are grouped by date.
                        If pvdate_Last_Restore_date = CDate(pbs_gluc_T_data(idx, 0)) Then
                        Else
                            cnt_Day += 1
                            pvdate_Last_Restore_date = CDate(pbs_gluc_T_data(idx, 0))
                        End If
                        ' Both bounds are rounded by CInt and are inclusive: with a range of
                        ' 70~180, a reading of 180 counts as on target.
                        If CInt(pbs_Total_T(0)) <= CDbl(pbs_gluc_T_data(idx, 1)) And CInt(pbs_Total_T(1)) >= CDbl(pbs_gluc_T_data(idx, 1)) Then
                            cnt_Target += 1
                        End If

                        s_Year = Format(CDate(pbs_gluc_T_data(idx, 0)), "yyyy")
                        ' Combines the day from column 0 with the hour and minute from column 3,
                        ' with seconds set to zero; only its short date string is kept.
                        date_Data = New Date(CInt(s_Year), CDate(pbs_gluc_T_data(idx, 0)).Month, CDate(pbs_gluc_T_data(idx, 0)).Day, CInt(Format(CDate(pbs_gluc_T_data(idx, 3)), "HH")), CInt(Format(CDate(pbs_gluc_T_data(idx, 3)), "mm")), 0)

                        ' A reading below the lower bound goes to band 0, but it is listed as an
                        ' excursion only when it is also above the pbs_Datas(16) limit; lower
                        ' readings go to the low list instead.
                        If CInt(pbs_Total_T(0)) > CDbl(pbs_gluc_T_data(idx, 1)) Then
                            pvi_Taget_R(0) += 1
                            If CInt(pbs_Datas(16)) < CDbl(pbs_gluc_T_data(idx, 1)) Then
                                ' cnt_Over stops growing at 11, so later excursions are neither
                                ' stored nor counted.
                                If cnt_Over <= 10 Then
                                    pvs_Over_Date(cnt_Over) = date_Data.ToShortDateString()
                                    pvs_Over_Time(cnt_Over) = pbs_gluc_T_data(idx, 3)
                                    pvs_Over_Value(cnt_Over) = pbs_gluc_T_data(idx, 1)
                                    cnt_Over += 1
                                End If
                            End If
                        ElseIf CInt(pbs_Total_T(1)) < CDbl(pbs_gluc_T_data(idx, 1)) Then
                            pvi_Taget_R(1) += 1
                            If cnt_Over <= 10 Then
                                pvs_Over_Date(cnt_Over) = date_Data.ToShortDateString()
                                pvs_Over_Time(cnt_Over) = pbs_gluc_T_data(idx, 3)
                                pvs_Over_Value(cnt_Over) = pbs_gluc_T_data(idx, 1)
                                cnt_Over += 1
                            End If
                        Else
                            pvi_Taget_R(2) += 1
                        End If

                        If CInt(pbs_Datas(16)) >= CDbl(pbs_gluc_T_data(idx, 1)) Then
                            If cnt_Low <= 10 Then
                                pvs_Low_Date(cnt_Low) = date_Data.ToShortDateString()
                                pvs_Low_Time(cnt_Low) = pbs_gluc_T_data(idx, 3)
                                pvs_Low_Value(cnt_Low) = pbs_gluc_T_data(idx, 1)
                            End If
                            ' Counted outside the guard, so cnt_Low reports every low reading even
                            ' though only eleven rows are kept.
                            cnt_Low += 1
                        End If
                    End If
                End If
            ElseIf CInt(pbs_gluc_T_data(idx, 2)) <> 5 Then
                ' Same accumulation as the mode "4000" branch above; keep the two in step when
                ' changing either one.
                If pvdate_show_date(0) > CDate(pbs_gluc_T_data(idx, 0)) Or pvdate_show_date(1) < CDate(pbs_gluc_T_data(idx, 0)) Then
                    Continue For
                End If
                sum_Value += CDbl(pbs_gluc_T_data(idx, 1))
                cnt_Total += 1
                If max_Value <= CDbl(pbs_gluc_T_data(idx, 1)) Then
                    max_Value = CDbl(pbs_gluc_T_data(idx, 1))
                End If
                If min_Value >= CDbl(pbs_gluc_T_data(idx, 1)) Then
                    min_Value = CDbl(pbs_gluc_T_data(idx, 1))
                End If
                If pvdate_Last_Restore_date = CDate(pbs_gluc_T_data(idx, 0)) Then
                Else
                    cnt_Day += 1
                    pvdate_Last_Restore_date = CDate(pbs_gluc_T_data(idx, 0))
                End If
                If CInt(pbs_Total_T(0)) <= CDbl(pbs_gluc_T_data(idx, 1)) And CInt(pbs_Total_T(1)) >= CDbl(pbs_gluc_T_data(idx, 1)) Then
                    cnt_Target += 1
                End If

                s_Year2 = Format(CDate(pbs_gluc_T_data(idx, 0)), "yyyy")
                date_Data2 = New Date(CInt(s_Year2), CDate(pbs_gluc_T_data(idx, 0)).Month, CDate(pbs_gluc_T_data(idx, 0)).Day, CInt(Format(CDate(pbs_gluc_T_data(idx, 3)), "HH")), CInt(Format(CDate(pbs_gluc_T_data(idx, 3)), "mm")), 0)

                If CInt(pbs_Total_T(0)) > CDbl(pbs_gluc_T_data(idx, 1)) Then
                    pvi_Taget_R(0) += 1
                    If CInt(pbs_Datas(16)) < CDbl(pbs_gluc_T_data(idx, 1)) Then
                        If cnt_Over <= 10 Then
                            pvs_Over_Date(cnt_Over) = date_Data2.ToShortDateString()
                            pvs_Over_Time(cnt_Over) = pbs_gluc_T_data(idx, 3)
                            pvs_Over_Value(cnt_Over) = pbs_gluc_T_data(idx, 1)
                            cnt_Over += 1
                        End If
                    End If
                ElseIf CInt(pbs_Total_T(1)) < CDbl(pbs_gluc_T_data(idx, 1)) Then
                    pvi_Taget_R(1) += 1
                    If cnt_Over <= 10 Then
                        pvs_Over_Date(cnt_Over) = date_Data2.ToShortDateString()
                        pvs_Over_Time(cnt_Over) = pbs_gluc_T_data(idx, 3)
                        pvs_Over_Value(cnt_Over) = pbs_gluc_T_data(idx, 1)
                        cnt_Over += 1
                    End If
                Else
                    pvi_Taget_R(2) += 1
                End If

                If CInt(pbs_Datas(16)) >= CDbl(pbs_gluc_T_data(idx, 1)) Then
                    If cnt_Low <= 10 Then
                        pvs_Low_Date(cnt_Low) = date_Data2.ToShortDateString()
                        pvs_Low_Time(cnt_Low) = pbs_gluc_T_data(idx, 3)
                        pvs_Low_Value(cnt_Low) = pbs_gluc_T_data(idx, 1)
                    End If
                    cnt_Low += 1
                End If
            End If
        Next

        With FpSpread2.ActiveSheet
            ' pbs_Datas(4) selects the units. A value of 0 shows raw values, and any other value
            ' divides by 18 and shows two decimals, so a mean of 126 shows as 7.00. cnt_Day + 1 is
            ' the distinct-day count.
            If CDbl(pbs_Datas(4)) = 0 Then
                .Cells(0, 1).Text = Format(sum_Value / cnt_Total, "0")
                .Cells(1, 1).Text = CStr(max_Value)
                .Cells(2, 1).Text = CStr(min_Value)
                .Cells(3, 1).Text = CStr(cnt_Day + 1)
                .Cells(4, 1).Text = CStr(cnt_Total)
            Else
                .Cells(0, 1).Text = Format(sum_Value / cnt_Total / 18, "0.00")
                .Cells(1, 1).Text = Format(max_Value / 18, "0.00")
                .Cells(2, 1).Text = Format(min_Value / 18, "0.00")
                .Cells(3, 1).Text = CStr(cnt_Day + 1)
                .Cells(4, 1).Text = CStr(cnt_Total)
            End If
            ' pvs_statc keeps the shown text: slots 0 to 4 hold column 1, 5 to 9 hold column 3,
            ' and 10 to 14 hold column 5. It needs at least 15 slots.
            For idx = 0 To 4
                pvs_statc(idx) = .Cells(idx, 1).Text
            Next

            If CDbl(pbs_Datas(4)) = 0 Then
                ' Readings per day: 30 readings over 3 days show as 10.00. Rows 1 to 3 echo the
                ' configured ranges and the pbs_Datas(16) limit in the chosen units.
                .Cells(0, 5).Text = Format(cnt_Total / (cnt_Day + 1), "0.00")
                .Cells(1, 5).Text = pbs_Datas(12) & "~" & pbs_Datas(13)
                .Cells(2, 5).Text = pbs_Datas(14) & "~" & pbs_Datas(15)
                .Cells(3, 5).Text = pbs_Datas(16)
                .Cells(4, 5).Text = ""
            Else
                .Cells(0, 5).Text = Format(cnt_Total / (cnt_Day + 1), "0.00")
                .Cells(1, 5).Text = Format(CDbl(pbs_Datas(12)) / 18, "0.00") & "~" & Format(CDbl(pbs_Datas(13)) / 18, "0.00")
                .Cells(2, 5).Text = Format(CDbl(pbs_Datas(14)) / 18, "0.00") & "~" & Format(CDbl(pbs_Datas(15)) / 18, "0.00")
                .Cells(3, 5).Text = Format(CDbl(pbs_Datas(16)) / 18, "0.00")
                .Cells(4, 5).Text = ""
            End If
            For idx = 0 To 4
                pvs_statc(idx + 10) = .Cells(idx, 5).Text
            Next

            ' Lowest reading as a percent of the highest, so a minimum of 60 and a maximum of 240
            ' give 25. It uses raw values in both unit modes.
            .Cells(0, 3).Text = Format(min_Value / max_Value * 100, "0")
            ' Share of counted readings inside the target range, rounded to a whole percent; row 3
            ' holds the count of the remaining readings.
            .Cells(1, 3).Text = Format(cnt_Target / cnt_Total * 100, "0")
            .Cells(2, 3).Text = CStr(cnt_Target)
            .Cells(3, 3).Text = CStr(cnt_Total - cnt_Target)
            .Cells(4, 3).Text = CStr(cnt_Low)
            For idx = 0 To 4
                pvs_statc(idx + 5) = .Cells(idx, 3).Text
            Next
        End With
    End Sub

    ''' <summary>
    ''' Late-bound on sender, so every listed control must expose ImageIndex; image 0 is shown while
    ''' the pointer is over it.
    ''' </summary>
    Private Sub Label_chart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_table.MouseEnter, Lab_Pinter.MouseEnter, Lab_infor.MouseEnter, Lab_manual.MouseEnter, Lab_Summ.MouseEnter, Lab_admin_bt.MouseEnter, Lab_Report_bt.MouseEnter, Lab_help_bt.MouseEnter, Lab_exit_bt.MouseEnter, Button6.MouseEnter, Button5.MouseEnter, Button4.MouseEnter
        sender.ImageIndex = 0
    End Sub

    ''' <summary>
    ''' Sets image 1 back when the pointer leaves.
    ''' </summary>
    Private Sub Label_chart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_table.MouseLeave, Lab_Pinter.MouseLeave, Lab_infor.MouseLeave, Lab_manual.MouseLeave, Lab_Summ.MouseLeave, Lab_admin_bt.MouseLeave, Lab_Report_bt.MouseLeave, Lab_help_bt.MouseLeave, Lab_exit_bt.MouseLeave, Button6.MouseLeave, Button5.MouseLeave, Button4.MouseLeave
        sender.ImageIndex = 1
    End Sub
End Class
