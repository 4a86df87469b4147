' Builds the statistics panel of the logbook report and handles the memo column and date pickers.
' Change_Report_View filters the shared table pbs_gluc_T_data by the date window in
' pvdate_show_date and by a record type chosen from pbs_Datas(19). It then writes summary figures
' into columns 1, 3 and 5 of FpSpread2 and copies them into pvs_statc. pbs_Datas(4) chooses
' between raw values and values divided by 18. Clicking the memo column of FpSpread1 opens
' Form_memo, passing a name out through pbs_spread_Memo and taking the text back from
' pbs_spread_M_Str.
Imports System
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class Form_report_Logbooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Left clicks on column 5 of this sheet open the memo editor for that row.
    ''' </summary>
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread

#Region "상단 자료 변수"
    ''' <summary>
    ''' Index 0 is the inclusive start and index 1 the inclusive end of the report window; records
    ''' dated outside it are ignored.
    ''' </summary>
    Dim pvdate_show_date() As DateTime
    ''' <summary>
    ''' Date of the previously counted record, compared against each new record to detect a change
    ''' of day.
    ''' </summary>
    Dim pvdate_Last_Restore_date As DateTime
    ''' <summary>
    ''' Needs at least 15 slots, filled only after the sheet cells are written.
    ''' </summary>
    Dim pvs_statc() As String

    ''' <summary>
    ''' Hold up to 11 readings outside the target range (indices 0 to 10), each with its date, time
    ''' and value; the arrays must already have that size.
    ''' </summary>
    Dim pvs_Over_Date() As String
    Dim pvs_Over_Time() As String
    Dim pvs_Over_Value() As String
    ''' <summary>
    ''' Same layout as the Over arrays, for readings at or below the pbs_Datas(16) threshold.
    ''' </summary>
    Dim pvs_Low_Date() As String
    Dim pvs_Low_Time() As String
    Dim pvs_Low_Value() As String

    ''' <summary>
    ''' Recreated on each report run; slot 0 counts readings below target, slot 1 above and slot 2
    ''' within.
    ''' </summary>
    Dim pvi_Taget_R() As Integer

#End Region

#Region "결과 출력 부분"
    Sub Change_Report_View()
        Dim pvi_Over_cnt As Integer
        Dim pvi_Taget_LOW_cnt As Integer
        Dim pvd_avr As Double, pvd_high As Double, pvd_Low As Double
        '---------------------------------------------------------------------
        Dim pvi_LOOP_cnt As Integer
        Dim pvi_Check_byun As Integer
        Dim pvi_restore_day As Integer
        Dim pvi_taget_in_in As Integer
        '---------------------------------------------------------------------
        If Val(pbs_Datas(12)) >= Val(pbs_Datas(14)) Then
            pbs_Total_T(0) = pbs_Datas(14)
        Else
            pbs_Total_T(0) = pbs_Datas(12)
        End If
        '-------------------------------------------------------
        If Val(pbs_Datas(13)) >= Val(pbs_Datas(15)) Then
            pbs_Total_T(1) = pbs_Datas(13)
        Else
            pbs_Total_T(1) = pbs_Datas(15)
        End If
        '----------------------------------------------------------
        pvd_Low = 1000
        ' Seed the day tracker with the first qualifying record's date, so that record is not
        ' counted as a change of day.
        pvdate_Last_Restore_date = Nothing
        pvi_Check_byun = 0
        For pvi_LOOP_cnt = 0 To pbs_Last_data_cnt - 1 Step 1

            If pvdate_show_date(0) > pbs_gluc_T_data(pvi_LOOP_cnt, 0) Or pvdate_show_date(1) < pbs_gluc_T_data(pvi_LOOP_cnt, 0) Then
                Continue For
            End If

            ' Type 3 is excluded when pbs_Datas(19) is "4000", otherwise type 5; the main loop
            ' applies the same rule.
            If pbs_Datas(19).Equals("4000") Then
                If CInt(pbs_gluc_T_data(pvi_LOOP_cnt, 2)) = 3 Then
                    Continue For
                End If
                pvdate_Last_Restore_date = pbs_gluc_T_data(pvi_LOOP_cnt, 0)
                Exit For
            Else
                ' In this branch a type that CInt cannot convert skips the record instead of
                ' raising.
                Try
                    If CInt(pbs_gluc_T_data(pvi_LOOP_cnt, 2)) = 5 Then
                        Continue For
                    End If
                    pvdate_Last_Restore_date = pbs_gluc_T_data(pvi_LOOP_cnt, 0)
                Catch ex As Exception
                    Continue For
                End Try
                Exit For
            End If

        Next
        ReDim pvi_Taget_R(3)
        ' Main pass: sum, count, high, low, day changes and target bands over the qualifying
        ' records.
        For pvi_LOOP_cnt = 0 To pbs_Last_data_cnt - 1 Step 1
            If pbs_Datas(19).Equals("4000") Then
                If CInt(pbs_gluc_T_data(pvi_LOOP_cnt, 2)) = 3 Then
                    Continue For
                End If
            Else
                If CInt(pbs_gluc_T_data(pvi_LOOP_cnt, 2)) = 5 Then
                    Continue For
                End If
            End If

            If pvdate_show_date(0) > pbs_gluc_T_data(pvi_LOOP_cnt, 0) Or pvdate_show_date(1) < pbs_gluc_T_data(pvi_LOOP_cnt, 0) Then
                Continue For
            End If
            pvd_avr = pvd_avr + (pbs_gluc_T_data(pvi_LOOP_cnt, 1))
            pvi_Check_byun = pvi_Check_byun + 1
            ' pvd_high starts at 0 and pvd_Low at 1000, so the first reading replaces each unless
            ' it lies beyond them.
            If pvd_high <= pbs_gluc_T_data(pvi_LOOP_cnt, 1) Then
                pvd_high = pbs_gluc_T_data(pvi_LOOP_cnt, 1)
            End If
            If pvd_Low >= pbs_gluc_T_data(pvi_LOOP_cnt, 1) Then
                pvd_Low = pbs_gluc_T_data(pvi_LOOP_cnt, 1)
            End If

            ' Total_days
            If pvdate_Last_Restore_date = pbs_gluc_T_data(pvi_LOOP_cnt, 0) Then
            Else
                ' Counts changes of date between consecutive records; dates d1, d1, d2 give 1,
                ' shown later as 2 days.
                pvi_restore_day = pvi_restore_day + 1
                pvdate_Last_Restore_date = pbs_gluc_T_data(pvi_LOOP_cnt, 0)
            End If

            ' Inclusive on both ends of the target band.
            If CInt(pbs_Total_T(0)) <= pbs_gluc_T_data(pvi_LOOP_cnt, 1) And CInt(pbs_Total_T(1)) >= pbs_gluc_T_data(pvi_LOOP_cnt, 1) Then
                pvi_taget_in_in = pvi_taget_in_in + 1
            End If

            '-----------------------------------------------------------------------------------------------
            Dim pvs_get_date_yyyy As String
            Dim pvdate_act_time As DateTime

            pvs_get_date_yyyy = Format(CDate(pbs_gluc_T_data(pvi_LOOP_cnt, 0)), "yyyy")
            ' Joins the year, month and day of column 0 with the hour and minute of column 3;
            ' seconds are 0.
            pvdate_act_time = New DateTime(CInt(pvs_get_date_yyyy), CDate(pbs_gluc_T_data(pvi_LOOP_cnt, 0)).Month, CDate(pbs_gluc_T_data(pvi_LOOP_cnt, 0)).Day, Format(CDate(pbs_gluc_T_data(pvi_LOOP_cnt, 3)), "HH"), Format(CDate(pbs_gluc_T_data(pvi_LOOP_cnt, 3)), "mm"), 0)
            If CInt(pbs_Total_T(0)) > pbs_gluc_T_data(pvi_LOOP_cnt, 1) Then
                pvi_Taget_R(0) = pvi_Taget_R(0) + 1
                ' Readings below target that are also at or below the threshold go only to the low
                ' list, not the over list.
                If CInt(pbs_Datas(16)) >= pbs_gluc_T_data(pvi_LOOP_cnt, 1) Then
                    GoTo Chk_Low
                End If
                ' Once 11 entries are stored the counter stops, so further readings are left out
                ' of the list.
                If pvi_Over_cnt <= 10 Then
                    pvs_Over_Date(pvi_Over_cnt) = pvdate_act_time.ToShortDateString
                    pvs_Over_Time(pvi_Over_cnt) = pbs_gluc_T_data(pvi_LOOP_cnt, 3)
                    pvs_Over_Value(pvi_Over_cnt) = pbs_gluc_T_data(pvi_LOOP_cnt, 1)
                    pvi_Over_cnt = pvi_Over_cnt + 1
                End If
            ElseIf CInt(pbs_Total_T(1)) < pbs_gluc_T_data(pvi_LOOP_cnt, 1) Then
                pvi_Taget_R(1) = pvi_Taget_R(1) + 1
                If pvi_Over_cnt <= 10 Then
                    pvs_Over_Date(pvi_Over_cnt) = pvdate_act_time.ToShortDateString
                    pvs_Over_Time(pvi_Over_cnt) = pbs_gluc_T_data(pvi_LOOP_cnt, 3)
                    pvs_Over_Value(pvi_Over_cnt) = pbs_gluc_T_data(pvi_LOOP_cnt, 1)
                    pvi_Over_cnt = pvi_Over_cnt + 1
                End If
            Else
                pvi_Taget_R(2) = pvi_Taget_R(2) + 1

            End If
Chk_Low:
            ' Unlike the over list, this counter keeps rising past 11, so it gives the full low
            ' count shown in cell (4, 3).
            If CInt(pbs_Datas(16)) >= pbs_gluc_T_data(pvi_LOOP_cnt, 1) Then
                'Low_cnt
                If pvi_Taget_LOW_cnt <= 10 Then
                    pvs_Low_Date(pvi_Taget_LOW_cnt) = pvdate_act_time.ToShortDateString
                    pvs_Low_Time(pvi_Taget_LOW_cnt) = pbs_gluc_T_data(pvi_LOOP_cnt, 3)
                    pvs_Low_Value(pvi_Taget_LOW_cnt) = pbs_gluc_T_data(pvi_LOOP_cnt, 1)
                End If
                pvi_Taget_LOW_cnt = pvi_Taget_LOW_cnt + 1

            End If
            '-----------------------------------------------------------------------------------------------

        Next
        With FpSpread2.ActiveSheet

            ' 0 shows whole raw values; any other value divides readings by 18 and shows two
            ' decimals.
            If pbs_Datas(4) = 0 Then
                .Cells(0, 1).Text = Format(pvd_avr / pvi_Check_byun, "0")
                .Cells(1, 1).Text = (pvd_high)
                .Cells(2, 1).Text = (pvd_Low)
                ' Adds 1 for the first day, which the loop never counts as a change.
                .Cells(3, 1).Text = (pvi_restore_day + 1)
                .Cells(4, 1).Text = (pvi_Check_byun)
            Else
                .Cells(0, 1).Text = Format(pvd_avr / pvi_Check_byun / 18, "0.00")
                .Cells(1, 1).Text = Format(pvd_high / 18, "0.00")
                .Cells(2, 1).Text = Format(pvd_Low / 18, "0.00")
                .Cells(3, 1).Text = (pvi_restore_day + 1)
                .Cells(4, 1).Text = (pvi_Check_byun)
            End If


            ' pvs_statc holds column 1 in slots 0-4, column 3 in slots 5-9 and column 5 in slots
            ' 10-14.
            For pvi_in_loop = 0 To 4
                pvs_statc(pvi_in_loop) = .Cells(pvi_in_loop, 1).Text
            Next

            '--------------------------------------------------------------------------------
            If pbs_Datas(4) = 0 Then
                ' Readings per day, e.g. 30 readings over 3 days give 10.00.
                .Cells(0, 5).Text = Format(pvi_Check_byun / (pvi_restore_day + 1), "0.00")
                .Cells(1, 5).Text = pbs_Datas(12) + "~" + pbs_Datas(13)
                .Cells(2, 5).Text = pbs_Datas(14) + "~" + pbs_Datas(15)
                .Cells(3, 5).Text = pbs_Datas(16)
                .Cells(4, 5).Text = ""
            Else
                .Cells(0, 5).Text = Format(pvi_Check_byun / (pvi_restore_day + 1), "0.00")
                .Cells(1, 5).Text = Format(pbs_Datas(12) / 18, "0.00") + "~" + Format(pbs_Datas(13) / 18, "0.00")
                .Cells(2, 5).Text = Format(pbs_Datas(14) / 18, "0.00") + "~" + Format(pbs_Datas(15) / 18, "0.00")
                .Cells(3, 5).Text = Format(pbs_Datas(16) / 18, "0.00")
                .Cells(4, 5).Text = ""
            End If

            For pvi_in_loop = 0 To 4
                pvs_statc(pvi_in_loop + 10) = .Cells(pvi_in_loop, 5).Text
            Next
            '-------------------------------------------------------------------------------
            .Cells(0, 3).Text = Format(pvd_Low / pvd_high * 100, "0")
            .Cells(1, 3).Text = Format((pvi_taget_in_in) / pvi_Check_byun * 100, "0")
            .Cells(2, 3).Text = pvi_taget_in_in
            ' Out-of-target count covers readings both below and above the band.
            .Cells(3, 3).Text = pvi_Check_byun - pvi_taget_in_in
            .Cells(4, 3).Text = pvi_Taget_LOW_cnt

            For pvi_in_loop = 0 To 4
                pvs_statc(pvi_in_loop + 5) = .Cells(pvi_in_loop, 3).Text
            Next
        End With

    End Sub
#End Region

    Private Sub FpSpread1_CellClick(sender As Object, e As CellClickEventArgs) Handles FpSpread1.CellClick

        ' Only left clicks in column 5 open the memo editor.
        If e.Button = Windows.Forms.MouseButtons.Left And e.Column = 5 Then
            ' Cleared before the header test, so a header click also leaves it empty.
            pbs_spread_Memo = ""

            ' Check to see if a row or column header is clicked.
            If e.ColumnHeader Or e.RowHeader = True Then
                Exit Sub
            End If
            ' The last five rows of the sheet never open a memo.
            If e.Row < FpSpread1.ActiveSheet.RowCount - 5 Then
                Dim pvs_memo_name As String
                Dim sheet As FarPoint.Win.Spread.SheetView
                Dim In_Insert_Memo As Form_memo


                sheet = FpSpread1.ActiveSheet
                If pbs_Datas(4) = 0 Then
                    ' Name is pbs_Datas(3), the row date as yyyyMMdd, the row time as HHmm, then
                    ' the reading and ".dba"; e.g. a reading of 120 at 08:30 ends in
                    ' "0830_120.dba".
                    pvs_memo_name = pbs_Datas(3) + "_" _
                               + Format(CDate(sheet.Cells(e.Row, 0).Value), "yyyyMMdd") _
                               + Format(CDate(sheet.Cells(e.Row, 1).Value), "HHmm") _
                               + "_" + sheet.Cells(e.Row, 2).Text + "." + "dba"
                Else
                    ' Converts the shown value back by multiplying by 18 and rounding, so "5.50"
                    ' becomes 99 and matches the name built in raw mode.
                    pvs_memo_name = pbs_Datas(3) + "_" _
                               + Format(CDate(sheet.Cells(e.Row, 0).Value), "yyyyMMdd") _
                               + Format(CDate(sheet.Cells(e.Row, 1).Value), "HHmm") _
                               + "_" + Format(sheet.Cells(e.Row, 2).Text * 18, "0") + "." + "dba"
                End If

                pbs_spread_Memo = pvs_memo_name


                ' Highlights the edited cell while the dialog is open; it is reset to white
                ' afterwards whatever the result.
                sheet.Cells(e.Row, 5).BackColor = Color.GreenYellow

                In_Insert_Memo = New Form_memo
                ' The cell is updated only on OK, with the text Form_memo leaves in
                ' pbs_spread_M_Str.
                If In_Insert_Memo.ShowDialog = Windows.Forms.DialogResult.OK Then
                    sheet.Cells(e.Row, 5).Value = pbs_spread_M_Str
                End If
                In_Insert_Memo.Dispose()

                sheet.Cells(e.Row, 5).BackColor = Color.White
                sheet = Nothing
            End If
        End If
    End Sub

    Private Sub DTP_Lower_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP_Lower.ValueChanged, DTP_Upper.ValueChanged
        ' Either date picker only starts Timer1; nothing is recalculated here directly.
        Timer1.Start()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Closes the form on the first tick in which pvi_cnt_Step equals 1.
        If pvi_cnt_Step = 1 Then
            Me.Close()
        End If
    End Sub

End Class
