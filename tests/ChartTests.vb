Public Class ChartTests

    ' Opens the chart screen for member D1 (meter model, unit) over all its readings.
    Private Shared Function Open(ByVal model As String, ByVal unit As String, ByVal ParamArray lines() As String) As Form_Line_chart
        NewStartPath()
        WriteReadings("D1", lines)
        Array.Clear(pbs_gluc_T_data, 0, pbs_gluc_T_data.Length)
        show_Glucose_Data(pbs_StartPath & "\Data\D1.dba")
        Dim d() As String = {"Kim", "0", "1976-01-01", "D1", unit, "5", "", "", "", "", "", "", "80", "130", "80", "180", "70", "0", "7", model}
        d.CopyTo(pbs_Datas, 0)
        Dim f As New Form_Line_chart
        f.Main_Load()
        Return f
    End Function

    ' A click on a chart button, through its Handles clause.
    Private Shared Function Press(ByVal f As Form_Line_chart, ByVal b As Control) As Styles.Series
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
        Return CType(f.Panel9.Controls(0), TChart).Series(0)
    End Function

    Private Shared Function Stats(ByVal f As Form_Line_chart) As String
        Dim s As String = ""
        For r As Integer = 0 To 4
            s &= f.FpSpread2.ActiveSheet.Cells(r, 1).Text & "," & f.FpSpread2.ActiveSheet.Cells(r, 3).Text & ";"
        Next
        Return s
    End Function

    <Fact>
    Public Sub Chart_buttons_draw_the_period_and_statistics_agree_and_follow_the_range()
        Dim f = Open("4000", "0", "2026-12-14,200,1,8:00,A", "2026-12-14,60,2,20:00,A", "2026-12-12,100,1,8:00,A",
                     "2026-12-12,150,3,12:00,A", "2026-12-10,130,0,9:00,M", "2026-11-01,300,0,9:00,A")
        ' Event 3 is left out for model 4000: 5 readings on 4 days, 100 and 130 in 80..180, 60 low.
        Assert.Equal("158,20;300,40;60,2;4,3;5,1;", Stats(f))
        Assert.Equal(5, Press(f, f.Button6).Count)
        ' The target band spans the target range, 80~180, as it does in mmol/L.
        Dim band = CType(GetType(Chart).GetField("Tools", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(CType(f.Panel9.Controls(0), TChart).Chart), System.Collections.IList).OfType(Of Tools.ColorBand)().First()
        Assert.Equal({80.0, 180.0}, {band.Start, band.End})
        Dim bars = Press(f, f.Button5)
        Assert.Equal({1.0, 2.0, 2.0}, {bars.YValues(0), bars.YValues(1), bars.YValues(2)})
        Assert.Equal(5, Press(f, f.Button4).Count)
        Assert.Equal(158.0, CType(f.Panel9.Controls(0), TChart).Series(1).YValues(0))
        Assert.True(f.pvimg_Chart("Chart3").Width > 100)

        ' A new range starts Timer1, whose tick redraws the statistics and the last chart.
        f.DTP_Lower.Value = New Date(2026, 12, 11)
        Dim t As Date = Now
        While f.Timer1.Enabled And Now < t.AddSeconds(5)
            Application.DoEvents()
        End While
        Assert.Equal("120,30;200,33;60,1;2,2;3,1;", Stats(f))
        Assert.Equal(3, CType(f.Panel9.Controls(0), TChart).Series(0).Count)

        ' No readings in the range: empty charts.
        f.DTP_Lower.Value = New Date(2026, 11, 2) : f.DTP_Upper.Value = New Date(2026, 11, 9)
        For Each b As Control In {f.Button6, f.Button5, f.Button4}
            Dim s = Press(f, b)
            Assert.Equal(0.0, Enumerable.Range(0, s.Count).Sum(Function(i) s.YValues(i)))
        Next
        Assert.Equal("0", f.FpSpread2.ActiveSheet.Cells(4, 1).Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Statistics_drop_event_5_for_model_3000_count_bounds_inclusive_and_show_mmol()
        ' A reading whose event is not a number is left out too.
        Dim f = Open("3000", "1", "2026-12-14,180,3,8:00,A", "2026-12-14,70,0,9:00,A", "2026-12-13,80,1,8:00,A", "2026-12-13,500,5,9:00,A", "2026-12-13,95,,10:00,M")
        Assert.Equal("6.11,39;10.00,67;3.89,2;2,1;3,1;", Stats(f))
        Assert.Equal(3, Press(f, f.Button6).Count)
        Assert.Equal(3, Press(f, f.Button4).Count)
        Assert.Equal("4.44~7.22", f.FpSpread2.ActiveSheet.Cells(1, 5).Text)
        f.Dispose()
    End Sub

End Class
