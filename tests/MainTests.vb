''' <summary>
''' The start, member search, admin window, exit and tray of Form_main, through their own handlers.
''' </summary>
Public Class MainTests

    ''' <summary>
    ''' Two members in the layout the program reads: field 0 is the name, field 3 the id that names
    ''' the readings file, and field 19 the meter model.
    ''' </summary>
    Private Const Members As String = "Kim,0,1976-1-1,P120001,0,1,,,,3,B/L/D,07:00_12:00_18:00,70,130,90,180,60,0,0,3000" & vbCrLf &
        "Anna,1,1980-5-5,T350002,1,1,,,,3,B/L/D,07:00_12:00_18:00,70,130,90,180,60,0,0,4000" & vbCrLf

    ' The program's default instance of Form_main, the one Chk_Lanuage and Read_Data_kill use.
    Private Shared ReadOnly Property Main As Form_main
        Get
            ' The tests share this one instance, so a test that starts its timer, shows it or
            ' moves its step undoes that in Finally.
            Return LinkDr20.My.MyProject.Forms.Form_main
        End Get
    End Property

    ' Calls a form's private handler as its event would.
    Private Shared Sub Raise(ByVal target As Object, ByVal handler As String, ByVal e As EventArgs)
        ' The handler is looked up on the form's own runtime type, so it must be declared there.
        ' It gets the form as sender, matching a Handles signature.
        target.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, New Object() {target, e})
    End Sub

    ' Form_main_Load puts the user folder under LocalApplicationData, which Mono takes from XDG_DATA_HOME.
    Private Shared Function NewDataHome() As String
        ' The GUID in "N" form gives each call its own empty folder, so runs never see each
        ' other's files.
        Dim home As String = Path.Combine(Path.GetTempPath(), "linkdr20-" & Guid.NewGuid().ToString("N"))
        ' The variable holds for the whole process, so callers clear it in Finally.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", home)
        Return home
    End Function

    <Fact>
    Public Sub First_start_creates_data_file_and_texts_follow_language()
        ' SaveSetting outlives the test run, so the stored language is kept here and written back
        ' in Finally; "English" is what GetSetting returns when nothing was stored.
        Dim keep As String = GetSetting("LinkDr20", "Setting", "Language", "English")
        Dim home As String = NewDataHome()
        Try
            SaveSetting("LinkDr20", "Setting", "Language", "Deutsch")
            Raise(Main, "Form_main_Load", EventArgs.Empty)
            ' Load is expected to create the folders and the member file under the new data home.
            Assert.True(File.Exists(Path.Combine(home, "Velnonia", "Data", "User_DB.dba")))
            Assert.Equal("Bericht", Main.Lab_Report_bt.Text)
            Assert.Equal("Ausfahrt", Main.Lab_exit_bt.Text)
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
            SaveSetting("LinkDr20", "Setting", "Language", keep)
        End Try
    End Sub

    <Fact>
    Public Sub Report_search_finds_member_and_loads_its_readings()
        NewStartPath()
        File.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", Members)
        ' Anna's readings are written newest first. After OK, row 0 of the shared table should
        ' hold the 120 from 12-14.
        WriteReadings("T350002", "2026-12-14,120,1,8:05,A", "2026-12-13,95,0,21:30,M")
        Dim dlg As New Form_Find_Member
        Raise(dlg, "Form_Find_Member_Load", EventArgs.Empty)
        Assert.Equal(2, dlg.Lst_Member.Items.Count)
        dlg.Tbx_Name.Text = "Anna"
        Raise(dlg, "Btn_Find_Click", EventArgs.Empty)
        ' The search leaves Anna selected, so OK copies her fields into pbs_Datas and loads both
        ' of her readings.
        Raise(dlg, "Btn_OK_Click", EventArgs.Empty)
        Assert.Equal(DialogResult.OK, dlg.DialogResult)
        Assert.Equal("Anna", pbs_Datas(0))
        Assert.Equal("T350002", pbs_Datas(3))
        Assert.Equal("4000", pbs_Datas(19))
        Assert.Equal(2, pbs_Last_data_cnt)
        Assert.Equal("120", pbs_gluc_T_data(0, 1))
    End Sub

    <Fact>
    Public Sub Report_search_for_unknown_name_finds_and_loads_nothing()
        NewStartPath()
        File.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", Members)
        ' This is a marker: if OK copied any member, it would be overwritten.
        pbs_Datas(0) = "before"
        Dim dlg As New Form_Find_Member
        Raise(dlg, "Form_Find_Member_Load", EventArgs.Empty)
        dlg.Tbx_Name.Text = "Nobody"
        Raise(dlg, "Btn_Find_Click", EventArgs.Empty)
        Raise(dlg, "Btn_OK_Click", EventArgs.Empty)
        ' No match leaves nothing selected, so OK neither closes the dialog nor touches pbs_Datas.
        Assert.Equal(-1, dlg.Lst_Member.SelectedIndex)
        Assert.Equal(DialogResult.None, dlg.DialogResult)
        Assert.Equal("before", pbs_Datas(0))
    End Sub

    <Fact>
    Public Sub Admin_pauses_detection_and_saves_language_for_next_start()
        Dim keep As String = GetSetting("LinkDr20", "Setting", "Language", "English")
        Dim adm As New Form_admin
        Try
            adm.Show()
            ' Step 4 and a count of 1 put detection mid-sequence. While Form_admin is open, a tick
            ' must leave the step at 4.
            pvi_cnt_Step = 4
            pbs_Total_cnt = 1
            Raise(Main, "Tm_Auto_Detector_Tick", EventArgs.Empty)
            Assert.Equal(4, pvi_cnt_Step)
            adm.Cmb_Language.SelectedItem = "Polish"
            Raise(adm, "Btn_OK_Click", EventArgs.Empty)
            ' OK clears the pause flag, so the next tick moves the step from 4 to 5.
            Assert.False(pbb_admin_flag(0))
            Raise(Main, "Tm_Auto_Detector_Tick", EventArgs.Empty)
            Assert.Equal(5, pvi_cnt_Step)
            Chk_Lanuage()
            Assert.Equal("Polish", pbs_Language)
            Assert.Equal("Raport", Main.Lab_Report_bt.Text)
        Finally
            ' The timer and step are shared with the meter tests, so both return to idle.
            Main.Tm_Auto_Detector.Stop()
            pvi_cnt_Step = 0
            SaveSetting("LinkDr20", "Setting", "Language", keep)
            pbs_Language = keep
            adm.Dispose()
        End Try
    End Sub

    ' Close_Form ends the process with End and the tray's middle click with Application.Exit, so
    ' the test runs what both call first, Read_Data_kill, and the tray's restore.
    <Fact>
    Public Sub Exit_stops_detection_and_tray_click_restores_window()
        NewDataHome()
        Try
            ' A running timer and a mid-sequence step show that Read_Data_kill both stops
            ' detection and resets the step to 0.
            Main.Tm_Auto_Detector.Start()
            pvi_cnt_Step = 3
            Read_Data_kill()
            Assert.False(Main.Tm_Auto_Detector.Enabled)
            Assert.Equal(0, pvi_cnt_Step)
            ' A left click on the tray icon should hide the icon and bring the window back.
            Raise(Main, "NotifyIcon1_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.False(Main.NotifyIcon1.Visible)
            Assert.True(Main.Visible)
        Finally
            Main.Hide()
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
        End Try
    End Sub

End Class
