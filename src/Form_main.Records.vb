' Downloads stored readings from a glucose meter, decodes each binary record into date, result,
' event and time fields, and appends them as comma-separated lines to pvs_incom_data.
' get_Gluco_Data requests reading i over the serial port, retries on empty or bad replies, and
' then passes the payload to Hex_bin_data_Div (fills row i of pvs_Date_cells) and then Append_data
' (formats that row); a row has to be decoded before it is appended. set_Gluco_Device_ID writes a
' device ID over a USB handle and reads back a status reply. The remaining routines trim the
' member's .dba file to 5000 lines, route a known or new device to its page, and show the meals
' form.
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32.SafeHandles

Partial Public Class Form_main
    Inherits Form

    ''' <summary>
    ''' Decoded fields, one row per reading index: 0-2 date, 3 unused bits and 4 the result from
    ''' bytes 2-3, 5 the event code, 6-7 hour and minute, 8 user (4000 and 513). Row n must exist
    ''' before Hex_bin_data_Div writes it.
    ''' </summary>
    Private pvs_Date_cells(,) As String


    ''' <summary>
    ''' Set True when get_Gluco_Data gives up on reading a record after repeated empty or bad
    ''' replies, just before the progress display is closed.
    ''' </summary>
    Private pvb_Removed_date As Boolean

    '*******************************************************
    '* Function Name:  Get_Gluco_Data                      *
    '*                                                     *
    '* Parameters:                                         *
    '*                                                     *
    '* Comments :                                          *
    '* History :                                           *
    '* 2015.09.07                                          *
    '*******************************************************

    Private Function get_Gluco_Data(ByVal com8 As SerialPort, ByVal i As Integer) As Boolean

        ' The function returns True only when it gives up and has already warned the user. On
        ' success it decodes and appends reading i and returns the default False.
        Dim a_read(10) As Byte
        Dim b_send(10) As Byte

        Dim frame_at As Integer

        Dim data_by() As Byte

        Dim attempt As Integer = 0

        ' At most four requests go out. On the try with attempt = 3 every outcome either
        ' returns or leaves the loop, so 4 and 5 are never reached.
        For attempt = 0 To 5

            ' Each attempt starts from fresh buffers, so bytes from an earlier failed reply are
            ' never checked again.
            ReDim a_read(10)
            ReDim b_send(10)

            Try

                With com8

                    ' The request frame differs only in the second argument (2 for model 3000, 3
                    ' for 4000). Model 513 sends no request here and only reads what is already
                    ' waiting on the port.
                    If pbs_AGM_Model = "3000" Then

                        b_send = Protocol_Data("&h01", 2, i)

                        If .IsOpen Then
                            .Write(b_send, 0, b_send.Length)
                        End If

                    ElseIf pbs_AGM_Model = "4000" Then

                        b_send = Protocol_Data("&h01", 3, i)

                        If .IsOpen Then
                            .Write(b_send, 0, b_send.Length)
                        End If

                    End If

                    ' The 80 ms pause gives the meter time to answer. The read that follows takes
                    ' only what has arrived by then, so a slower reply is seen as empty or short.
                    Thread.Sleep(80)

                    ' With nothing received, BytesToRead is 0 and the array becomes zero-length,
                    ' which the empty-reply branch below tests.
                    ReDim a_read(.BytesToRead - 1)

                    .Read(a_read, 0, a_read.Length)

                End With

            Catch err As Exception

            End Try

            ' An empty reply on attempts 0 to 2 falls through to the next request. On attempt 3 it
            ' aborts with the meter-off message.
            If a_read.Length = 0 Then

                If attempt >= 3 Then
                    pvb_Removed_date = True

                    Exit_progres()

                    Call Msg_Meter_Off()

                    get_Gluco_Data = True
                    Exit Function

                End If

            ElseIf Not Check_checkSum(a_read) Then
                ' Check_checkSum returns False for a valid frame, so this is the success path that
                ' leaves the loop with a_read holding the reply.
                Exit For
            Else
                ' A reply with a bad checksum is retried like an empty one. On attempt 3 the
                ' localized meter-off or cable message is shown, chosen by pbs_Language with
                ' English as the default.
                If attempt >= 3 Then
                    pvb_Removed_date = True

                    Exit_progres()

                    If pbs_Language = "Korean" Then
                        MsgBox("측정기 전원이 꺼졌거나 통신 연결이 해제 되었습니다.", MsgBoxStyle.Critical, "Error")
                    ElseIf pbs_Language = "Spanish" Then
                        MsgBox("La corriente del medidor está apagada ola cominicación está desconectada.", MsgBoxStyle.Critical, "Error")
                    ElseIf pbs_Language = "Chinese" Then
                        MsgBox(" 测定器电源已关闭或通讯连接已断开.", MsgBoxStyle.Critical, "Error")
                    ElseIf pbs_Language = "Deutsch" Then
                        MsgBox(" Messgerät ist ausgeschaltet! oder Verbindung ist getrennt.", MsgBoxStyle.Critical, "Error")
                    ElseIf pbs_Language = "French" Then
                        MsgBox(" Compteur éteint ou câble déconnecté!", MsgBoxStyle.Critical, "Error")
                    ElseIf pbs_Language = "Portuguese" Then
                        MsgBox(" Medidor está desligado ou o cabo está desconectado.", MsgBoxStyle.Critical, "Error")
                    ElseIf pbs_Language = "Polish" Then
                        MsgBox(" Glukometr wyłączony lub odłączony kabel LinkDr.", MsgBoxStyle.Critical, "błąd")
                    ElseIf pbs_Language = "Italian" Then
                        MsgBox(" Dispositivo spento! o Cavo LinkDr scollegato.", MsgBoxStyle.Critical, "Error")
                    ElseIf pbs_Language = "Malaysian" Then
                        MsgBox(" Kuasa instrumen dimatikan atau komunikasi terputus.", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox(" Meter turned off! or LinkDr Cable escape.", MsgBoxStyle.Critical, "Error")
                    End If

                    get_Gluco_Data = True
                    Exit Function


                End If

            End If

        Next attempt


        ReDim data_by(6)
        ' The six record bytes start at offset 5 in a model 3000 reply and at offset 6 otherwise.
        ' For a 4000 reply, bytes 6 to 11 go to data_by(0) to data_by(5), so the reply must be at
        ' least 12 bytes long.
        If pbs_AGM_Model = "3000" Then

            ReDim data_by(5)

            For frame_at = 5 To 10

                data_by(frame_at - 5) = a_read(frame_at)

            Next frame_at

        Else

            ' Seven slots are allocated but only six are copied, so data_by(6) stays 0.
            ' Hex_bin_data_Div reads only indexes 0 to 5.
            ReDim data_by(6)

            For frame_at = 6 To 11

                data_by(frame_at - 6) = a_read(frame_at)

            Next frame_at

        End If


        ' Decoding must come before Append_data, which reads the row that Hex_bin_data_Div has
        ' just written.
        Hex_bin_data_Div(data_by, i)

        Append_data(i)

        ' i is zero-based, so with pbs_Total_cnt = 120 the download is marked complete when i
        ' reaches 119.
        If (pbs_Total_cnt - 1) <= i Then
            pvb_complete_Dw = True
        End If

    End Function
    '*******************************************************
    '* Function Name:  Append_data(ByVal i As Integer)     *
    '*                                                     *
    '* Parameters:                                         *
    '*                                                     *
    '* Comments :                                          *
    '* History :                                           *
    '* 2015.09.07                                          *
    '*******************************************************
    Private Sub Append_data(ByVal i As Integer)

        ' Builds one output line from row i as date,result,event,time,A.
        Dim a_ss(4) As String

        ' Year is used as stored, while month and day are padded to two digits. Year 2023, month
        ' 5, day 7 gives 2023-05-07.
        a_ss(0) = pvs_Date_cells(i, 0) & "-" & Format(CInt(pvs_Date_cells(i, 1)), "00") & "-" & Format(CInt(pvs_Date_cells(i, 2)), "00")

        a_ss(1) = pvs_Date_cells(i, 4) ' Result
        a_ss(2) = pvs_Date_cells(i, 5) ' Event


        ' Hour is not padded but minute is. Hour 7, minute 5 gives 7:05,A.
        a_ss(3) = Format(CInt(pvs_Date_cells(i, 6)), "0") & ":" & Format(CInt(pvs_Date_cells(i, 7)), "00") & ",A"

        Console.WriteLine(a_ss(2) & "=" & pvs_Date_cells(i, 5))
        Console.WriteLine("pbs_AGM_Model = append " & pbs_AGM_Model)


        ' Each accepted record adds one CRLF-terminated line to pvs_incom_data. pvs_Last_data
        ' keeps the same line without the line break. Models other than 3000, 4000 and 513 add
        ' nothing.
        If pbs_AGM_Model = "3000" Then

            pvs_incom_data = pvs_incom_data & a_ss(0) & ","
            pvs_incom_data = pvs_incom_data & a_ss(1) & ","
            pvs_incom_data = pvs_incom_data & a_ss(2) & ","
            pvs_incom_data = pvs_incom_data & a_ss(3)

            pvs_incom_data = pvs_incom_data & vbCrLf

            pvs_Last_data = a_ss(0) & "," & a_ss(1) & "," & a_ss(2) & "," & a_ss(3)

        ElseIf pbs_AGM_Model = "4000" Then

            ' For model 4000, a pbs_UserID without "-" accepts every record. Otherwise only
            ' records whose user column matches are kept: user 2 is kept when pbs_UserID is "-2".
            ' Any other record is decoded but not appended, and pvs_Last_data is left unchanged.
            If pbs_UserID.IndexOf("-") = -1 Then

                pvs_incom_data = pvs_incom_data & a_ss(0) & ","
                pvs_incom_data = pvs_incom_data & a_ss(1) & ","
                pvs_incom_data = pvs_incom_data & a_ss(2) & ","
                pvs_incom_data = pvs_incom_data & a_ss(3)

                pvs_incom_data = pvs_incom_data & vbCrLf

                pvs_Last_data = a_ss(0) & "," & a_ss(1) & "," & a_ss(2) & "," & a_ss(3)

            ElseIf pbs_UserID.Equals("-" & pvs_Date_cells(i, 8)) Then
                pvs_incom_data = pvs_incom_data & a_ss(0) & ","
                pvs_incom_data = pvs_incom_data & a_ss(1) & ","
                pvs_incom_data = pvs_incom_data & a_ss(2) & ","
                pvs_incom_data = pvs_incom_data & a_ss(3)

                pvs_incom_data = pvs_incom_data & vbCrLf

                pvs_Last_data = a_ss(0) & "," & a_ss(1) & "," & a_ss(2) & "," & a_ss(3)

            End If


        ElseIf pbs_AGM_Model = "513" Then

            ' Model 513 appends every record with no user filter, even though Hex_bin_data_Div
            ' also fills its user column.
            pvs_incom_data = pvs_incom_data & a_ss(0) & ","
            pvs_incom_data = pvs_incom_data & a_ss(1) & ","
            pvs_incom_data = pvs_incom_data & a_ss(2) & ","
            pvs_incom_data = pvs_incom_data & a_ss(3)

            pvs_incom_data = pvs_incom_data & vbCrLf
            pvs_Last_data = a_ss(0) & "," & a_ss(1) & "," & a_ss(2) & "," & a_ss(3)
            Console.WriteLine("pvs_Last_data=>>" & pvs_Last_data & "<<")

        End If

    End Sub

    '*******************************************************
    '* Function Name:  set_Gluco_Device_ID                      *
    '*                                                     *
    '* Parameters:                                         *
    '*                                                     *
    '* Comments :                                          *
    '* History :                                           *
    '* 2015.10.06                                          *
    '*******************************************************

    Public Function set_Gluco_Device_ID() As Boolean

        ' Returns False when the meter answers with a &H80 reply that passes the checksum, or when
        ' no &H80 reply comes. Returns True after three replies that fail the checksum or after an
        ' exception.
        Dim j_send() As Byte

        Dim dwNumberOfBytesRead As UInt32 'System.UInt32
        Dim dwNumberOfBytesWritten As UInt32 'System.UInt32

        Dim proType As String
        Dim cdLength As Integer
        Dim pro_Length As Integer

        Dim dev_ID As String
        Dim I As Integer

        Dim retry_cnt As Integer

        Dim WriteBuffer() As Byte 'Array
        Dim ReadBuffer() As Byte 'Array
        Dim reply() As Byte

        ' 66-byte buffers hold a 65-byte report. Index 0 is left at zero, and the frame data
        ' starts at index 1.
        ReDim WriteBuffer(65)
        ReDim ReadBuffer(65)

        dwNumberOfBytesWritten = 0
        dwNumberOfBytesRead = 0


        ReDim j_send(10)

        proType = "&h08"

        cdLength = 8
        dev_ID = pbs_Devcie_ID


        Do

            Try

                ' When checkNewMeter is not 0 nothing is written, and each pass only reads a
                ' reply.
                If checkNewMeter = 0 Then

                    j_send = Protocol_Data(proType, cdLength, dev_ID)

                    pro_Length = Protocol_Data(proType, cdLength, dev_ID).Length

                    ' The frame is sent one byte per 65-byte report, with the byte always placed
                    ' at WriteBuffer(1). A 13-byte frame therefore means 13 WriteFile calls.
                    For I = 0 To (pro_Length - 1)
                        WriteBuffer(1) = j_send(I)

                        WriteFile(WriteHandleToUSBDevice, WriteBuffer, 65, dwNumberOfBytesWritten, IntPtr.Zero)

                        ' CInt rounds half to even, so a 13-byte frame pauses 1 ms after byte
                        ' index 6, and a 12-byte frame after index 6 as well.
                        If I = CInt(pro_Length / 2) Then
                            System.Threading.Thread.Sleep(1)

                        End If

                    Next I

                End If


                ' A failed read skips all reply handling, and the function ends with the default
                ' False.
                If ReadFileManagedBuffer(ReadHandleToUSBDevice, ReadBuffer, 65, dwNumberOfBytesRead, IntPtr.Zero) Then

                    ReDim reply(10)

                    Try

                        ' ReadBuffer(2) is the reply's length field, and length + 5
                        ' bytes from index 1 are copied: a length of 3 copies indexes 1-8. A
                        ' length above 60 reads past the 66-byte buffer, and the exception makes
                        ' the function return True.
                        ReDim reply(ReadBuffer(2) + 4)

                    Catch ex As Exception

                    End Try


                    ' ReadBuffer(1) is copied to reply(0), so the status byte checked next is also
                    ' the first byte passed to Check_checkSum.
                    For I = 1 To ReadBuffer(2) + 5
                        reply(I - 1) = ReadBuffer(I)

                    Next I

                    ' Replies with any other status byte are ignored, which leads to Exit Do and a
                    ' False result.
                    If ReadBuffer(1) = &H80 Then

                        If Check_checkSum(reply) Then

                            ' A reply that fails its checksum (Check_checkSum True) resends the ID,
                            ' and the third such reply returns True.
                            retry_cnt = retry_cnt + 1

                            If retry_cnt >= 3 Then

                                set_Gluco_Device_ID = True

                                Exit Function
                            End If

                            Continue Do

                        Else

                            ' A &H80 reply with a valid checksum means the ID was accepted.
                            set_Gluco_Device_ID = False
                            Exit Function

                        End If

                    End If


                End If

            Catch ex As Exception
                set_Gluco_Device_ID = True
            End Try

            ' This is reached after any exception, which returns True, or after no reply or a
            ' reply that is not &H80, which return False.
            Exit Do

        Loop


    End Function

    '*******************************************************
    '* Function Name:  show_member_Data                    *
    '*                                                     *
    '* Parameters:                                         *
    '*                                                     *
    '* Comments :                                          *
    '* History :                                           *
    '* 2015.10.15                                          *
    '*******************************************************
    Private Sub show_member_Data()

        ' The device's .dba file is trimmed before loading, which then reads the file named by
        ' pbs_Datas(3) into a freshly cleared 5001 × 11 table.
        Call cut_5000_data()

        ReDim pbs_gluc_T_data(5000, 10)
        Call show_Glucose_Data(pbs_StartPath + "\Data\" + pbs_Datas(3) + ".dba")

        ' These flags are set before the form is shown, so Form_meals can read them while it
        ' loads.
        pbb_Conn_Device_flag = True
        pbb_Member_page_flag = True


        Form_meals.Show()


    End Sub
    '*******************************************************
    '* Function Name:  check_member                        *
    '*                                                     *
    '* Parameters:                                         *
    '*                                                     *
    '* Comments :                                          *
    '* History :                                           *
    '* 2015.10.16                                          *
    '*******************************************************
    Private Sub Check_Member()

        ' check_DeviceID_in_DB returning True takes the join path. Otherwise the member's page
        ' data is loaded and frm_Name is shown.
        Console.WriteLine("Check_Member()....................")

        If check_DeviceID_in_DB() Then
            Console.WriteLine("check_DeviceID_in_DB() 새회원....................")

            Call Join_Members()

        Else
            Console.WriteLine("check_DeviceID_in_DB() 구회원....................")
            Call get_memPage_Data()
            Dim frm_Member_known As frm_Name = New frm_Name
            frm_Member_known.Show()

        End If

        ' Runs on both paths. Because frm_Name is shown modeless, this runs right after the form
        ' opens, not after it closes.
        Call process_Cancel()

    End Sub
    '*******************************************************
    '* Function Name:  cut_5000_data      *
    '*                                                     *
    '* Parameters:                                         *
    '*                                                     *
    '* Comments :                                          *
    '* History :                                           *
    '* 2015.10.20                                          *
    '*******************************************************
    Private Sub cut_5000_data()

        ' Rewrites the device's .dba file to hold at most 5000 non-blank lines. A TextBox is used
        ' only to split the text into lines.
        Dim i As Integer
        Dim new_5000_Str As String = ""
        Dim Str_Full As String = ""

        Dim temp As TextBox = New TextBox

        Try

            ' Any failure here or below, such as a missing file, is swallowed and leaves the file
            ' as it was.
            Str_Full = My.Computer.FileSystem.ReadAllText(pbs_StartPath + "\Data\" + pbs_Devcie_ID + ".dba", System.Text.Encoding.UTF8)

            temp.Text = Str_Full

            If temp.Lines.Length >= 5001 Then

                For i = 0 To 4999
                    If temp.Lines(i) = "" Then

                    Else
                        new_5000_Str = new_5000_Str & temp.Lines(i) & vbCrLf

                    End If


                Next

            Else

                ' A final empty line (text ending in a line break) causes a rebuild that drops
                ' every blank line and ends each kept line with CRLF.
                If temp.Lines(temp.Lines.Length - 1) = "" Then

                    For i = 0 To temp.Lines.Length - 1
                        If temp.Lines(i) = "" Then
                            Continue For
                        End If

                        new_5000_Str = new_5000_Str & temp.Lines(i) & vbCrLf

                    Next
                Else

                    ' A file under 5001 lines whose last line has text is written back unchanged.
                    new_5000_Str = Str_Full

                End If

            End If

            ' Overwrites the file (append is False) in UTF-8, in every case that reached this
            ' point.
            My.Computer.FileSystem.WriteAllText(pbs_StartPath + "\Data\" + pbs_Devcie_ID + ".dba", new_5000_Str, False, System.Text.Encoding.UTF8)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Splits a six-byte record into fields by turning byte pairs into 16-character bit strings and
    ''' taking fixed substrings. Each substring is read through CLng and Bin_Hex_CV, and the result
    ''' is stored as text in row n of pvs_Date_cells.
    ''' </summary>
    Private Sub Hex_bin_data_Div(ByVal b() As Byte, ByVal n As Integer)

        Dim one_byte As Byte
        Dim bit_str, event_code As String

        ' A byte below &H10 has a one-digit Hex, so "0000" is prefixed to keep eight bits per
        ' byte. The substring offsets below depend on each pair making exactly 16 characters.
        one_byte = b(0)

        If Hex(one_byte).Length <= 1 Then
            bit_str = "0000" & Hex_bin_CV(Hex(one_byte))

        Else
            bit_str = Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

        End If


        one_byte = b(1)

        If Hex(one_byte).Length <= 1 Then
            bit_str = bit_str & "0000" & Hex_bin_CV(Hex(one_byte))

        Else
            bit_str = bit_str & Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

        End If

        ' Bits 0-6 give the year after 2000, bits 7-10 the month and bits 11-15 the day. Bytes
        ' &H2E &HB1 give 0010111 0101 10001, which is 2023, month 5, day 17.
        pvs_Date_cells(n, 0) = Bin_Hex_CV(CLng(bit_str.Substring(0, 7))) + 2000
        pvs_Date_cells(n, 1) = Bin_Hex_CV(CLng(bit_str.Substring(7, 4)))
        pvs_Date_cells(n, 2) = Bin_Hex_CV(CLng(bit_str.Substring(11, 5)))

        If pbs_AGM_Model = "3000" Then

            one_byte = b(2)
            If Hex(one_byte).Length <= 1 Then
                bit_str = "0000" & Hex_bin_CV(Hex(one_byte))

            Else
                bit_str = Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

            End If

            one_byte = b(3)

            If Hex(one_byte).Length <= 1 Then
                bit_str = bit_str & "0000" & Hex_bin_CV(Hex(one_byte))

            Else
                bit_str = bit_str & Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

            End If


            ' For model 3000, bytes 2-3 &H00 &H78 give 000000 and 0001111000, so column 3 is 0 and
            ' the result is 120.
            pvs_Date_cells(n, 3) = Bin_Hex_CV(CLng(bit_str.Substring(0, 6)))
            pvs_Date_cells(n, 4) = Bin_Hex_CV(CLng(bit_str.Substring(6, 10)))

        ElseIf pbs_AGM_Model = "4000" Or pbs_AGM_Model = "513" Then

            one_byte = b(2)
            If Hex(one_byte).Length <= 1 Then
                bit_str = "0000" & Hex_bin_CV(Hex(one_byte))

            Else
                bit_str = Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

            End If

            one_byte = b(3)

            If Hex(one_byte).Length <= 1 Then
                bit_str = bit_str & "0000" & Hex_bin_CV(Hex(one_byte))

            Else
                bit_str = bit_str & Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

            End If


            ' Models 4000 and 513 take 5 bits for column 3 and skip bit 5, where model 3000 takes 6 bits.
            ' All three take the last 10 bits (0-1023) for column 4.
            pvs_Date_cells(n, 3) = Bin_Hex_CV(CLng(bit_str.Substring(0, 5)))
            pvs_Date_cells(n, 4) = Bin_Hex_CV(CLng(bit_str.Substring(6, 10)))

        End If

        ' Bytes 4 and 5 are joined into a new 16-bit string, replacing the one used for bytes 2
        ' and 3.
        one_byte = b(4)

        If Hex(one_byte).Length <= 1 Then
            bit_str = "0000" & Hex_bin_CV(Hex(one_byte))

        Else
            bit_str = Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

        End If


        one_byte = b(5)

        If Hex(one_byte).Length <= 1 Then
            bit_str = bit_str & "0000" & Hex_bin_CV(Hex(one_byte))

        Else
            bit_str = bit_str & Hex_bin_CV(Hex(one_byte).Substring(0, 1)) & Hex_bin_CV(Hex(one_byte).Substring(1, 1))

        End If


        ' In bytes 4 and 5, bits 5-9 give the hour (0-31) and bits 10-15 the minute (0-63) for
        ' all three models; bits 0-4 differ by model.
        If pbs_AGM_Model = "3000" Then

            event_code = 0

            ' Model 3000 stores the event as a single set bit among bits 0-4. Value 8 (01000) maps
            ' to 1, value 16 to 6, and 0 or more than one set bit maps to 0.
            Select Case Bin_Hex_CV(CLng(bit_str.Substring(0, 5)))

                Case 0
                    event_code = 0
                Case 1
                    event_code = 5
                Case 2
                    event_code = 4
                Case 4
                    event_code = 3
                Case 8
                    event_code = 1
                Case 16
                    event_code = 6
                Case Else
                    event_code = 0

            End Select

            pvs_Date_cells(n, 5) = event_code
            pvs_Date_cells(n, 6) = Bin_Hex_CV(CLng(bit_str.Substring(5, 5)))
            pvs_Date_cells(n, 7) = Bin_Hex_CV(CLng(bit_str.Substring(10, 6)))

        ElseIf pbs_AGM_Model = "4000" Or pbs_AGM_Model = "513" Then


            event_code = 0

            ' Models 4000 and 513 store the event directly in bits 0-1, so values 0 to 3 pass
            ' through unchanged.
            Select Case Bin_Hex_CV(CLng(bit_str.Substring(0, 2)))

                Case 0
                    event_code = 0
                Case 1
                    event_code = 1
                Case 2
                    event_code = 2
                Case 3
                    event_code = 3

                Case Else
                    event_code = 0

            End Select

            pvs_Date_cells(n, 5) = event_code
            pvs_Date_cells(n, 6) = Bin_Hex_CV(CLng(bit_str.Substring(5, 5)))
            pvs_Date_cells(n, 7) = Bin_Hex_CV(CLng(bit_str.Substring(10, 6)))


            ' Bits 2-4 carry the user number (0-7) that Append_data compares with pbs_UserID. Only
            ' the 4000 and 513 models set column 8.
            pvs_Date_cells(n, 8) = Bin_Hex_CV(CLng(bit_str.Substring(2, 3)))


        End If


    End Sub


End Class
