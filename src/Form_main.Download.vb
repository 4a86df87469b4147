' Downloads stored readings from a USB meter and merges them into a per-device data file.
' Auto_Dector_Regist_2 does one step of the sequence per call, keyed on pvi_cnt_Step. Step 0
' starts the background worker and step 1 joins the meter through Tm_download. Step 4 either
' resets the clock and closes an empty meter or moves on. Step 5 pulls records one at a time until
' one matches the stored row picked by check_Last_data, then prepends the new lines to the file,
' capped at 5000 lines. set_DateNow_in_device and set_Exit_device exchange 65-byte reports through
' WriteFile and ReadFileManagedBuffer, and their frame layout depends on checkNewMeter.
Imports System
Imports System.Text
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32.SafeHandles


Partial Public Class Form_main
    Inherits Form

    ''' <summary>
    ''' Cells of User_DB.dba, indexed by row and then column, filled by check_DeviceID_in_DB;
    ''' get_memPage_Data reads 20 columns of one row.
    ''' </summary>
    Dim pvs_Line_cells(,) As String
    ''' <summary>
    ''' New CRLF-ended lines for the current pass; after merging it holds the whole text that
    ''' finish_WriteFile writes to the device file.
    ''' </summary>
    Dim pvs_incom_data As String
    ''' <summary>
    ''' Cleared at the start of step 5 and compared after each record with the line rebuilt from
    ''' pvs_Lastdata_Check.
    ''' </summary>
    Dim pvs_Last_data As String
    ''' <summary>
    ''' Fields of the stored row chosen by check_Last_data, which resizes it to 21 slots.
    ''' </summary>
    Dim pvs_Lastdata_Check() As String
    ''' <summary>
    ''' True once records arrive without failure or the stored row is reached; finish_WriteFile
    ''' writes only while it is set.
    ''' </summary>
    Dim pvb_complete_Dw As Boolean
    ''' <summary>
    ''' Row in pvs_Line_cells whose column 3 matched the device ID.
    ''' </summary>
    Dim pvi_User_DB_Row As Integer
    Friend WithEvents BKGW1 As BackgroundWorker

    ''' <summary>
    ''' Runs one step per call and advances pvi_cnt_Step; within this file the counter is only set
    ''' to 0, 2, 5 and 6, and steps 2 and 3 return without action. Any exception ends the call
    ''' silently and leaves the step unchanged.
    ''' </summary>
    Private Sub Auto_Dector_Regist_2()

        Try
            pvb_complete_Dw = False
            Console.WriteLine("pvi_cnt_Step = " & pvi_cnt_Step)
            If pvi_cnt_Step = 0 Then
                ' Starting only when idle avoids the exception RunWorkerAsync raises on a worker
                ' that is already running.
                If (BKGW1.IsBusy <> True) Then
                    BKGW1.RunWorkerAsync()
                End If
            ElseIf pvi_cnt_Step = 1 Then
                ' Moving to step 2 before joining means a repeated call during the join takes the
                ' idle branch instead of joining again.
                pvi_cnt_Step = 2
                frm_connect_USB.Close()
                Tm_download()
            ElseIf pvi_cnt_Step = 2 Then
                Exit Sub
            ElseIf pvi_cnt_Step = 3 Then
                Exit Sub
            ElseIf pvi_cnt_Step = 4 Then
                ' A meter with no stored records only gets its clock set and is closed; the
                ' counter returns to 0 so the next call starts over.
                If pbs_Total_cnt = 0 Then
                    set_DateNow_in_device()
                    set_Exit_device()
                    Thread.Sleep(1000)
                    pvi_cnt_Step = 0
                Else
                    pvi_cnt_Step = 5
                End If


            ElseIf pvi_cnt_Step = 5 Then
                Dim rec_index As Integer

                ' Must run before the loop, because the comparison inside it reads
                ' pvs_Lastdata_Check.
                check_Last_data()   'pvs_Lastdata_Check

                With frm_Prog
                    pvs_incom_data = ""
                    pvs_Last_data = ""


                    .ProgressBar1.Maximum = pbs_Total_cnt
                    .Show()
                    pvb_complete_Dw = False
                    Console.WriteLine("step 5 = " & pbs_Total_cnt)
                    ' Records are requested by index from 0; one_Record_Request returning True
                    ' stops the pass with pvb_complete_Dw False, so nothing is saved.
                    For rec_index = 0 To pbs_Total_cnt - 1
                        .Focus()
                        .LabelProgress2.Text = rec_index & "/" & pbs_Total_cnt
                        .ProgressBar1.Value = rec_index
                        .Update()
                        Thread.Sleep(10)
                        If one_Record_Request(rec_index) Then
                            pvb_complete_Dw = False
                            Console.WriteLine("exit for")
                            Exit_progres()
                            Exit For
                        Else
                            pvb_complete_Dw = True
                        End If
                        If pvs_Last_data = "" Then
                        Else
                            Try
                                Dim chk_date As String
                                Dim chk_line As String
                                chk_date = ""
                                If pvs_Lastdata_Check(0) = "" Then
                                Else
                                    ' The date is rewritten as yyyy-MM-dd to match the first field
                                    ' of a stored line; a value CDate cannot read throws, and the
                                    ' empty Catch skips the comparison for this record.
                                    chk_date = Format(CDate(pvs_Lastdata_Check(0)), "yyyy") & "-" & Format(CDate(pvs_Lastdata_Check(0)), "MM") & "-" & Format(CDate(pvs_Lastdata_Check(0)), "dd")
                                End If

                                chk_line = chk_date & "," & pvs_Lastdata_Check(1) & "," & pvs_Lastdata_Check(2) & "," & pvs_Lastdata_Check(3) & "," & pvs_Lastdata_Check(4)
                                Console.WriteLine("last data check: " & pvs_Last_data)
                                Console.WriteLine("last data check2: " & chk_line)

                                ' Reaching the stored row means the rest is already on disk, so
                                ' its copy is removed from the new data and the pass ends
                                ' complete. Example: if records X, Y and Z arrive and Z matches,
                                ' only the lines for X and Y remain.
                                If pvs_Last_data.Equals(chk_line) Then
                                    pvs_incom_data = pvs_incom_data.Replace(chk_line & vbCrLf, "")
                                    pvb_complete_Dw = True
                                    Exit For
                                Else

                                End If

                            Catch ex As Exception

                            End Try

                        End If

                    Next
                    Console.WriteLine("Next download ")
                    ' On failure, Exit_progres runs here so the meter still gets its clock and
                    ' close commands even though nothing is written.
                    If pvb_complete_Dw = True Then

                    Else 'is not complete
                        pvi_cnt_Step = 6
                        Exit_progres()
                        Exit Sub
                    End If

                    Try
                        Dim temp_last5000_data As String
                        If pvs_incom_data = "" Then
                        Else
                            temp_last5000_data = ""
                            Dim tempDB_data As New TextBox

                            Try
                                ' A missing or unreadable file leaves temp_last5000_data empty, so
                                ' only the new lines are saved.
                                temp_last5000_data = My.Computer.FileSystem.ReadAllText(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba", System.Text.Encoding.UTF8)
                            Catch ex As Exception
                                Console.WriteLine(ex.ToString)
                            End Try

                            Console.WriteLine(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba")
                            ' New lines go first, so the file stays newest-first and the cap below
                            ' drops the oldest lines; the TextBox is used only to split the text
                            ' into Lines.
                            tempDB_data.Text = pvs_incom_data & temp_last5000_data
                            Console.WriteLine(tempDB_data.Text)
                            ' Example: 200 new lines plus a 4900-line file give at least 5100
                            ' entries, so entries 0 to 4999 are kept and the oldest 100 stored
                            ' lines are dropped.
                            If tempDB_data.Lines.Length >= 5001 Then
                                ' The first 5000 lines are kept, without the CRLF after the last.
                                pvs_incom_data = String.Join(vbCrLf, tempDB_data.Lines, 0, 5000)
                            Else
                                ' Below the cap the two texts are joined unchanged, keeping the
                                ' file's own line endings.
                                pvs_incom_data = pvs_incom_data & temp_last5000_data

                            End If
                            pvb_complete_Dw = True
                            ' Write errors from finish_WriteFile are caught just below, and the
                            ' counter still moves to step 6.
                            finish_WriteFile()
                        End If
                    Catch ex As Exception
                        Console.WriteLine(ex.ToString)
                    End Try

                End With
                Console.WriteLine("pvi_cnt_Step ==" & pvi_cnt_Step)
                pvi_cnt_Step = 6
                Console.WriteLine("pvi_cnt_Step ===" & pvi_cnt_Step)

            ElseIf pvi_cnt_Step = 6 Then
                Console.WriteLine("Next sleep")
                ' Exit_progres closes the form and sends the clock and close commands;
                ' show_member_Data then runs before the sequence returns to step 0.
                Exit_progres()
                show_member_Data()
                pvi_cnt_Step = 0
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Joins the meter in mode 0 or 1. The result is False on every path: success leaves through
    ''' Exit Function with the default value, and the inner Catch absorbs errors before the outer
    ''' one could set the flag.
    ''' </summary>
    Public Function Tm_download() As Boolean

        Dim pvb_error_flag As Boolean = False


        Console.WriteLine("Tm_download()")
        pbb_chkDevice_flag = False
        pbb_Member_page_flag = False
        Try
            Try
                ' For the old meter (checkNewMeter = 0) the device ID chooses the join mode. Mode 1
                ' is used when the four hex digits from index 3 are not all zero; mode 0 is used
                ' when they are zero, are not hex, or cannot be read. The new meter always uses
                ' mode 1.
                If checkNewMeter = 0 Then
                    ' Only the character at index 3 is tested here. An ID shorter than 4
                    ' characters throws, and the error is swallowed with no join made.
                    ' Substring(3, 4) needs 7 characters, so a shorter ID, or a non-hex digit
                    ' after index 3, reaches the Catch and mode 0 without setting
                    ' pbb_DvID_Cng_Flag.
                    If IsNumeric("&h" & pbs_Devcie_ID.Substring(3, 1)) Then
                        Try
                            If CInt("&h" & pbs_Devcie_ID.Substring(3, 4)) = 0 Then
                                pbb_DvID_Cng_Flag = False
                                Join_GlucoDr_Device(0)
                            Else
                                pbb_DvID_Cng_Flag = True
                                Join_GlucoDr_Device(1)
                            End If
                        Catch ex As Exception
                            Join_GlucoDr_Device(0)
                        End Try
                    Else
                        pbb_DvID_Cng_Flag = False
                        Join_GlucoDr_Device(0)
                    End If

                Else
                    Console.WriteLine("-------Join_GlucoDr_Device(1): " & pbs_Devcie_ID)
                    pbb_DvID_Cng_Flag = True
                    Join_GlucoDr_Device(1)

                End If
                Exit Function

            Catch ex As Exception

            End Try
        Catch ex As Exception
            pvb_error_flag = True
        End Try
        Return pvb_error_flag

    End Function
    ''' <summary>
    ''' Prepares the progress form the same way step 5 does, but requests no records.
    ''' </summary>
    Private Sub USB_Data_DownLoad2() 'unUse
        With frm_Prog
            pvs_incom_data = ""


            .ProgressBar1.Maximum = pbs_Total_cnt
            .Show()
            pvb_complete_Dw = False
            Me.Update()

        End With
    End Sub
    ''' <summary>
    ''' Closes the form, then sends the clock and close commands, then calls process_Cancel; an
    ''' exception at any point skips the remaining steps silently.
    ''' </summary>
    Friend Sub Exit_progres()
        Try
            frm_Prog.Close()
            frm_Prog.LabelProgress2.Text = "Max"
            set_DateNow_in_device()
            set_Exit_device()
            process_Cancel()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sends the PC's current date and time to the meter and reads its reply. Every path, including
    ''' a failed read, returns False, so callers learn nothing from the result.
    ''' </summary>
    Function set_DateNow_in_device() As Boolean
        Dim WriteBuffer(65) As Byte
        Dim ReadBuffer(65) As Byte
        Dim BytesWritten As UInt32 = 0
        Dim BytesRead As UInt32 = 0
        Dim cmd_frame(10) As Byte
        Dim pvs_cmd As String
        Dim pvi_len_byte As Integer
        Dim pvs_data As String
        Dim pvi_retry_cnt As Integer
        Dim i_for As Integer
        Dim j_for As Integer
        Dim k_for As Integer

        pvs_cmd = "&h04"
        pvi_len_byte = 7
        pvs_data = ""

        pvi_retry_cnt = 0
        ' The command is repeated while replies starting with &H80 fail their checksum, at most
        ' three times. A reply that passes, one not starting with &H80, or no reply ends it.
        Do While 1
            If checkNewMeter = 0 Then
                cmd_frame = Protocol_Data(pvs_cmd, pvi_len_byte, pvs_data)
                Check_checkSum(cmd_frame)
                Console.WriteLine("정상")
                ' Protocol_Data is called again only for the frame length; the bytes sent come
                ' from cmd_frame.
                Dim pvi_length As Integer = Protocol_Data(pvs_cmd, pvi_len_byte, pvs_data).Length

                ' Each frame byte goes in its own 65-byte report at index 1, with index 0 left at
                ' 0. Example: an 11-byte frame gives CInt(11 / 2) = 6, since VB rounds 5.5 to the
                ' even 6, so a 1 ms pause follows the seventh byte.
                For i_for = 0 To pvi_length - 1
                    WriteBuffer(1) = cmd_frame(i_for)
                    WriteFile(WriteHandleToUSBDevice, WriteBuffer, 65, BytesWritten, IntPtr.Zero)
                    If i_for = CInt(pvi_length / 2) Then
                        Thread.Sleep(1)
                    End If

                Next
                Thread.Sleep(2)
            Else
                For k_for = 1 To 65
                    WriteBuffer(k_for) = 0
                Next
                WriteBuffer(0) = &H0


                ' New-meter frame: marker &H80, payload length 7, its complement 255 - 7 = 248,
                ' command &H02, then six clock bytes; subtracting 2000 keeps the year within one
                ' byte.
                WriteBuffer(1) = &H80
                WriteBuffer(2) = &H7
                WriteBuffer(3) = 255 - WriteBuffer(2)
                WriteBuffer(4) = &H2
                WriteBuffer(5) = Now.Year - 2000
                WriteBuffer(6) = Now.Month
                WriteBuffer(7) = Now.Day
                WriteBuffer(8) = Now.Hour
                WriteBuffer(9) = Now.Minute
                WriteBuffer(10) = Now.Second
                WriteFile(WriteHandleToUSBDevice, WriteBuffer, 65, BytesWritten, IntPtr.Zero)

            End If

            If ReadFileManagedBuffer(ReadHandleToUSBDevice, ReadBuffer, 65, BytesRead, IntPtr.Zero) = False Then
                Return False
            End If
            Dim tmp_buff(10) As Byte
            Try
                ' The reply's length byte at index 2 sizes the copy: a length n gives n + 5 bytes,
                ' taken from ReadBuffer(1) through ReadBuffer(n + 5). Example: n = 2 copies
                ' indices 1 to 7.
                tmp_buff = New Byte(ReadBuffer(2) + 4) {}
            Catch ex As Exception

            End Try

            For j_for = 1 To ReadBuffer(2) + 5
                tmp_buff(j_for - 1) = ReadBuffer(j_for)
                Console.Write(Hex(ReadBuffer(j_for)) & " ")
            Next
            Console.WriteLine()
            If ReadBuffer(1) = &H80 Then
                If Check_checkSum(tmp_buff) Then
                    pvi_retry_cnt += 1
                Else
                    ' A reply with a correct checksum ends the clock command with False.
                    Return False
                End If
            Else
                Exit Do
            End If
            ' Three replies in a row that fail the check end the loop without success.
            If pvi_retry_cnt >= 3 Then
                Exit Do
            End If
        Loop

    End Function
    ''' <summary>
    ''' Sends the close command: &amp;h0B with length 1 for the old meter, or command &amp;H06 with
    ''' two zero bytes for the new one. It has no Return statement, so its result is always False.
    ''' </summary>
    Private Function set_Exit_device() As Boolean
        Dim WriteBuffer(65) As Byte
        Dim ReadBuffer(65) As Byte
        Dim BytesWritten As UInt32 = 0
        Dim BytesRead As UInt32 = 0
        Dim cmd_frame(10) As Byte
        Dim pvs_cmd As String
        Dim pvi_len_byte As Integer
        Dim pvs_data As String
        Dim pvi_retry_cnt As Integer
        Dim ii As Integer
        Dim jj As Integer
        Dim kk As Integer

        pvs_cmd = "&h0B"
        pvi_len_byte = &H1
        pvs_data = ""
        pvi_retry_cnt = 0
        Do While 1
            If checkNewMeter = 0 Then
                cmd_frame = Protocol_Data(pvs_cmd, pvi_len_byte, pvs_data)

                ' Unlike the clock command, the bytes go out with no pause partway through.
                For ii = 0 To Protocol_Data(pvs_cmd, pvi_len_byte, pvs_data).Length - 1
                    WriteBuffer(1) = cmd_frame(ii)
                    WriteFile(WriteHandleToUSBDevice, WriteBuffer, 65, BytesWritten, IntPtr.Zero)
                Next
                Thread.Sleep(2)
            Else
                ' Clears all 66 bytes, including report index 0, before building the frame.
                For kk = 0 To 65
                    WriteBuffer(kk) = 0
                Next
                WriteBuffer(0) = &H0
                WriteBuffer(1) = &H80
                WriteBuffer(2) = 2
                ' Complement of the payload length: 255 - 2 = 253.
                WriteBuffer(3) = 255 - WriteBuffer(2)
                WriteBuffer(4) = &H6
                WriteBuffer(5) = 0
                WriteBuffer(6) = 0
                WriteFile(WriteHandleToUSBDevice, WriteBuffer, 65, BytesWritten, IntPtr.Zero)
            End If

            ' A failed read ends the loop without retrying.
            If ReadFileManagedBuffer(ReadHandleToUSBDevice, ReadBuffer, 65, BytesRead, IntPtr.Zero) = False Then
                Exit Do
            End If
            Dim tmp_buff(10) As Byte
            Try
                ' Same length-based copy as in set_DateNow_in_device.
                tmp_buff = New Byte(ReadBuffer(2) + 4) {}
            Catch ex As Exception

            End Try

            For jj = 1 To ReadBuffer(2) + 5
                tmp_buff(jj - 1) = ReadBuffer(jj)
                Console.Write(Hex(ReadBuffer(jj)) & " ")
            Next
            Console.WriteLine("")
            If ReadBuffer(1) = &H80 Then
                ' A reply that fails its checksum repeats the close command, up to three times. A
                ' reply that passes, one not starting with &H80, or no reply ends the loop.
                If Check_checkSum(tmp_buff) Then
                    Console.WriteLine("종료 불량")
                    pvi_retry_cnt += 1
                Else
                    Console.WriteLine("종료 정상")
                    Exit Do
                End If
            Else
                Exit Do
            End If
            If pvi_retry_cnt >= 3 Then
                Exit Do
            End If


        Loop
    End Function
    ''' <summary>
    ''' Scans the device file for the first row whose fifth field is "A" and leaves its fields in
    ''' pvs_Lastdata_Check. If no row qualifies, the array holds the last row read. A shorter row
    ''' keeps the trailing slots of earlier, longer rows. A row with more than 21 fields raises an
    ''' index error, which the outer Catch absorbs, ending the scan.
    ''' </summary>
    Private Sub check_Last_data()
        Try
            Dim i As Integer

            ReDim pvs_Lastdata_Check(20)
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba", System.Text.Encoding.UTF8)
                MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                Dim currentRow As String()
                While Not MyReader.EndOfData
                    ' Resetting i for each row makes every row overwrite the array from slot 0.
                    i = 0
                    Try
                        currentRow = MyReader.ReadFields()
                        Dim currentField As String
                        For Each currentField In currentRow
                            pvs_Lastdata_Check(i) = currentField
                            i += 1
                        Next
                        If pvs_Lastdata_Check(4) = "A" Then
                            Exit Sub
                        End If

                    Catch ex As MalformedLineException
                    End Try

                End While
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Appends the member record pbs_Memb_Datas(0) to User_DB.dba, then appends an empty string to
    ''' the file named by pbs_Memb_Datas(2) and pbs_UserID, which creates it empty if missing.
    ''' Errors are ignored.
    ''' </summary>
    Private Sub save_file_data()
        Console.WriteLine("save_file_data save_file_data save_file_data ===============================")

        Try
            My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", pbs_Memb_Datas(0), True, System.Text.Encoding.UTF8)
            My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\" & pbs_Memb_Datas(2) & pbs_UserID & ".dba", "", True, System.Text.Encoding.UTF8)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies columns 0 to 19 of the matched row into pbs_Datas. It must follow a match by
    ''' check_DeviceID_in_DB, since pbs_Datas(3), the matched device ID column, names the data file
    ''' used in step 5.
    ''' </summary>
    Private Sub get_memPage_Data()
        Dim i As Integer
        For i = 0 To 19
            pbs_Datas(i) = pvs_Line_cells(pvi_User_DB_Row, i)
        Next
    End Sub
    ''' <summary>
    ''' Returns False when a row's fourth column equals pbs_Devcie_ID and records that row in
    ''' pvi_User_DB_Row; returns True for an empty file or no match. pvs_Line_cells must already be
    ''' sized for every row and column of the file.
    ''' </summary>
    Private Function check_DeviceID_in_DB() As Boolean
        Try
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(pbs_StartPath & "\Data\User_DB.dba", System.Text.Encoding.UTF8)
                MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                Dim currentRow As String()
                Dim csv_row As Integer
                Dim csv_column As Integer

                If MyReader.EndOfData Then
                    check_DeviceID_in_DB = True
                End If

                While Not MyReader.EndOfData
                    Try
                        currentRow = MyReader.ReadFields()
                        Dim currentField As String
                        For Each currentField In currentRow
                            pvs_Line_cells(csv_row, csv_column) = currentField
                            csv_column += 1
                        Next
                        ' AndAlso keeps rows with fewer than four fields from reading column 3.
                        If csv_column >= 4 AndAlso pvs_Line_cells(csv_row, 3).Equals(pbs_Devcie_ID) Then
                            pvi_User_DB_Row = csv_row
                            Return False
                        Else
                            check_DeviceID_in_DB = True


                        End If
                        If csv_column < 4 Then
                            check_DeviceID_in_DB = True
                        End If
                        ' A malformed line throws inside ReadFields before any field is stored, so
                        ' it does not advance csv_row.
                        csv_row += 1
                        csv_column = 0
                    Catch ex As MalformedLineException
                    End Try

                End While
            End Using
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Only a completed download overwrites the file (append False), after the bar is filled; the
    ''' form closes either way, and a write error reaches the caller.
    ''' </summary>
    Private Sub finish_WriteFile()
        If pvb_complete_Dw Then
            Try
                frm_Prog.ProgressBar1.Value = frm_Prog.ProgressBar1.Maximum
                frm_Prog.Update()
            Catch ex As Exception

            End Try
            My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba", pvs_incom_data, False, System.Text.Encoding.UTF8)
        End If
        frm_Prog.Close()
    End Sub
    ''' <summary>
    ''' Appends four fields as one comma-separated, CRLF-ended line to pvs_incom_data; data_tmp
    ''' needs at least four items.
    ''' </summary>
    Private Sub set_data_txt(ByVal data_tmp() As String)
        pvs_incom_data = pvs_incom_data & data_tmp(0) & ","
        pvs_incom_data = pvs_incom_data & data_tmp(1) & ","
        pvs_incom_data = pvs_incom_data & data_tmp(2) & ","

        pvs_incom_data = pvs_incom_data & data_tmp(3)
        pvs_incom_data = pvs_incom_data & vbCrLf

    End Sub 'unUse
End Class
