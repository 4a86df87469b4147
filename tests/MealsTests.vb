''' <summary>
''' Checks how Form_meals lays out a week of one member's readings. Open_Meals fills the shared
''' pbs_Datas, writes the readings file and loads it with show_Glucose_Data before calling
''' Main_Load, so the form reads state that is already in place. FpSpread1 has one row per day. Its
''' columns are day and date, then a before and an after column per meal, then night. FpSpread2
''' holds the statistics, which Texts reads one column at a time.
''' </summary>
Public Class MealsTests

    ' A member with the given unit (0 mg/dL, 1 mmol/L), meter model, meals and meal times; last
    ' week, targets 80~130 before and 80~180 after a meal, hypo 70; readings newest first.
    Private Function Open_Meals(ByVal unit As String, ByVal model As String, ByVal meals As String, ByVal times As String, ByVal ParamArray lines() As String) As Form_meals
        NewStartPath()
        pbs_Language = "English"
        ' Field 9 is the meal count from the slash list, so "B/L/D" gives 3. Fields 12 to 16 are
        ' the targets and the hypo limit.
        Dim datas() As String = {"Kim", "0", "1976-1-1", "T01", unit, "0", "", "", "", CStr(meals.Split("/"c).Length), meals, times, "80", "130", "80", "180", "70", "0", "0", model}
        datas.CopyTo(pbs_Datas, 0)
        ' With no lines the file is left empty, since WriteReadings would still write one line
        ' break.
        If lines.Length = 0 Then File.WriteAllText(pbs_StartPath & "\Data\T01.dba", "") Else WriteReadings("T01", lines)
        show_Glucose_Data(pbs_StartPath & "\Data\T01.dba")
        Dim f As New Form_meals()
        f.Main_Load()
        Return f
    End Function

    ' The texts of n cells from (r, c), stepping by (dr, dc).
    Private Shared Function Texts(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal r As Integer, ByVal c As Integer, ByVal dr As Integer, ByVal dc As Integer, ByVal n As Integer) As String()
        ' For example, (0, 2, 0, 1, 7) reads row 0, columns 2 to 8, and (0, 1, 1, 0, 5) reads
        ' column 1, rows 0 to 4.
        Dim s(n - 1) As String
        For i As Integer = 0 To n - 1
            s(i) = sheet.Cells(r + i * dr, c + i * dc).Text
        Next
        Return s
    End Function

    <Fact>
    Public Sub Meals_lists_readings_by_day_and_meal_with_statistics()
        Dim f As Form_meals = Open_Meals("0", "4000", "Breakfast/Lunch/Dinner", "09:00_12:00_18:00",
            "2026-12-14,150,2,19:00,A", "2026-12-14,180,2,10:30,A", "2026-12-14,120,1,8:05,A",
            "2026-12-13,60,0,23:30,M", "2026-12-01,300,0,12:00,A")
        With f.FpSpread1.ActiveSheet
            Assert.Equal(2, .RowCount)
            Assert.Equal("Breakfast (09:00)", .ColumnHeader.Cells(0, 2).Text)
            Assert.Equal(CDate("2026-12-14").ToShortDateString, .Cells(0, 1).Text)
            Assert.Equal("Monday", .Cells(0, 0).Text)
            ' 8:05 comes before the 09:00 breakfast. 10:30 falls within two hours after it, and
            ' 19:00 within two hours after the 18:00 dinner. The 12-01 reading is outside the week
            ' and appears nowhere.
            Assert.Equal({"120", "180", "", "", "", "150", ""}, Texts(f.FpSpread1.ActiveSheet, 0, 2, 0, 1, 7))
            Assert.Equal("60", .Cells(1, 8).Text)
        End With
        ' Average, max, min, days, readings | min/max %, in target %, in, out, hypo | a day.
        Assert.Equal({"128", "180", "60", "2", "4"}, Texts(f.FpSpread2.ActiveSheet, 0, 1, 1, 0, 5))
        ' 60 of 180 is 33 percent. Only 60 is below 80 and below the hypo limit of 70, so 3 of 4
        ' readings, 75 percent, are in target.
        Assert.Equal({"33", "75", "3", "1", "1"}, Texts(f.FpSpread2.ActiveSheet, 0, 3, 1, 0, 5))
        ' Four readings over two days give 2.00 a day.
        Assert.Equal({"2.00", "80~130", "80~180", "70"}, Texts(f.FpSpread2.ActiveSheet, 0, 5, 1, 0, 4))

        f = Open_Meals("0", "4000", "Breakfast/Lunch/Dinner", "09:00_12:00_18:00")
        Assert.Equal(0, f.FpSpread1.ActiveSheet.RowCount)
        Assert.Equal("", f.FpSpread2.ActiveSheet.Cells(0, 1).Text)
    End Sub

    <Fact>
    Public Sub Readings_go_before_a_meal_up_to_its_time_after_it_for_two_hours_then_next_meal_or_night()
        Dim f As Form_meals = Open_Meals("0", "4000", "B/L/D", "09:00_12:00_18:00")
        ' "Before" runs up to the meal's time and "after" for two hours inclusive. So 11:00 is
        ' still after breakfast and 11:01 is before lunch, while 20:01 is past dinner and goes to
        ' night.
        Dim cols() As Integer = {2, 3, 3, 4, 5, 7, 8}
        Dim times() As String = {"8:59", "9:00", "11:00", "11:01", "13:00", "20:00", "20:01"}
        For i As Integer = 0 To times.Length - 1
            Assert.Equal(cols(i), f.Meal_Column(times(i)))
        Next
        f = Open_Meals("0", "4000", "B/L/D/M1/M2", "09:00_12:00_18:00_21:00_23:00")
        ' 2 + 5 × 2 + 1 = 13 columns, with M2's before column at 10.
        Assert.Equal(13, f.FpSpread1.ActiveSheet.ColumnCount)
        Assert.Equal("M2 (23:00)", f.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 10).Text)
        ' Before the first meal of the day, 1:30 goes to breakfast's before column, not to night.
        Assert.Equal(2, f.Meal_Column("1:30"))
        Assert.Equal(9, f.Meal_Column("21:30"))
        Assert.Equal(11, f.Meal_Column("23:30"))
    End Sub

    <Fact>
    Public Sub Manual_entry_from_the_report_lists_the_shown_members_events_once()
        Dim lists As New List(Of String)
        ' The timer records the event list of each Form_manual it finds and closes it. Any other
        ' count of windows would fail the final check.
        Dim closer As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    For Each w As Form In Application.OpenForms
                                        If TypeOf w Is Form_manual Then lists.Add(String.Join("/", CType(w, Form_manual).ComboBox1.Items.Cast(Of String))) : w.Close() : Exit For
                                    Next
                                End Sub
        For Each model As String In {"4000", "3000"}
            Dim f As Form_meals = Open_Meals("0", model, "B/L/D", "09:00_12:00_18:00", "2026-12-14,120,1,8:05,A")
            GetType(Form_meals).GetMethod("Lab_Menu_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.Lab_manual, EventArgs.Empty})
        Next
        closer.Dispose()
        Assert.Equal({"Not Chosen/PreMeal/PostMeal/Attn", "Not Chosen/PostMeal/Exercise/Stress/Attn"}, lists)
    End Sub

    <Fact>
    Public Sub Mmol_member_sees_values_over_18_and_the_meters_check_event_is_left_out()
        ' The 3000 meter leaves out event 5, the others event 3.
        Dim f As Form_meals = Open_Meals("1", "3000", "B/L/D", "09:00_12:00_18:00",
            "2026-12-14,90,5,9:30,A", "2026-12-14,180,3,9:20,A")
        ' The 180 at 9:20 is after breakfast and shows as 180 / 18 = 10.00 in mmol/L. The 90 with
        ' event 5 is dropped for the 3000.
        Assert.Equal("10.00", f.FpSpread1.ActiveSheet.Cells(0, 3).Text)
        Assert.Equal({"10.00", "1"}, {f.FpSpread2.ActiveSheet.Cells(0, 1).Text, f.FpSpread2.ActiveSheet.Cells(4, 1).Text})
        ' 80 / 18 ≈ 4.44 and 130 / 18 ≈ 7.22.
        Assert.Equal("4.44~7.22", f.FpSpread2.ActiveSheet.Cells(1, 5).Text)
        ' For a 4000, event 3 is dropped instead, so the 90 at 9:30 fills the after-breakfast
        ' cell.
        f = Open_Meals("0", "4000", "B/L/D", "09:00_12:00_18:00", "2026-12-14,90,5,9:30,A", "2026-12-14,180,3,9:20,A")
        Assert.Equal("90", f.FpSpread1.ActiveSheet.Cells(0, 3).Text)
    End Sub

End Class
