' Draws the form's glucose charts into Panel9 from data held outside these methods: the reading
' rows in pbs_gluc_T_data, the date window in pvdate_show_date, the settings in pbs_Datas and the
' counts in pvi_Taget_R. Each chart method first disposes whatever Panel9 holds, then builds fresh
' TChart controls, picks captions by pbs_Language, fills the series and passes each chart to
' print_chart under a fixed name. show_Chart3 and Show_chart select readings by the same rules and
' then call show_Bands to lay coloured threshold bands behind them. show_Chart2 plots the three
' target-range counts in the same colours those bands use.
Imports FarPoint.Win.Spread

Imports System.Drawing.Printing

Imports Steema.TeeChart

Partial Public Class Form_Line_chart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the line chart of readings with average, trend, minimum and maximum lines, plus a
    ''' right-docked histogram. Series2 is filled twice: first with bare values so the histogram can
    ''' be computed, then again with date-time X values for the line chart.
    ''' </summary>
    Private Sub show_Chart3()
        Dim MyChart As New Steema.TeeChart.TChart
        Dim Series2 As New Steema.TeeChart.Styles.Line
        Dim MyChart_Hist As New Steema.TeeChart.TChart
        Dim Series4 As New Steema.TeeChart.Styles.Histogram
        ' Histogram_1 computes the bins that Series4 shows from the values in its data source,
        ' Series2.
        Dim Histogram_1 As New Steema.TeeChart.Functions.HistogramFunction


        ' Disposes and removes the charts from an earlier call, so a repeated call replaces them
        ' rather than stacking new ones.
        For Each old_Chart As Control In Panel9.Controls.Cast(Of Control)().ToArray()
            old_Chart.Dispose()
        Next
        Panel9.Controls.Clear()

        ' MyChart is added first, so it sits at index 0. WinForms docks controls from the end of
        ' the collection, so the right-docked histogram takes its strip before the Fill chart
        ' takes what is left. Reversing the two Add calls would let the Fill chart cover the
        ' histogram.
        Panel9.Controls.Add(MyChart)
        Panel9.Controls.Add(MyChart_Hist)

        '************************************************************************************
        '*********************************혈당결과차트***************************************
        '************************************************************************************

        With MyChart
            .Dock = DockStyle.Fill
            ' Each chart's 3D look follows ChkB_3D when the chart is built; toggling the box has
            ' no effect until a chart method runs again.
            .Aspect.View3D = ChkB_3D.Checked
            .Panel.Pen.Visible = True
            .Series.Add(Series2)
            .Legend.Visible = True
            ' Legend check boxes let the user hide or show each series, including the derived
            ' average, trend, minimum and maximum lines.
            .Legend.CheckBoxes = True
            .Text = Button4.Text

            ' Languages not listed fall through to the English caption.
            If pbs_Language = "Korean" Then
                .Text = "검사추이"
            ElseIf pbs_Language = "Spanish" Then
                .Text = "Tendencia de pruebas"
            ElseIf pbs_Language = "Chinese" Then
                .Text = "检查趋势"
            ElseIf pbs_Language = "Deutsch" Then
                .Text = "Trend"
            ElseIf pbs_Language = "French" Then
                .Text = "Bilan d’analyse"
            ElseIf pbs_Language = "Portuguese" Then
                .Text = "Progresso da inspeção"
            ElseIf pbs_Language = "Polish" Then
                .Text = "Trend"
            ElseIf pbs_Language = "Italian" Then
                .Text = "Tendenza"
            ElseIf pbs_Language = "Malaysian" Then
                .Text = "Trend"
            Else
                .Text = "Trend"
            End If


            ' The bottom of the left axis is pinned at 0 while its top follows the data, so the
            ' low band from show_Bands, which ends at 0, meets the axis base.
            With .Axes.Left
                .AutomaticMaximum = True
                .AutomaticMinimum = False
                .Minimum = 0
                .Increment = 1

            End With
        End With

        '************************************************************************************
        '*********************************혈당결과차트(히스토그램)***************************
        '************************************************************************************

        With MyChart_Hist
            ' Dock Right gives the histogram a strip along the right edge of Panel9; the line
            ' chart fills the rest.
            .Dock = DockStyle.Right
            .Aspect.View3D = ChkB_3D.Checked
            .Panel.Pen.Visible = True
            .Series.Add(Series4)
            .Legend.Visible = False

            .Text = Button4.Text
            If pbs_Language = "Korean" Then
                .Text = "히스토그램"
            ElseIf pbs_Language = "Spanish" Then
                .Text = "histograma"
            ElseIf pbs_Language = "Chinese" Then
                .Text = "直方图"
            ElseIf pbs_Language = "Deutsch" Then
                .Text = "Histogramm"
            ElseIf pbs_Language = "French" Then
                .Text = "Histogramme"
            ElseIf pbs_Language = "Portuguese" Then
                .Text = "histograma"
            ElseIf pbs_Language = "Polish" Then
                .Text = "histogram"
            ElseIf pbs_Language = "Italian" Then
                .Text = "istogramma"
            ElseIf pbs_Language = "Malaysian" Then
                .Text = "Histogram"
            Else
                .Text = "Histogram"
            End If

        End With

        ' A MarksTip with no delay shows a point's value as soon as the mouse is over it.
        Dim MarksTip1 As New Steema.TeeChart.Tools.MarksTip(MyChart.Chart)
        With MarksTip1
            .Active = True
            .MouseDelay = 0
        End With

        Dim MarksTip2 As New Steema.TeeChart.Tools.MarksTip(MyChart_Hist.Chart)
        With MarksTip2
            .Active = True
            .MouseDelay = 0
        End With


        With Series4
            ' The histogram function reads the Y values of its source, so the bins group reading
            ' values and ignore their times.
            .YValues.DataMember = "Y"
            .Function = Histogram_1
        End With

        With Histogram_1
            ' Non-cumulative means each bar counts only the values in its own bin.
            .Cumulative = False
        End With

        Dim k As Integer
        Dim strYear As String

        ' First pass: values are added with no X, giving the histogram only the values it needs.
        With Series2
            .Clear()
            If ChkB_3D.Checked Then
                .Pointer.Visible = False
                .LinePen.Width = 2
            Else
                .Pointer.Visible = True
                .LinePen.Width = 5
            End If

            .Pointer.Draw3D = True
            .Pointer.Style = Steema.TeeChart.Styles.PointerStyles.Circle

            ' The loop stops at the first row with an empty date, so rows after a blank one are
            ' never read even when k is below pbs_Last_data_cnt.
            For k = 0 To pbs_Last_data_cnt - 1
                If pbs_gluc_T_data(k, 0) = "" Then Exit For
                ' The empty Then branch drops readings outside the window, and both ends are kept.
                ' With pvdate_show_date(0) and (1) a week apart, a reading dated exactly on either
                ' end is still plotted.
                If pvdate_show_date(0) > CDate(pbs_gluc_T_data(k, 0)) Or _
                                        pvdate_show_date(1) < CDate(pbs_gluc_T_data(k, 0)) Then
                Else
                    ' Only modes 4000, 513 and 3000 of pbs_Datas(19) add readings. Any other value
                    ' leaves every series empty.
                    If CInt(pbs_Datas(19)) = 4000 Or CInt(pbs_Datas(19)) = 513 Then    ' 513 추가

                        If pbs_gluc_T_data(k, 2) = 3 Then       ' 3 식후 2시간
                            GoTo M_Next
                        End If

                        ' pbs_Datas(4) = 0 keeps the stored value. Otherwise the value is divided
                        ' by 18 and rounded to two places, so 100 becomes 5.56 and 126 becomes
                        ' 7.00.
                        If pbs_Datas(4) = 0 Then
                            .Add(CDbl(pbs_gluc_T_data(k, 1)))
                        Else
                            .Add(CDbl(Format(pbs_gluc_T_data(k, 1) / 18, "0.00")))
                        End If

                    ElseIf CInt(pbs_Datas(19)) = 3000 Then
                        If pbs_gluc_T_data(k, 2) = 5 Then       ' 5 당뇨부정확
                            GoTo M_Next
                        End If

                        If pbs_Datas(4) = 0 Then
                            .Add(CDbl(pbs_gluc_T_data(k, 1)))
                        Else
                            .Add(CDbl(Format(pbs_gluc_T_data(k, 1) / 18, "0.00")))
                        End If
                    End If
                End If
' The GoTo jumps here to skip a reading's Add and carry on with the next k.
M_Next:
            Next
        End With

        ' The histogram is calculated now, while Series2 still holds the values-only pass, just
        ' before Series2 is cleared and refilled with timestamps.
        Series4.Clear()
        Series4.DataSource = Series2
        Histogram_1.Recalculate()
        '혈당값(시간)
        With Series2
            ' Second pass: the same readings are rebuilt with date-time X values for the line
            ' chart.
            .Clear()
            If ChkB_3D.Checked Then
                .Pointer.Visible = False
                .LinePen.Width = 2
            Else
                .Pointer.Visible = True
                .LinePen.Width = 5
            End If

            .Pointer.Draw3D = True
            .Pointer.Style = Steema.TeeChart.Styles.PointerStyles.Circle

            .XValues.DateTime = True
            ' This comes after the ChkB_3D branch, so points end up visible in both modes; only
            ' the line width still follows the check box.
            .Pointer.Visible = True
            Dim date_Point As New DateTime
            For k = 0 To pbs_Last_data_cnt - 1
                If pbs_gluc_T_data(k, 0) = "" Then Exit For
                If pvdate_show_date(0) > CDate(pbs_gluc_T_data(k, 0)) Or _
                                                        pvdate_show_date(1) < CDate(pbs_gluc_T_data(k, 0)) Then
                Else
                    strYear = Format(CDate(pbs_gluc_T_data(k, 0)), "yyyy")
                    ' The X value takes the year, month and day from column 0 and the hour and
                    ' minute from column 3, with seconds set to 0. A time of 08:15:40 is plotted
                    ' at 08:15 on the reading's date.
                    date_Point = New DateTime(CInt(strYear), CDate(pbs_gluc_T_data(k, 0)).Month, CDate(pbs_gluc_T_data(k, 0)).Day, CInt(Format(CDate(pbs_gluc_T_data(k, 3)), "HH")), CInt(Format(CDate(pbs_gluc_T_data(k, 3)), "mm")), 0)

                    If CInt(pbs_Datas(19)) = 4000 Or CInt(pbs_Datas(19)) = 513 Then    ' 513 추가
                        If pbs_gluc_T_data(k, 2) = 3 Then       ' 3 식후 2시간
                            GoTo M_Next2
                        End If

                        If pbs_Datas(4) = 0 Then
                            ' In this pass the stored units are rounded to whole numbers, so 123.6
                            ' plots as 124. The first pass, which feeds the histogram, kept 123.6.
                            .Add(date_Point, CDbl(Format(CDbl(pbs_gluc_T_data(k, 1)), "0")))
                        Else
                            .Add(date_Point, CDbl(Format(pbs_gluc_T_data(k, 1) / 18, "0.00")))
                        End If
                    ElseIf CInt(pbs_Datas(19)) = 3000 Then
                        If pbs_gluc_T_data(k, 2) = 5 Then       ' 5 당뇨부정확
                            GoTo M_Next2
                        End If

                        If pbs_Datas(4) = 0 Then
                            .Add(date_Point, CDbl(Format(CDbl(pbs_gluc_T_data(k, 1)), "0")))
                        Else
                            .Add(date_Point, CDbl(Format(pbs_gluc_T_data(k, 1) / 18, "0.00")))
                        End If
                    End If

                End If
M_Next2:
            Next
        End With


        ' Four derived series, each computed from Series2 by a TeeChart function: average, trend
        ' line, lowest value and highest value.
        Dim Series3 As New Steema.TeeChart.Styles.Line
        Dim Series5 As New Steema.TeeChart.Styles.Line
        Dim Series6 As New Steema.TeeChart.Styles.Line
        Dim Series7 As New Steema.TeeChart.Styles.Line

        Dim Average_1 As New Steema.TeeChart.Functions.Average
        Dim TrendFunction_1 As New Steema.TeeChart.Functions.TrendFunction
        Dim Low_1 As New Steema.TeeChart.Functions.Low
        Dim High_1 As New Steema.TeeChart.Functions.High

        ' The derived lines are added after Series2, so they follow it in the legend and are drawn
        ' over it.
        MyChart.Series.Add(Series3)
        MyChart.Series.Add(Series5)
        MyChart.Series.Add(Series6)
        MyChart.Series.Add(Series7)


        ' Count steps of 1 on the histogram axis keep its ticks on whole numbers of readings.
        With MyChart_Hist.Axes.Left
            .Increment = 1
        End With

        With Series3
            Series3.Active = True
            .DataSource = Series2
            ' The Average function turns Series2's values into one mean value drawn as a flat
            ' line.
            .Function = Average_1
            .LinePen.Width = 3

            If pbs_Language = "Korean" Then
                .Title = "평균"
            ElseIf pbs_Language = "Spanish" Then
                .Title = "promedio"
            ElseIf pbs_Language = "Chinese" Then
                .Title = "平均"
            ElseIf pbs_Language = "Deutsch" Then
                .Title = "Durchschnitt"
            ElseIf pbs_Language = "French" Then
                .Title = "Moyenne"
            ElseIf pbs_Language = "Portuguese" Then
                .Title = "média"
            ElseIf pbs_Language = "Polish" Then
                .Title = "Średnia"
            ElseIf pbs_Language = "Italian" Then
                .Title = "Media"
            ElseIf pbs_Language = "Malaysian" Then
                .Title = "Sederhana"
            Else
                .Title = "Average"
            End If
        End With

        With Series5
            .DataSource = Series2
            ' TrendFunction fits a straight trend line through Series2's points over their times.
            .Function = TrendFunction_1
            .LinePen.Width = 3

            If pbs_Language = "Korean" Then
                .Title = "추세선"
            ElseIf pbs_Language = "Spanish" Then
                .Title = "tendencia"
            ElseIf pbs_Language = "Chinese" Then
                .Title = "趋势"
            ElseIf pbs_Language = "Deutsch" Then
                .Title = "Trend"
            ElseIf pbs_Language = "French" Then
                .Title = "tendance"
            ElseIf pbs_Language = "Portuguese" Then
                .Title = "tendência"
            ElseIf pbs_Language = "Polish" Then
                .Title = "Trend"
            ElseIf pbs_Language = "Italian" Then
                .Title = "Tendenza"
            ElseIf pbs_Language = "Malaysian" Then
                .Title = "Trend"
            Else
                .Title = "Trend"
            End If
        End With

        With Series6
            .DataSource = Series2
            ' Low and High reduce Series2 to its smallest and largest value, drawn as reference
            ' lines.
            .Function = Low_1
            .LinePen.Width = 3

            If pbs_Language = "Korean" Then
                .Title = "최소"
            ElseIf pbs_Language = "Spanish" Then
                .Title = "MIN"
            ElseIf pbs_Language = "Chinese" Then
                .Title = "最低"
            ElseIf pbs_Language = "Deutsch" Then
                .Title = "MIN"
            ElseIf pbs_Language = "French" Then
                .Title = "MIN"
            ElseIf pbs_Language = "Portuguese" Then
                .Title = "MIN"
            ElseIf pbs_Language = "Polish" Then
                .Title = "Minimum"
            ElseIf pbs_Language = "Italian" Then
                .Title = "MIN"
            ElseIf pbs_Language = "Malaysian" Then
                .Title = "MIN"
            Else
                .Title = "MIN"
            End If
        End With

        With Series7
            .DataSource = Series2
            .Function = High_1
            .LinePen.Width = 3

            If pbs_Language = "Korean" Then
                .Title = "최대"
            ElseIf pbs_Language = "Spanish" Then
                .Title = "MAX"
            ElseIf pbs_Language = "Chinese" Then
                .Title = "最大"
            ElseIf pbs_Language = "Deutsch" Then
                .Title = "MAX"
            ElseIf pbs_Language = "French" Then
                .Title = "MAX"
            ElseIf pbs_Language = "Portuguese" Then
                .Title = "MAX"
            ElseIf pbs_Language = "Polish" Then
                .Title = "MAX"
            ElseIf pbs_Language = "Italian" Then
                .Title = "Maksimum"
            ElseIf pbs_Language = "Malaysian" Then
                .Title = "MAX"
            Else
                .Title = "MAX"
            End If
        End With

        ' Series2's legend title is set last, after the derived series have been linked to it.
        If pbs_Language = "Korean" Then
            Series2.Title = "혈당값"
        ElseIf pbs_Language = "Spanish" Then
            Series2.Title = "resultado"
        ElseIf pbs_Language = "Chinese" Then
            Series2.Title = "结果"
        ElseIf pbs_Language = "Deutsch" Then
            Series2.Title = "Ergebnis"
        ElseIf pbs_Language = "French" Then
            Series2.Title = "résultat"
        ElseIf pbs_Language = "Portuguese" Then
            Series2.Title = "resultado"
        ElseIf pbs_Language = "Polish" Then
            Series2.Title = "Wynik"
        ElseIf pbs_Language = "Italian" Then
            Series2.Title = "Risultato"
        ElseIf pbs_Language = "Malaysian" Then
            Series2.Title = "Keputusan"
        Else
            Series2.Title = "Result"
        End If


        ' Bands are added only after every series is in place; with DrawBehind they sit under the
        ' lines.
        Call show_Bands(MyChart)

        ' The line chart and the histogram go to print_chart separately, as "Chart3" and
        ' "Chart3_1".
        print_chart("Chart3", MyChart)
        print_chart("Chart3_1", MyChart_Hist)

    End Sub

    ''' <summary>
    ''' The trend chart (Button6): the readings show_Chart3 picks, each at its date and time of day,
    ''' with the bands that CheckBox1-3 ask for.
    ''' </summary>
    Private Sub Show_chart()
        Dim MyChart As New Steema.TeeChart.TChart
        Dim Series1 As New Steema.TeeChart.Styles.Line

        ' A repeat call replaces the earlier chart instead of adding another.
        For Each old_Chart As Control In Panel9.Controls.Cast(Of Control)().ToArray()
            old_Chart.Dispose()
        Next
        Panel9.Controls.Clear()
        Panel9.Controls.Add(MyChart)

        With MyChart
            .Dock = DockStyle.Fill
            .Aspect.View3D = ChkB_3D.Checked
            .Panel.Pen.Visible = True
            .Series.Add(Series1)
            .Legend.Visible = True
            .Legend.CheckBoxes = True
            If pbs_Language = "Korean" Then
                .Text = "검사추이"
            ElseIf pbs_Language = "Spanish" Then
                .Text = "Tendencia de pruebas"
            ElseIf pbs_Language = "Chinese" Then
                .Text = "检查趋势"
            ElseIf pbs_Language = "French" Then
                .Text = "Bilan d’analyse"
            ElseIf pbs_Language = "Portuguese" Then
                .Text = "Progresso da inspeção"
            ElseIf pbs_Language = "Italian" Then
                .Text = "Tendenza"
            Else
                .Text = "Trend"
            End If
            With .Axes.Left
                .AutomaticMaximum = True
                .AutomaticMinimum = False
                .Minimum = 0
                .Increment = 1
            End With
        End With

        Dim MarksTip1 As New Steema.TeeChart.Tools.MarksTip(MyChart.Chart)
        MarksTip1.Active = True
        MarksTip1.MouseDelay = 0

        Dim k As Integer
        Dim date_Point As DateTime
        With Series1
            .Clear()
            .Pointer.Visible = True
            .Pointer.Draw3D = True
            .Pointer.Style = Steema.TeeChart.Styles.PointerStyles.Circle
            ' ChkB_3D sets only the line width here; points stay visible in both modes.
            If ChkB_3D.Checked Then .LinePen.Width = 2 Else .LinePen.Width = 5
            .XValues.DateTime = True
            For k = 0 To pbs_Last_data_cnt - 1
                If pbs_gluc_T_data(k, 0) = "" Then Exit For
                ' Continue For skips a reading outside the inclusive date window; a blank date
                ' still ends the loop.
                If pvdate_show_date(0) > CDate(pbs_gluc_T_data(k, 0)) Or pvdate_show_date(1) < CDate(pbs_gluc_T_data(k, 0)) Then Continue For
                ' The same readings as show_Chart3: 4000 and 513 leave out event 3, 3000 event 5.
                If (CInt(pbs_Datas(19)) = 4000 Or CInt(pbs_Datas(19)) = 513) And pbs_gluc_T_data(k, 2) = 3 Then Continue For
                If CInt(pbs_Datas(19)) = 3000 And pbs_gluc_T_data(k, 2) = 5 Then Continue For
                ' Any mode other than 4000, 513 or 3000 skips every row, so the chart is drawn
                ' empty.
                If CInt(pbs_Datas(19)) <> 4000 And CInt(pbs_Datas(19)) <> 513 And CInt(pbs_Datas(19)) <> 3000 Then Continue For
                ' Unlike show_Chart3, this keeps the full time of day from column 3. A time of
                ' 08:15:40 is plotted at 08:15:40 on the reading's date.
                date_Point = CDate(pbs_gluc_T_data(k, 0)).Date.Add(CDate(pbs_gluc_T_data(k, 3)).TimeOfDay)
                If pbs_Datas(4) = 0 Then
                    ' As in show_Chart3's second pass, stored units are rounded to whole numbers
                    ' and the other setting divides by 18 to two places.
                    .Add(date_Point, CDbl(Format(CDbl(pbs_gluc_T_data(k, 1)), "0")))
                Else
                    .Add(date_Point, CDbl(Format(pbs_gluc_T_data(k, 1) / 18, "0.00")))
                End If
            Next
            ' Spanish and Portuguese share one title here.
            If pbs_Language = "Korean" Then
                .Title = "혈당값"
            ElseIf pbs_Language = "Spanish" Or pbs_Language = "Portuguese" Then
                .Title = "resultado"
            ElseIf pbs_Language = "Chinese" Then
                .Title = "结果"
            ElseIf pbs_Language = "Deutsch" Then
                .Title = "Ergebnis"
            ElseIf pbs_Language = "French" Then
                .Title = "résultat"
            ElseIf pbs_Language = "Polish" Then
                .Title = "Wynik"
            ElseIf pbs_Language = "Italian" Then
                .Title = "Risultato"
            ElseIf pbs_Language = "Malaysian" Then
                .Title = "Keputusan"
            Else
                .Title = "Result"
            End If
        End With

        Call show_Bands(MyChart)

        ' The single trend chart goes to print_chart as "Chart1".
        print_chart("Chart1", MyChart)
    End Sub

    ''' <summary>
    ''' The bands of a trend chart: target (CheckBox2), above target (CheckBox1) and low (CheckBox3).
    ''' </summary>
    Private Sub show_Bands(ByVal MyChart As Steema.TeeChart.TChart)
        '표준혈당 띠 표기
        If CheckBox2.Checked Then

            ' Each band is a ColorBand tool on a new chart's left axis. The bands are created
            ' again on every call, because every chart method builds a fresh chart.
            Dim configBand1 As New Steema.TeeChart.Tools.ColorBand(MyChart.Chart)
            With configBand1
                .Active = True
                .Axis = MyChart.Axes.Left
                .Transparency = 90

                If pbs_Datas(4) = 0 Then
                    ' The bottom is the smaller of pbs_Datas(12) and pbs_Datas(14), as in mmol/L.
                    If CInt(pbs_Datas(12)) < CInt(pbs_Datas(14)) Then
                        .Start = pbs_Datas(12)
                    Else
                        .Start = pbs_Datas(14)
                    End If
                    ' The top of the target band is the larger of pbs_Datas(13) and pbs_Datas(15).
                    ' With 12 = 70, 13 = 140, 14 = 80 and 15 = 180 the band runs from 70 to 180.
                    If CInt(pbs_Datas(15)) < CInt(pbs_Datas(13)) Then
                        .End = pbs_Datas(13)
                    Else
                        .End = pbs_Datas(15)
                    End If
                Else
                    If CInt(pbs_Datas(12)) < CInt(pbs_Datas(14)) Then
                        ' The comparisons still use the undivided CInt values, and only the chosen
                        ' bound is divided and rounded. The band above, 70 to 180, becomes 3.89 to
                        ' 10.00.
                        .Start = Format(pbs_Datas(12) / 18, "0.00")
                    Else
                        .Start = Format(pbs_Datas(14) / 18, "0.00")
                    End If
                    If CInt(pbs_Datas(15)) < CInt(pbs_Datas(13)) Then
                        .End = Format(pbs_Datas(13) / 18, "0.00")
                    Else
                        .End = Format(pbs_Datas(15) / 18, "0.00")
                    End If
                End If

                ' Drawn behind the series at 90 transparency, so the readings stay visible over
                ' the band.
                .DrawBehind = True
                .Color = Color.SkyBlue
            End With
        End If


        '공복고혈당 띠 표기
        If CheckBox1.Checked Then
            Dim configBand2 As New Steema.TeeChart.Tools.ColorBand(MyChart.Chart)
            With configBand2
                .Active = True
                .Axis = MyChart.Axes.Left
                .Transparency = 90

                ' The above-target band starts where the target band ends, at the larger of
                ' pbs_Datas(13) and pbs_Datas(15). The two bands therefore meet without a gap.
                If pbs_Datas(4) = 0 Then
                    If CInt(pbs_Datas(15)) < CInt(pbs_Datas(13)) Then
                        .Start = pbs_Datas(13)
                    Else
                        .Start = pbs_Datas(15)
                    End If
                    ' The top is a fixed 900 in stored units; the other unit setting uses a fixed
                    ' 50 instead.
                    .End = 900
                Else
                    If CInt(pbs_Datas(15)) < CInt(pbs_Datas(13)) Then
                        .Start = Format(pbs_Datas(13) / 18, "0.00")
                    Else
                        .Start = Format(pbs_Datas(15) / 18, "0.00")
                    End If
                    .End = Format(50, "0.00")
                End If

                .DrawBehind = True
                .Color = Color.OrangeRed
            End With
        End If

        '공복저혈당 띠 표기
        If CheckBox3.Checked Then
            Dim configBand3 As New Steema.TeeChart.Tools.ColorBand(MyChart.Chart)
            With configBand3
                .Active = True
                .Axis = MyChart.Axes.Left
                .Transparency = 90

                ' The low band runs from pbs_Datas(16) down to 0, the axis minimum that show_Chart3
                ' and Show_chart set.
                If pbs_Datas(4) = 0 Then
                    .Start = pbs_Datas(16)
                    .End = 0
                Else
                    ' In the other unit setting the low bound is divided by 18 and rounded the
                    ' same way, so 70 becomes 3.89.
                    .Start = Format(pbs_Datas(16) / 18, "0.00")
                    .End = Format(0, "0.00")
                End If

                ' GreenYellow, SkyBlue and OrangeRed match the colours of the below, within and
                ' above bars in show_Chart2.
                .DrawBehind = True
                .Color = Color.GreenYellow
            End With
        End If
    End Sub

    ''' <summary>
    ''' The target range chart (Button5): how many readings of the period fell below, within and
    ''' above the target, as Change_Report_View counted them in pvi_Taget_R.
    ''' </summary>
    Private Sub show_Chart2()
        ' One histogram series shows three bars, one per target-range count, instead of individual
        ' readings.
        Dim MyChart As New Steema.TeeChart.TChart
        Dim Series1 As New Steema.TeeChart.Styles.Histogram
        Dim vs_Names() As String

        For Each old_Chart As Control In Panel9.Controls.Cast(Of Control)().ToArray()
            old_Chart.Dispose()
        Next
        Panel9.Controls.Clear()
        Panel9.Controls.Add(MyChart)

        ' vs_Names always lists below, within and above in that order. The Add calls below rely on
        ' that order when pairing names with pvi_Taget_R slots.
        If pbs_Language = "Korean" Then
            MyChart.Text = "목표 성과도"
            vs_Names = New String() {"목표치 미만", "목표치 내", "목표치 초과"}
        ElseIf pbs_Language = "Spanish" Then
            MyChart.Text = "Rango objetivo"
            vs_Names = New String() {"Bajo el objetivo", "Dentro del objetivo", "Sobre el objetivo"}
        ElseIf pbs_Language = "Chinese" Then
            MyChart.Text = "目标范围"
            vs_Names = New String() {"低于目标值", "目标值范围内", "高于目标值"}
        ElseIf pbs_Language = "Deutsch" Then
            MyChart.Text = "Zielbereich"
            vs_Names = New String() {"Unter dem Zielwert", "Innerhalb der Zielvorgabe", "Über dem Zielwert"}
        ElseIf pbs_Language = "French" Then
            MyChart.Text = "Plage cible"
            vs_Names = New String() {"Sous l’objectif", "Dans l’objectif", "Au-dessus de l’objectif"}
        ElseIf pbs_Language = "Portuguese" Then
            MyChart.Text = "Faixa alvo"
            vs_Names = New String() {"Abaixo da meta", "Na meta", "Acima da meta"}
        ElseIf pbs_Language = "Polish" Then
            MyChart.Text = "Zakres docelowy"
            vs_Names = New String() {"Poniżej zakresu", "W zakresie docelowym", "Powyżej zakresu"}
        ElseIf pbs_Language = "Italian" Then
            MyChart.Text = "Intervallo obiettivo"
            vs_Names = New String() {"Sotto l’obiettivo", "Nell’obiettivo", "Sopra l’obiettivo"}
        ElseIf pbs_Language = "Malaysian" Then
            MyChart.Text = "Julat sasaran"
            vs_Names = New String() {"Bawah sasaran", "Dalam sasaran", "Atas sasaran"}
        Else
            MyChart.Text = "Target Range"
            vs_Names = New String() {"Below target", "Within target", "Above target"}
        End If

        With MyChart
            .Dock = DockStyle.Fill
            .Aspect.View3D = ChkB_3D.Checked
            .Panel.Pen.Visible = True
            .Series.Add(Series1)
            .Legend.Visible = False
            ' The count axis starts at 0 and steps by 1, so the bars line up with whole reading
            ' counts.
            .Axes.Left.AutomaticMinimum = False
            .Axes.Left.Minimum = 0
            .Axes.Left.Increment = 1
        End With

        Dim MarksTip1 As New Steema.TeeChart.Tools.MarksTip(MyChart.Chart)
        MarksTip1.Active = True
        MarksTip1.MouseDelay = 0

        ' pvi_Taget_R: 0 below, 2 within, 1 above the target.
        Series1.Clear()
        ' Each label carries its count, for example "Below target (5)". Bar order and colours
        ' follow the bands: low, then target, then above.
        Series1.Add(pvi_Taget_R(0), vs_Names(0) & " (" & pvi_Taget_R(0) & ")", Color.GreenYellow)
        Series1.Add(pvi_Taget_R(2), vs_Names(1) & " (" & pvi_Taget_R(2) & ")", Color.SkyBlue)
        Series1.Add(pvi_Taget_R(1), vs_Names(2) & " (" & pvi_Taget_R(1) & ")", Color.OrangeRed)

        ' The target-range chart goes to print_chart as "Chart2".
        print_chart("Chart2", MyChart)
    End Sub

End Class
