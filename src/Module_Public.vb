''' <summary>
''' Program-wide state and the plain functions that every form shares.
''' </summary>
Module Module_Public

    ' Interface language: "English", "Korean", "Spanish", "Chinese", "Deutsch", "French",
    ' "Portuguese", "Polish", "Italian" or "Malaysian".
    Public pbs_Language As String = "English"
    ' The user's data folder; the readings and User_DB.dba lie under its "\Data\".
    Public pbs_StartPath As String = ""

    ' The current member's record: 0 name, 1 gender, 2 birth, 3 device/file id, 4 unit
    ' (0 mg/dL, 1 mmol/L), 5 visit interval, 7-8 password, 9-11 meal periods, 12-16 targets and
    ' hypo, 17 table, 18 chart, 19 meter model.
    Public pbs_Datas(30) As String
    ' The member's readings, newest first: 0 date, 1 result, 2 event, 3 time, 4 input A/M.
    Public pbs_gluc_T_data(5000, 10) As String
    Public pbs_Last_data_cnt As Integer
    ' Lower and upper target of the statistics.
    Public pbs_Total_T(5) As String
    ' Number of records that the meter holds.
    Public pbs_Total_cnt As Integer
    Public pbs_AGM_Model As String = ""
    Public pbs_Devcie_ID As String = ""
    Public pbs_UserID As String = ""
    ' A new member's User_DB.dba row (0) and its parts.
    Public pbs_Memb_Datas(20) As String
    ' The memo file of the logbook row being edited, and the memo text Form_memo hands back.
    Public pbs_spread_Memo As String = ""
    Public pbs_spread_M_Str As String = ""

    Public pbb_Member_page_flag As Boolean
    Public pbb_Conn_Device_flag As Boolean
    Public pbb_chkDevice_flag As Boolean
    Public pbb_chk_Conn_Div_Flag As Boolean
    Public pbb_DvID_Cng_Flag As Boolean
    Public pbb_admin_flag(1) As Boolean

    Public pbi_N_cnt As Integer
    ' Step of the meter sequence, 0 to 6.
    Public pvi_cnt_Step As Integer
    Public pvs_member_cnt As String
    Public pvi_change_Spread As Integer
    ' The event name of the logbook row being written.
    Public pvs_meal_event As String = ""
    ' 0 for the meter with one byte a report, 1 for the one that sends a whole frame.
    Public checkNewMeter As Integer

    ''' <summary>
    ''' Creates the data folder under pbs_StartPath.
    ''' </summary>
    Public Sub Create_User_Data_Directory()
        My.Computer.FileSystem.CreateDirectory(pbs_StartPath & "\Data")
    End Sub

    ''' <summary>
    ''' Creates an empty member list User_DB.dba when there is none.
    ''' </summary>
    Public Sub Create_User_Data_file()
        If Not My.Computer.FileSystem.FileExists(pbs_StartPath & "\Data\User_DB.dba") Then
            My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", "", False, System.Text.Encoding.UTF8)
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen interface language into pbs_Language; the main window's texts follow it.
    ''' </summary>
    Public Sub Chk_Lanuage()
        pbs_Language = Interaction.GetSetting("LinkDr20", "Setting", "Language", "English")
        Form_main.Cnv_Eng_Korea()
    End Sub

    ''' <summary>
    ''' Ends the meter work before the program exits.
    ''' </summary>
    Public Sub Read_Data_kill()
        pvi_cnt_Step = 0
        Form_main.Tm_Auto_Detector.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads a member's readings file (date, result, event, time, input a line, newest first) into
    ''' pbs_gluc_T_data and counts them in pbs_Last_data_cnt. A line whose event is not a number is
    ''' left out, so the screens that read these readings leave it out alike.
    ''' </summary>
    Public Sub show_Glucose_Data(ByVal path As String)
        pbs_Last_data_cnt = 0
        If Not My.Computer.FileSystem.FileExists(path) Then Exit Sub
        For Each line As String In My.Computer.FileSystem.ReadAllText(path, System.Text.Encoding.UTF8).Split(vbLf)
            Dim cells() As String = line.TrimEnd(vbCr).Split(","c)
            If cells.Length < 4 OrElse pbs_Last_data_cnt > pbs_gluc_T_data.GetUpperBound(0) Then Continue For
            If Not IsNumeric(cells(2)) Then Continue For
            For i As Integer = 0 To Math.Min(cells.Length, 5) - 1
                pbs_gluc_T_data(pbs_Last_data_cnt, i) = cells(i)
            Next
            pbs_Last_data_cnt += 1
        Next
    End Sub

    ''' <summary>
    ''' The six period choices of the report screens in the chosen language: the last 1 or 2
    ''' weeks, or 1, 2 or 3 months, back from the newest reading, then all readings.
    ''' </summary>
    Public Function Period_Names() As String()
        If pbs_Language = "Korean" Then
            Return New String() {"최근 1주", "최근 2주", "최근 1개월", "최근 2개월", "최근 3개월", "전체"}
        ElseIf pbs_Language = "Spanish" Then
            Return New String() {"Ultima semana", "Ultimas 2 semanas", "Ultimo mes", "Ultimos 2 meses", "Ultimos 3 meses", "todos"}
        ElseIf pbs_Language = "Chinese" Then
            Return New String() {"近1周", "近2周", "近1个月", "近2个月", "近3个月", "所有"}
        ElseIf pbs_Language = "Deutsch" Then
            Return New String() {"letzten 1 Woche", "letzten 2 Wochen", "letzten 1 Monat", "letzten 2 Monat", "letzten 3 Monat", "alle"}
        ElseIf pbs_Language = "French" Then
            Return New String() {"1 dernière semaine ", "2 dernières semaines", "1 dernière mois", "2 dernières  mois", "3 dernières  mois", "Tous les"}
        ElseIf pbs_Language = "Portuguese" Then
            Return New String() {"Última semana ", "Últimas 2 semanas", "Mês passado", "últimos 2 meses", "últimos 3 meses", "todos"}
        ElseIf pbs_Language = "Polish" Then
            Return New String() {"Ostatni tydzień", "Ostatnie 2 tygodnie", "Ostatni miesiąc", "Ostatnie 2 miesiące", "Ostatnie 3 miesiące", "Wszystko"}
        ElseIf pbs_Language = "Italian" Then
            Return New String() {"Ultima settimana", "Ultime 2 settimane", "Ultimo mese", "Ultimi 2 mesi", "Ultimi 3 mesi", "Tutti"}
        ElseIf pbs_Language = "Malaysian" Then
            Return New String() {"1 minggu lepas", "2 minggu lepas", "1 bulan lepas", "2 bulan lepas", "3 bulan lepas", "Semua"}
        Else
            Return New String() {"Last 1 Week", "Last 2 Weeks", "Last 1 Month", "Last 2 Months", "Last 3 Months", "ALL"}
        End If
    End Function

    ''' <summary>
    ''' Sets a report's range by period choice (as Period_Names lists them): the upper picker to the
    ''' newest reading, the lower one back by the period, or to the oldest reading for "all". With no
    ''' readings the pickers stay as they were.
    ''' </summary>
    Public Sub Set_Period_Pickers(ByVal index As Integer, ByVal lower As DateTimePicker, ByVal upper As DateTimePicker)
        Try
            upper.Value = CDate(pbs_gluc_T_data(0, 0))
            Select Case index
                Case 0
                    lower.Value = DateAdd(DateInterval.Day, -7, upper.Value)
                Case 1
                    lower.Value = DateAdd(DateInterval.Day, -14, upper.Value)
                Case 2, 3, 4
                    lower.Value = DateAdd(DateInterval.Month, -(index - 1), upper.Value)
                Case Else
                    lower.Value = CDate(pbs_gluc_T_data(pbs_Last_data_cnt - 1, 0))
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One hexadecimal digit as four bits of text: "B" gives "1011".
    ''' </summary>
    Public Function Hex_bin_CV(ByVal hex_digit As String) As String
        Return Convert.ToString(Convert.ToInt32(hex_digit, 16), 2).PadLeft(4, "0"c)
    End Function

    ''' <summary>
    ''' Bits written as a decimal number back to their value: 1011 gives 11.
    ''' </summary>
    Public Function Bin_Hex_CV(ByVal bits As Long) As Long
        Return Convert.ToInt64(CStr(bits), 2)
    End Function

    ''' <summary>
    ''' One frame for the meter: &H80, the length n, 255 - n, the command and its n - 1 data bytes,
    ''' then the 16-bit sum of all the bytes before it, high byte first. The data: the clock now
    ''' (year - 2000, month, day, hour, minute, second) for &H04, a number (a record index) high
    ''' byte first, or the first characters of a text (a device id).
    ''' </summary>
    Public Function Protocol_Data(ByVal cmd As String, ByVal n As Integer, ByVal data As Object) As Byte()
        Dim frame(n + 4) As Byte
        Dim sum As Integer = 0
        frame(0) = &H80
        frame(1) = n
        frame(2) = 255 - n
        frame(3) = CInt(cmd)
        If frame(3) = &H4 Then
            data = New Byte() {Now.Year - 2000, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second}
        ElseIf TypeOf data Is String Then
            data = System.Text.Encoding.ASCII.GetBytes(CStr(data))
        Else
            data = BitConverter.GetBytes(CLng(data)).Take(n - 1).Reverse().ToArray()
        End If
        For i As Integer = 0 To Math.Min(n - 1, data.Length) - 1
            frame(4 + i) = data(i)
        Next
        For i As Integer = 0 To n + 2
            sum += frame(i)
        Next
        frame(n + 3) = (sum >> 8) And &HFF
        frame(n + 4) = sum And &HFF
        Return frame
    End Function

    ''' <summary>
    ''' True when a frame's last two bytes are not the 16-bit sum of the bytes before them (as
    ''' Protocol_Data makes it), or the frame is shorter than its length byte says.
    ''' </summary>
    Public Function Check_checkSum(ByVal frame() As Byte) As Boolean
        Dim sum As Integer = 0
        If frame.Length < 5 OrElse frame.Length < frame(1) + 5 Then Return True
        For i As Integer = 0 To frame(1) + 2
            sum += frame(i)
        Next
        Return (sum And &HFFFF) <> frame(frame(1) + 3) * 256 + frame(frame(1) + 4)
    End Function

End Module
