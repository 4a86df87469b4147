''' <summary>
''' Form_infor (member registration and editing) and its four pages, through the forms' own code.
''' </summary>
Public Class InforTests

    ''' <summary>
    ''' A stored member row of the twenty comma-separated fields the forms read by position: 3 is
    ''' the ID, 4 the unit ("0" here, "1" once mmol/L is chosen), 12 to 16 the targets and low limit
    ''' in mg/dL, 19 the meter model.
    ''' </summary>
    Private Shared ReadOnly Row As String = "Kim,0,1975-3-4,P120001,0,1,,pw,pw,3,Breakfast/Lunch/Dinner,09:00_12:00_18:00,80,130,80,180,70,0,0,3000"

    ''' <summary>
    ''' The project's default form instances, so the test reaches the same Form_infor_PW,
    ''' Form_infor_Meal and others that Form_infor's own code opens and reads.
    ''' </summary>
    Private Shared Function Forms() As Global.LinkDr20.My.MyProject.MyForms
        Return Global.LinkDr20.My.MyProject.Forms
    End Function

    ' A click on a tab or button label, as Form_infor's own handler takes it.
    Private Shared Sub Press(ByVal f As Form_infor, ByVal target As Label)
        ' One private handler serves the tabs and the Accept and Cancel labels alike and tells
        ' them apart by its sender, so the label is passed as that sender.
        GetType(Form_infor).GetMethod("TabPage2_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {target, EventArgs.Empty})
    End Sub

    Private Shared Sub Prepare(ByVal editing As Boolean, ByVal ParamArray rows() As String)
        NewStartPath()
        ' Every row, the last included, ends in CRLF; with no rows, nothing is written here.
        If rows.Length > 0 Then File.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", String.Join(vbCrLf, rows) & vbCrLf)
        pvi_cnt_Step = 0
        pbs_AGM_Model = "3000"
        pbs_UserID = ""
        pbb_DvID_Cng_Flag = False
        ' The editing flag makes Form_infor load pbs_Datas instead of starting a blank member.
        pbb_Member_page_flag = editing
        ' The edited member is the last row. The appended comma leaves one empty field after the
        ' twentieth, which is why the checks compare only the first 20 entries of pbs_Datas.
        If editing Then pbs_Datas = (rows(rows.Length - 1) & ",").Split(","c)
    End Sub

    Private Shared Function Open(ByVal editing As Boolean, ByVal ParamArray rows() As String) As Form_infor
        Prepare(editing, rows)
        Dim f As Form_infor = Forms.Form_infor
        f.Show()
        Return f
    End Function

    Private Shared Function DbRows() As String()
        ' UTF-8, as Form_main reads the member list.
        Return File.ReadAllText(pbs_StartPath & "\Data\User_DB.dba").Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub A_new_meter_registers_one_member_row_an_empty_readings_file_and_the_id()
        Dim main As Form_main = Forms.Form_main
        main.Show()
        ' With the detector's timer stopped, detection ticks come only from the loop below.
        main.Tm_Auto_Detector.Stop()
        Prepare(False)
        Dim meter As String = pbs_StartPath & "/meter.txt"
        ' The meter file starts with a placeholder device ID; the assertions later expect the
        ' newly registered ID to be written back into it.
        File.WriteAllText(meter, "Model=3000" & vbLf & "USB=Vid_04d8&Pid_003f" & vbLf & "DeviceID=P000000")
        Environment.SetEnvironmentVariable("LINKDR20_METER", meter)
        ' The detector's ticks, until the unknown meter opens the registration (Join_Members).
        For k As Integer = 1 To 50
            ' Step 2 means the registration is open. Each tick runs the detector once and then
            ' pumps messages until BKGW1 finishes, for up to 50 ticks.
            If pvi_cnt_Step = 2 Then Exit For
            GetType(Form_main).GetMethod("Auto_Dector_Regist_2", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
            Do
                Application.DoEvents()
            Loop While main.BKGW1.IsBusy
        Next
        Dim f As Form_infor = Forms.Form_infor
        Assert.True(f.Visible)
        f.Tbx_Name.Text = "Park 박"
        f.Cmb_Gender.SelectedIndex = 1
        f.DTP_Birth.Value = New Date(1980, 5, 6)
        f.RBtn_mmol.Checked = True
        f.Cmb_Date_Inter.SelectedIndex = 3
        Press(f, f.TabPage2)
        Forms.Form_infor_PW.Tbox_PW.Text = "s3"
        Forms.Form_infor_PW.Tbox_Re_PW.Text = "s3"
        Forms.Form_infor_PW.Btn_OK.PerformClick()
        Press(f, f.TabPage3)
        ' Raising the count to 4 adds a meal that the saved row shows as "Meal 1" at 21:00.
        Forms.Form_infor_Meal.NUD_Time_cnt.Value = 4
        Forms.Form_infor_Meal.Btn_OK.PerformClick()
        ' These pages are left without pressing OK, yet the saved row has 65 and summary choices 1
        ' and 2, so Accept takes their current values.
        Forms.Form_infor_TGR.NUD_Hypo.Value = 65
        Forms.Form_infor_Summary.RBtn_Table2.Checked = True
        Forms.Form_infor_Summary.RBtn_Chart3.Checked = True
        Press(f, f.Btn_Accept)

        Dim rows() As String = DbRows()
        Assert.Single(rows)
        Dim c() As String = rows(0).Split(","c)
        Assert.Equal(20, c.Length)
        Assert.Matches("^P\d\d0001$", c(3))
        Assert.Equal("Park 박,1,1980-5-6", String.Join(",", c, 0, 3))
        ' Field 5 holds the interval index 3 and field 6 stays empty; the row has no password but
        ' the one typed, "s3" twice.
        Assert.Equal("1,3,,s3,s3,4,Breakfast/Lunch/Dinner/Meal 1,09:00_12:00_18:00_21:00,80,130,80,180,65,1,2,3000", String.Join(",", c, 4, 16))
        ' A new member gets an empty readings file named after its ID, and the step counter moves
        ' on to 4.
        Assert.Equal("", File.ReadAllText(pbs_StartPath & "\Data\" & c(3) & ".dba"))
        Assert.Contains("DeviceID=" & c(3), File.ReadAllText(meter))
        Assert.Equal(4, pvi_cnt_Step)
        Environment.SetEnvironmentVariable("LINKDR20_METER", Nothing)
    End Sub

    <Fact>
    Public Sub Editing_saves_the_changed_fields_of_that_member_only()
        ' The other member must come back byte for byte, as the first row.
        Dim other As String = "Lee,1,1960-1-2,T450002,1,0,,,,3,B/L/D,08:00_13:00_19:00,70,140,90,200,60,1,1,4000"
        Dim f As Form_infor = Open(True, other, Row)
        WriteReadings("P120001", "2026-12-14,120,1,8:05,A")
        Assert.Equal("Kim", f.Tbx_Name.Text)
        f.Tbx_Name.Text = "Kim Jr"
        f.Cmb_Gender.SelectedIndex = 1
        f.Cmb_Date_Inter.SelectedIndex = 4
        Press(f, f.TabPage3)
        Assert.Equal("Dinner", Forms.Form_infor_Meal.TBox_Period3.Text)
        Forms.Form_infor_Meal.NUD_Time_cnt.Value = 4
        Forms.Form_infor_Meal.TBox_Period4.Text = "Snack"
        Forms.Form_infor_Meal.DateTimePicker4.Value = New Date(2020, 1, 1, 22, 30, 0)
        Forms.Form_infor_Meal.Btn_OK.PerformClick()
        Press(f, f.TabPage2)
        ' Only the first password box is changed, so the saved row has "new" followed by the old
        ' "pw".
        Forms.Form_infor_PW.Tbox_PW.Text = "new"
        Forms.Form_infor_PW.Btn_OK.PerformClick()
        Press(f, f.TabPage5)
        ' Table3 is stored as 2 in field 17; in the first test Table2 gave 1.
        Forms.Form_infor_Summary.RBtn_Table3.Checked = True
        Forms.Form_infor_Summary.Btn_OK.PerformClick()
        Press(f, f.Btn_Accept)

        Dim rows() As String = DbRows()
        Assert.Equal(other, rows(0))
        Dim edited As String = "Kim Jr,1,1975-3-4,P120001,0,4,,new,pw,4,Breakfast/Lunch/Dinner/Snack,09:00_12:00_18:00_22:30,80,130,80,180,70,2,0,3000"
        Assert.Equal(edited, rows(1))
        ' Saving also refreshes pbs_Datas, which the meal report reads next.
        Assert.Equal(edited, String.Join(",", pbs_Datas, 0, 20))
        ' The report shows the member again (Form_meals.Main_Load).
        Assert.Equal("(Kim Jr_female) 1975/03/04", Forms.Form_meals.Lab_Name.Text)
    End Sub

    <Fact>
    Public Sub Empty_name_or_comma_warns_and_saves_nothing()
        Dim f As Form_infor = Open(False)
        Press(f, f.Btn_Accept)
        Assert.Equal("Enter Your Name.", f.Lab_Name_Warning.Text)
        f.Tbx_Name.Text = "Kim, Min"
        Press(f, f.Btn_Accept)
        Assert.Equal("  Do not use  "","" Symbol .", f.Lab_Name_Warning.Text)
        ' The comma check clears the name box; a warning then appears in the current pbs_Language.
        Assert.Equal("", f.Tbx_Name.Text)
        pbs_Language = "Korean"
        Press(f, f.Btn_Accept)
        Assert.Equal("이름을 입력 하세요.", f.Lab_Name_Warning.Text)
        Assert.Equal("", File.ReadAllText(pbs_StartPath & "\Data\User_DB.dba"))
        ' Neither attempt writes a member row or a readings file.
        Assert.Single(Directory.GetFiles(pbs_StartPath & "\Data"))
        Assert.True(f.Visible)
        ' A tab and Cancel go on with a name that Save would refuse, and keep it.
        f.Tbx_Name.Text = "Kim, Min"
        Press(f, f.TabPage2)
        Assert.True(Forms.Form_infor_PW.Visible)
        Assert.Equal("Kim, Min", f.Tbx_Name.Text)
        Press(f, f.Btn_cancel)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub A_member_list_that_cannot_be_written_ends_the_registration_without_a_download()
        Dim f As Form_infor = Open(False)
        pvi_cnt_Step = 2
        f.Tbx_Name.Text = "Park"
        File.Delete(pbs_StartPath & "\Data\User_DB.dba")
        ' A directory under the member list's name makes writing it fail.
        Directory.CreateDirectory(pbs_StartPath & "\Data\User_DB.dba")
        AnsweringMessages(Sub() Press(f, f.Btn_Accept))
        ' The failed save drops the counter from 2, as a meter sets it, back to 0, so no download
        ' follows.
        Assert.Equal(0, pvi_cnt_Step)
    End Sub

    <Fact>
    Public Sub Targets_show_in_mmol_and_save_back_in_mg()
        Dim f As Form_infor = Open(True, Row)
        f.RBtn_mmol.Checked = True
        Press(f, f.TabPage4)
        Dim t = Forms.Form_infor_TGR
        ' The mg/dL targets divided by 18: 80 gives 4.44, 130 gives 7.22, 180 gives 10.00 and 70
        ' gives 3.89.
        Assert.Equal("4.44 7.22 4.44 10.00 3.89", String.Join(" ", t.NUD_Bef_below_Meal.Value, t.NUD_Bef_Above_Meal.Value, t.NUD_Aft2_below_Meal.Value, t.NUD_Aft2_Above_Meal.Value, t.NUD_Hypo.Value))
        Assert.Equal("mmol/L", t.Lab_Hypo_unit.Text)
        t.NUD_Hypo.Value = 4D
        t.Btn_OK.PerformClick()
        Press(f, f.Btn_Accept)
        Assert.Equal("1", pbs_Datas(4))
        ' The mmol/L limit of 4 is saved as 4 × 18 = 72 mg/dL, and the other targets stay
        ' unchanged in mg/dL.
        Assert.Equal("80,130,80,180,72", String.Join(",", pbs_Datas, 12, 5))
    End Sub

End Class
