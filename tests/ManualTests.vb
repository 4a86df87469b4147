''' <summary>
''' Form_manual: a member's readings listed in the member's unit and language, added, edited,
''' deleted and saved to the file the other screens read.
''' </summary>
Public Class ManualTests

    ' Opens Form_manual (its Load runs Show_Data) for member M1 with the given readings file text.
    Private Function Open(ByVal unit As String, ByVal model As String, ByVal lang As String, ByVal text As String) As Form_manual
        NewStartPath()
        File.WriteAllText(pbs_StartPath & "\Data\M1.dba", text)
        pbs_Datas(3) = "M1" : pbs_Datas(4) = unit : pbs_Datas(19) = model : pbs_Language = lang
        Dim f As New Form_manual
        f.Show()
        Return f
    End Function

    Private Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Function Saved() As String
        Return File.ReadAllText(pbs_StartPath & "\Data\M1.dba").Replace(vbCr, "")
    End Function

    <Fact>
    Public Sub Lists_adds_edits_deletes_and_saves_readings()
        Dim f = Open("1", "4000", "Korean", "2026-12-14,126,1,8:05,A" & vbLf & "2026-12-13,90,2,21:30,M" & vbLf & "2026-12-12,180,3,12:00,A" & vbLf)
        Dim s = f.FpSpread1.ActiveSheet
        Assert.Equal(3, s.RowCount)
        Assert.Equal({"7.00", "식전", "08:05", "자동"}, {s.Cells(0, 1).Text, s.Cells(0, 2).Text, s.Cells(0, 3).Text, s.Cells(0, 4).Text})
        Assert.Equal("수동", s.Cells(1, 4).Text)
        ' Added: 144 mg/dL after meal on 12-13 07:00 lands between the 12-13 21:30 and 12-12 rows.
        f.DateTimePicker1.Value = New Date(2026, 12, 13) : f.DateTimePicker2.Value = New Date(2026, 12, 13, 7, 0, 0)
        f.NumericUpDown1.Value = 144 : f.ComboBox1.SelectedIndex = 2
        Click(f.Btn_Add)
        Assert.Equal({"8.00", "식후", "수동"}, {s.Cells(2, 1).Text, s.Cells(2, 2).Text, s.Cells(2, 4).Text})
        ' Edited: the 12-12 row becomes 108 mg/dL, attention, 12-15 09:30 and moves to the top;
        ' deleted: the 12-13 21:30 row.
        f.DateTimePicker1.Value = New Date(2026, 12, 15) : f.DateTimePicker2.Value = New Date(2026, 12, 15, 9, 30, 0)
        f.NumericUpDown1.Value = 108 : f.ComboBox1.SelectedIndex = 3
        s.ActiveRowIndex = 3 : Click(f.Btn_Edit)
        s.ActiveRowIndex = 2 : Click(f.Btn_Delete)
        Click(f.Btn_OK)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        show_Glucose_Data(pbs_StartPath & "\Data\M1.dba")
        Assert.Equal(3, pbs_Last_data_cnt)
        Dim rows = Enumerable.Range(0, 3).Select(Function(r) String.Join(",", Enumerable.Range(0, 5).Select(Function(c) pbs_gluc_T_data(r, c)))).ToArray()
        Assert.Equal({"2026-12-15,108.00,3,09:30,M", "2026-12-14,126.00,1,08:05,A", "2026-12-13,144.00,2,07:00,M"}, rows)
    End Sub

    <Fact>
    Public Sub Empty_file_opens_an_empty_list_that_takes_a_reading()
        ' Show_Data says "No data" in a message box.
        Dim f As Form_manual = Nothing
        AnsweringMessages(Sub() f = Open("0", "4000", "English", ""))
        Assert.True(f.Visible)
        Assert.Equal(0, f.FpSpread1.ActiveSheet.RowCount)
        f.NumericUpDown1.Value = 126 : Click(f.Btn_Add) : Click(f.Btn_OK)
        Assert.Matches("^\d+-\d+-\d+,126,0,\d\d:\d\d,M\n$", Saved())
        ' Without a readings file the window says so and closes as cancelled.
        File.Delete(pbs_StartPath & "\Data\M1.dba")
        Using dialog As New Form_manual
            AnsweringMessages(Sub() dialog.ShowDialog())
            Assert.Equal(DialogResult.Cancel, dialog.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub Values_show_in_the_members_unit_and_save_in_mg_dL()
        Dim f = Open("0", "4000", "English", "2026-12-14,99.6,0,8:05,A" & vbLf)
        Assert.Equal("100", f.FpSpread1.ActiveSheet.Cells(0, 1).Text)
        Click(f.Btn_OK)
        Assert.StartsWith("2026-12-14,100,", Saved())
        f = Open("1", "4000", "English", "2026-12-14,100,0,8:05,A" & vbLf)
        Assert.Equal("5.56", f.FpSpread1.ActiveSheet.Cells(0, 1).Text)
        Click(f.Btn_OK)
        Assert.StartsWith("2026-12-14,100.08,", Saved())
        Assert.Equal("5.56", f.FpSpread1.ActiveSheet.Cells(0, 1).Text)
    End Sub

    <Fact>
    Public Sub Event_codes_come_back_per_meter_model_in_every_language()
        Dim file = String.Join(vbLf, Enumerable.Range(0, 7).Select(Function(k) "2026-12-" & (20 - k) & ",100," & k & ",12:00,A"))
        Dim kept As New Dictionary(Of String, String) From {{"4000", "0123000"}, {"513", "0123000"}, {"3000", "0103456"}}
        For Each model In kept.Keys
            For Each lang In {"English", "Korean", "Spanish", "Chinese", "Deutsch", "French", "Portuguese", "Polish", "Italian", "Malaysian"}
                Dim f = Open("0", model, lang, file)
                Dim shown = Enumerable.Range(0, 7).Select(Function(r) f.FpSpread1.ActiveSheet.Cells(r, 2).Text).ToList()
                ' Every event the entry box offers is a label the list shows for some code.
                For Each item In f.ComboBox1.Items
                    Assert.True(shown.Contains(item), model & " " & lang & ": " & item)
                Next
                Click(f.Btn_OK)
                Dim codes = String.Concat(Saved().Split(vbLf).Where(Function(l) l <> "").Select(Function(l) l.Split(","c)(2)))
                Assert.True(kept(model) = codes, model & " " & lang & ": " & codes)
                ' The list shows its labels again after the save.
                Assert.Equal(shown, Enumerable.Range(0, 7).Select(Function(r) f.FpSpread1.ActiveSheet.Cells(r, 2).Text).ToList())
            Next
        Next
    End Sub

End Class
