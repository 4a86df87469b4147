''' <summary>
''' The meter sequence of Form_main (steps 0-6) against the meter stand-in, and its protocol rules.
''' </summary>
Public Class MeterTests
    ''' <summary>
    ''' The default instance is shared with MainTests. xUnit builds a new class instance per test,
    ''' so the constructor resets it each time.
    ''' </summary>
    Private ReadOnly f As Form_main = LinkDr20.My.MyProject.Forms.Form_main
    Private meter As String

    Public Sub New()
        f.Show()
        ' The timer is stopped so that only RunUntil drives the ticks.
        f.Tm_Auto_Detector.Stop()
        NewStartPath()
        ' Kim has a 3000 meter under id P120001. Lee has a 4000 under T330002-3, whose suffix is
        ' the meter user number.
        File.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", "Kim,0,1980-1-1,P120001,0,1,,,,3,B/L/D,09:00_12:00_18:00,80,130,80,180,70,0,1,3000" & vbCrLf & "Lee,1,1970-2-2,T330002-3,0,1,,,,3,B/L/D,09:00_12:00_18:00,80,130,80,180,70,0,1,4000" & vbCrLf)
        pvi_cnt_Step = 0
    End Sub

    Private Sub Plug(ByVal ParamArray lines() As String)
        ' The meter file holds key=value lines and then readings, newest first. Rewriting it acts
        ' as plugging the meter in again.
        meter = pbs_StartPath & "/meter.txt"
        File.WriteAllText(meter, String.Join(vbLf, lines))
        Environment.SetEnvironmentVariable("LINKDR20_METER", meter)
    End Sub

    ' Runs the detector's tick (Auto_Dector_Regist_2) until done holds, at most 50 times.
    Private Sub RunUntil(ByVal done As Func(Of Boolean))
        ' The cap of 50 ticks keeps a sequence that never reaches the state from hanging the test.
        For k As Integer = 1 To 50
            If done() Then Exit Sub
            GetType(Form_main).GetMethod("Auto_Dector_Regist_2", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
            ' DoEvents is pumped until BKGW1 finishes, so its completion work runs on the UI
            ' thread before done is checked again.
            Do
                Application.DoEvents()
            Loop While f.BKGW1.IsBusy
        Next
    End Sub

    ' OK or Cancel on the member's name dialog that the meter opened.
    Private Sub Answer_Name(ByVal ok As Boolean)
        ' First throws if no name dialog is open, which fails the test at this point.
        Dim dialog As frm_Name = Application.OpenForms.OfType(Of frm_Name)().First()
        If ok Then dialog.Btn_OK.PerformClick() Else dialog.Btn_Cancel.PerformClick()
    End Sub

    ' Download as the user does: the meter is found, OK on the member's name, the report opens.
    Private Sub Download()
        ' Step 2 is the name dialog waiting. After OK the sequence reaches 6 and then returns to
        ' 0.
        RunUntil(Function() pvi_cnt_Step = 2)
        Answer_Name(True)
        RunUntil(Function() pvi_cnt_Step = 6)
        RunUntil(Function() pvi_cnt_Step = 0)
    End Sub

    Private Function Saved(ByVal id As String) As String
        ' Line breaks become "|", so a whole file compares as one string. The trailing "|" is the
        ' final line break.
        Return File.ReadAllText(pbs_StartPath & "\Data\" & id & ".dba").Replace(vbCrLf, "|")
    End Function

    <Fact>
    Public Sub Download_saves_new_readings_newest_first_and_stops_at_the_last_saved()
        Plug("Model=3000", "USB=Vid_04d8&Pid_003f", "DeviceID=P120001", "2026-12-14 08:05,120,1", "2026-12-13 21:30,95,5", "2026-12-13 12:10,180,6")
        Download()
        ' "2026-12-14 08:05,120,1" is saved as date, result, event, time without a leading zero,
        ' and A.
        Assert.Equal("2026-12-14,120,1,8:05,A|2026-12-13,95,5,21:30,A|2026-12-13,180,6,12:10,A|", Saved("P120001"))
        Plug("Model=3000", "USB=Vid_04d8&Pid_003f", "DeviceID=P120001", "2026-12-15 07:55,101,3", "2026-12-14 08:05,120,1", "2026-12-13 21:30,95,5", "2026-12-13 12:10,180,6")
        Download()
        Assert.StartsWith("2026-12-15,101,3,7:55,A|2026-12-14,120,1,8:05,A|2026-12-13,95,5", Saved("P120001"))
        ' Only the new 12-15 reading is added, giving 4 lines. The trailing "|" makes 5 parts.
        Assert.Equal(5, Saved("P120001").Split("|"c).Length)
    End Sub

    <Fact>
    Public Sub A_4000_keeps_only_its_users_readings()
        Plug("Model=4000", "USB=Vid_0483&Pid_5750", "DeviceID=T330002", "User=3", "2026-12-15 19:40,140,2,3", "2026-12-15 09:00,111,1,5", "2026-12-14 08:05,620,3,3")
        Download()
        ' The fourth field is the meter user. Only user 3's readings reach the member T330002-3,
        ' and the 620 is kept as well.
        Assert.Equal("2026-12-15,140,2,19:40,A|2026-12-14,620,3,8:05,A|", Saved("T330002-3"))
    End Sub

    <Fact>
    Public Sub A_513_download_saves_result_event_and_time()
        Plug("Model=513", "USB=Vid_0483&Pid_5750", "DeviceID=P120001", "2026-12-14 08:05,120,1", "2026-12-13 21:30,95,2")
        Download()
        Assert.Equal("2026-12-14,120,1,8:05,A|2026-12-13,95,2,21:30,A|", Saved("P120001"))
    End Sub

    <Fact>
    Public Sub Cancel_declines_the_meter_until_it_is_plugged_in_anew()
        Plug("Model=3000", "USB=Vid_04d8&Pid_003f", "DeviceID=P120001", "2026-12-14 08:05,120,1")
        For k As Integer = 1 To 2
            RunUntil(Function() pvi_cnt_Step = 2)
            Assert.Equal(2, pvi_cnt_Step)
            Answer_Name(False)
            Assert.Contains("Clock=", File.ReadAllText(meter))
            ' After Cancel, 50 ticks leave the step at 0. Rewriting the file then lets the second
            ' pass reach the name dialog again.
            RunUntil(Function() pvi_cnt_Step <> 0)
            Assert.Equal(0, pvi_cnt_Step)
            Plug("Model=3000", "USB=Vid_04d8&Pid_003f", "DeviceID=P120001", "2026-12-15 07:55,101,3", "2026-12-14 08:05,120,1")
        Next
    End Sub

    <Fact>
    Public Sub A_meter_without_readings_gets_its_clock_and_ends_the_session()
        Plug("Model=3000", "USB=Vid_04d8&Pid_003f", "DeviceID=P120001")
        RunUntil(Function() pvi_cnt_Step = 2)
        Answer_Name(True)
        ' A session without readings is expected to write today's date into the Clock line.
        RunUntil(Function() pvi_cnt_Step <> 4)
        Assert.Contains("Clock=" & Format(Now, "yyyy-MM-dd"), File.ReadAllText(meter))
        RunUntil(Function() False)
        Assert.Equal(0, pvi_cnt_Step)
    End Sub

    <Fact>
    Public Sub Without_a_meter_the_dialog_waits()
        Dim dialog As frm_connect_USB = LinkDr20.My.MyProject.Forms.frm_connect_USB
        ' The path names no file, so no meter is present.
        Environment.SetEnvironmentVariable("LINKDR20_METER", pbs_StartPath & "/none.txt")
        dialog.Show()
        RunUntil(Function() False)
        Assert.Equal(0, pvi_cnt_Step)
        Assert.True(dialog.Visible)
        Assert.StartsWith("Connect the meter", dialog.Label1.Text)
        dialog.Close()
    End Sub

    <Fact>
    Public Sub A_bad_checksum_stops_the_download_and_keeps_the_file()
        WriteReadings("P120001", "2026-12-01,99,0,9:00,A")
        Plug("Model=3000", "USB=Vid_04d8&Pid_003f", "DeviceID=P120001", "BadRecord=1", "2026-12-14 08:05,120,1", "2026-12-13 21:30,95,5")
        AnsweringMessages(AddressOf Download)
        ' AnsweringMessages closes the error box. The old file must be left exactly as it was.
        Assert.Equal("2026-12-01,99,0,9:00,A|", Saved("P120001"))
    End Sub

    <Fact>
    Public Sub The_member_file_keeps_the_newest_5000_lines()
        Dim old(4998) As String
        For i As Integer = 0 To 4998
            old(i) = "2026-01-01,99,0,9:00,A"
        Next
        WriteReadings("P120001", old)
        Plug("Model=3000", "USB=Vid_04d8&Pid_003f", "DeviceID=P120001", "2026-12-14 08:05,120,1", "2026-12-13 21:30,95,5")
        Download()
        Dim lines() As String = Saved("P120001").TrimEnd("|"c).Split("|"c)
        ' 4999 old lines plus 2 new make 5001. The oldest line is dropped, and the newest reading
        ' leads.
        Assert.Equal(5000, lines.Length)
        Assert.Equal("2026-12-14,120,1,8:05,A", lines(0))
    End Sub

    <Fact>
    Public Sub Frames_carry_length_complement_and_sum()
        Dim frame() As Byte = Protocol_Data("&h01", 3, 258)
        ' Byte 2 is 255 minus byte 1: 252 = 255 - 3.
        Assert.Equal(New Byte() {&H80, 3, 252, 1, 1, 2, 1, &H83}, frame)
        Assert.False(Check_checkSum(frame))
        ' The check rejects the frame as built and accepts it once byte 5 is 3.
        frame(5) = 3
        Assert.True(Check_checkSum(frame))
        Assert.True(Check_checkSum(New Byte() {&H80, 3, 252, 1}))
        ' Bytes 4 to 10 carry the id up to the hyphen. The "-3" user suffix is not in that part of
        ' the frame.
        Assert.Equal("T120001", System.Text.Encoding.ASCII.GetString(Protocol_Data("&h08", 8, "T120001-3"), 4, 7))
    End Sub

End Class
