''' <summary>
''' The logbook report is tested through its own code. Member puts one member's details into the
''' shared globals pbs_Datas and pbs_Language and loads that member's readings with
''' show_Glucose_Data. Logbook then builds the form and moves both pickers, which enables Timer1,
''' and runs the tick handler directly to fill FpSpread1 with readings and summary rows and
''' FpSpread2 with statistics. Every test calls Member first, because the form reads only those
''' globals. A test that rewrites the readings must reload them before it opens a logbook. Further
''' tests check the units, colours and shading, memo files and the printed page.
''' </summary>
Public Class LogbookTests

    ' A 4000-meter member (targets 80-130 before, 100-180 after meals, low 60) with readings on
    ' 12-14 December, an event-3 reading that the logbook leaves out, and one older reading.
    Private Shared Sub Member(ByVal unit As String)
        NewStartPath()
        pbs_Language = "English"
        ' Thirty-one empty fields, of which only those the report reads are set.
        pbs_Datas = New String(30) {}
        pbs_Datas(0) = "Kim" : pbs_Datas(3) = "D1" : pbs_Datas(4) = unit : pbs_Datas(17) = "0" : pbs_Datas(19) = "4000"
        pbs_Datas(12) = "80" : pbs_Datas(13) = "130" : pbs_Datas(14) = "100" : pbs_Datas(15) = "180" : pbs_Datas(16) = "60"
        WriteReadings("D1", "2026-12-14,150,1,8:05,A", "2026-12-13,200,2,21:30,M", "2026-12-13,70,3,12:00,A",
                      "2026-12-12,50,0,7:00,M", "2026-11-01,100,1,9:00,A")
        ' The form reads the readings loaded here, not the file.
        show_Glucose_Data(pbs_StartPath & "\Data\D1.dba")
    End Sub

    ' The logbook over a range: the pickers start Timer1, whose tick refreshes the window (called
    ' here, so no other test's timers run in between).
    Private Shared Function Logbook(ByVal d1 As Date, ByVal d2 As Date) As Form_report_Logbooks
        Dim f As New Form_report_Logbooks
        f.DTP_Lower.Value = d1
        f.DTP_Upper.Value = d2
        ' The picker change must be what enables the timer; the tick handler is run directly
        ' rather than waiting for it.
        Assert.True(f.Timer1.Enabled)
        Invoke(f, "Timer1_Tick", Nothing, EventArgs.Empty)
        Return f
    End Function

    Private Shared Sub Invoke(ByVal f As Form_report_Logbooks, ByVal name As String, ByVal ParamArray args() As Object)
        ' Private handlers are invoked by name, with their arguments given as sender and event
        ' args.
        GetType(Form_report_Logbooks).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, args)
    End Sub

    ' Texts of n cells from (r, c), along the row or down the column.
    Private Shared Function Cells(ByVal s As FarPoint.Win.Spread.SheetView, ByVal r As Integer, ByVal c As Integer, ByVal n As Integer, Optional ByVal down As Boolean = False) As String
        Dim t(n - 1) As String
        For i As Integer = 0 To n - 1
            ' Cells(s, 3, 2, 5, True) reads rows 3 to 7 of column 2, for example.
            t(i) = If(down, s.Cells(r + i, c).Text, s.Cells(r, c + i).Text)
        Next
        Return String.Join("|", t)
    End Function

    <Fact>
    Public Sub Logbook_lists_the_readings_of_the_range_and_five_summary_rows()
        Member("0")
        Dim s As FarPoint.Win.Spread.SheetView = Logbook(#12/12/2026#, #12/14/2026#).FpSpread1.ActiveSheet
        ' Three readings fall in 12 to 14 December, with the event-3 reading dropped and the
        ' November one out of range, plus five summary rows: 8 in all.
        Assert.Equal(8, s.RowCount)
        Assert.Equal(#12/14/2026#.ToShortDateString & "|08:05|150|PreMeal|Auto|", Cells(s, 0, 0, 6))
        Assert.Equal(#12/13/2026#.ToShortDateString & "|21:30|200|PostMeal|Manual|", Cells(s, 1, 0, 6))
        ' Rows run newest first. Events 1, 2 and 0 show as PreMeal, PostMeal and Not Chosen, A and
        ' M as Auto and Manual, and the memo stays empty.
        Assert.Equal(#12/12/2026#.ToShortDateString & "|07:00|50|Not Chosen|Manual|", Cells(s, 2, 0, 6))
        ' 200 after a meal is above 180, so it is shown in red.
        Assert.Equal(Drawing.Color.Red, s.Cells(1, 2).ForeColor)
        ' Average, MAX, MIN, in target, number of readings.
        Assert.Equal("133|200|50|1|3", Cells(s, 3, 2, 5, True))

        Dim empty As FarPoint.Win.Spread.SheetView = Logbook(#1/1/2025#, #1/2/2025#).FpSpread1.ActiveSheet
        ' An empty range still gets the five summary rows, with a count of 0.
        Assert.Equal(5, empty.RowCount)
        Assert.Equal("0", empty.Cells(4, 2).Text)

        ' Headers in the order of the columns: date, time, result, event, input, memo.
        For Each header In {"Polish:danych|Czas|wartość|wydarzenie|Dane wejściowe|notatka", "Malaysian:Tarikh|Masa|Nilai|Acara|Input|Memo"}
            pbs_Language = header.Split(":"c)(0)
            Dim h = Logbook(#12/12/2026#, #12/14/2026#).FpSpread1.ActiveSheet.ColumnHeader
            Assert.Equal(header, pbs_Language & ":" & String.Join("|", Enumerable.Range(0, 6).Select(Function(c) h.Cells(0, c).Text)))
        Next
    End Sub

    <Fact>
    Public Sub A_reading_whose_event_is_not_a_number_is_left_out()
        Member("0")
        pbs_Datas(19) = "3000"
        ' The reading with an empty event field is the one the table and the statistics leave out.
        WriteReadings("D1", "2026-12-14,150,1,8:05,A", "2026-12-13,95,,10:00,M", "2026-12-12,50,0,7:00,M")
        show_Glucose_Data(pbs_StartPath & "\Data\D1.dba")
        Dim f As Form_report_Logbooks = Logbook(#12/12/2026#, #12/14/2026#)
        ' Two readings plus five summary rows.
        Assert.Equal(7, f.FpSpread1.ActiveSheet.RowCount)
        Assert.Equal("2", f.FpSpread2.ActiveSheet.Cells(4, 1).Text)
    End Sub

    <Fact>
    Public Sub Statistics_agree_with_the_table_in_either_unit()
        Member("0")
        Dim st As FarPoint.Win.Spread.SheetView = Logbook(#12/12/2026#, #12/14/2026#).FpSpread2.ActiveSheet
        ' Average, max, min, days, readings; deviation, % in target, in, out, low.
        Assert.Equal("133|200|50|3|3", Cells(st, 0, 1, 5, True))
        ' (150 + 200 + 50) / 3 = 133. Only 150 lies in 80~180, so the share in target is 1/3 = 33,
        ' with 2 out and 1 below 60.
        Assert.Equal("25|33|1|2|1", Cells(st, 0, 3, 5, True))
        Assert.Equal("1.00|80~130|100~180|60", Cells(st, 0, 5, 4, True))

        Member("1")
        Dim f As Form_report_Logbooks = Logbook(#12/12/2026#, #12/14/2026#)
        ' In mmol/L the statistics divide by 18: 133.33 gives 7.41, 200 gives 11.11 and 50 gives
        ' 2.78.
        Assert.Equal("7.41|11.11|2.78", Cells(f.FpSpread2.ActiveSheet, 0, 1, 3, True))
        ' The first reading, 150, becomes 8.33.
        Assert.Equal("8.33", f.FpSpread1.ActiveSheet.Cells(0, 2).Text)
        Assert.Equal("7.39", f.FpSpread1.ActiveSheet.Cells(3, 2).Text) ' the table rounds the mg/dL average first
        Assert.Equal("3", f.FpSpread1.ActiveSheet.Cells(7, 2).Text)
    End Sub

    <Fact>
    Public Sub A_scrolled_table_that_loses_rows_paints_and_its_dropped_rows_lose_their_shading()
        Member("0")
        Dim f As Form_report_Logbooks = Logbook(#12/12/2026#, #12/14/2026#)
        Dim s As FarPoint.Win.Spread.SheetView = f.FpSpread1.ActiveSheet
        For k As Integer = 1 To 3
            ' Three wheel notches down leave the view scrolled before the table shrinks.
            GetType(Control).GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.FpSpread1, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120)})
        Next
        f.DTP_Lower.Value = #1/1/2025# : f.DTP_Upper.Value = #1/2/2025#
        Invoke(f, "Timer1_Tick", Nothing, EventArgs.Empty)
        Assert.Equal(5, s.RowCount)
        Using bmp As New Drawing.Bitmap(f.FpSpread1.Width, f.FpSpread1.Height)
            ' Painting the scrolled table after it drops to five rows must not throw.
            f.FpSpread1.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, bmp.Width, bmp.Height))
        End Using
        ' The 2026-11-01 reading now stands in row 3, the first summary row before.
        f.DTP_Upper.Value = #12/14/2026# : f.DTP_Lower.Value = #11/1/2026#
        Invoke(f, "Timer1_Tick", Nothing, EventArgs.Empty)
        ' Four readings, the November one now included, plus five summary rows.
        Assert.Equal(9, s.RowCount)
        Assert.Equal(Drawing.Color.Empty, s.Rows(3).BackColor)
        ' Row 3 held shading as a summary row before; now a reading, it has none, while the
        ' summary rows begin at row 4.
        Assert.Equal(Drawing.Color.Bisque, s.Rows(4).BackColor)
    End Sub

    <Fact>
    Public Sub Chart_logbook_and_meals_count_the_same_readings_in_target()
        ' 90 lies in 80~180 (the lower of 80 and 100), although "80" >= "100" as text.
        Member("0")
        ' 150 and 90 both lie in 80~180, so all three windows count 2 in target.
        WriteReadings("D1", "2026-12-14,150,1,8:05,A", "2026-12-13,90,1,7:30,A", "2026-12-12,50,0,7:00,M")
        show_Glucose_Data(pbs_StartPath & "\Data\D1.dba")
        Dim row() As String = {"Kim", "0", "1976-01-01", "D1", "0", "5", "", "", "", "3", "B/L/D", "09:00_12:00_18:00", "80", "130", "100", "180", "60", "0", "0", "4000"}
        row.CopyTo(pbs_Datas, 0)
        Dim meals As New Form_meals
        meals.Main_Load()
        Dim chart As New Form_Line_chart
        chart.Main_Load()
        Dim book As Form_report_Logbooks = Logbook(#12/12/2026#, #12/14/2026#)
        Assert.Equal("2", meals.FpSpread2.ActiveSheet.Cells(2, 3).Text)
        Assert.Equal("2", chart.FpSpread2.ActiveSheet.Cells(2, 3).Text)
        Assert.Equal("2", book.FpSpread2.ActiveSheet.Cells(2, 3).Text)
        Assert.Equal("2", book.FpSpread1.ActiveSheet.Cells(6, 2).Text)
        ' 90 before a meal lies within 80~130, so it stays black.
        Assert.Equal(Drawing.Color.Black, book.FpSpread1.ActiveSheet.Cells(1, 2).ForeColor)
        chart.Dispose()
    End Sub

    <Fact>
    Public Sub A_memo_is_saved_and_shown_by_the_logbook_and_the_memo_window()
        Member("1")
        ' The file that a click on the memo cell of the 21:30 reading (200 mg/dL) names.
        pbs_spread_Memo = "D1_202612132130_200.dba"
        Dim m As New Form_memo
        m.Show()
        m.TBox_Memo.Text = "walk after lunch"
        m.Btn_OK.PerformClick()
        Assert.Equal(DialogResult.OK, m.DialogResult)
        Assert.Equal("walk after lunch", pbs_spread_M_Str)

        Dim s As FarPoint.Win.Spread.SheetView = Logbook(#12/12/2026#, #12/14/2026#).FpSpread1.ActiveSheet
        ' Only the 21:30 reading, in row 1, shows the memo; a second memo window loads the saved
        ' text back.
        Assert.Equal("walk after lunch", s.Cells(1, 5).Text)
        Assert.Equal("", s.Cells(0, 5).Text)
        Dim again As New Form_memo
        again.Show()
        Assert.Equal("walk after lunch", again.TBox_Memo.Text)
        again.Close()
    End Sub

    <Fact>
    Public Sub The_printed_page_draws_the_report()
        Member("0")
        Dim f As Form_report_Logbooks = Logbook(#12/12/2026#, #12/14/2026#)
        f.Cnv_Eng_Korea()
        Using bmp As New Drawing.Bitmap(850, 1100), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
            g.Clear(Drawing.Color.White)
            ' A letter-sized page with 50-pixel margins on every side.
            Dim e As New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(50, 50, 750, 1000), New Drawing.Rectangle(0, 0, 850, 1100), Nothing)
            Invoke(f, "PrintDocument1_PrintPage", Nothing, e)
            Assert.False(e.HasMorePages)
            Dim dark As Integer
            For y As Integer = 0 To 1099 Step 2
                For x As Integer = 0 To 849 Step 2
                    ' Every second pixel in each direction is sampled; more than 2000 dark samples
                    ' show that the page drew text and charts, not a blank sheet.
                    If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then dark += 1
                Next
            Next
            Assert.True(dark > 2000, dark & " dark pixels")
        End Using
        ' The page looked up the charts' pictures on the chart window's default instance; let it go
        ' before its own timers tick into other tests.
        LinkDr20.My.MyProject.Forms.Form_Line_chart = Nothing
    End Sub

End Class
