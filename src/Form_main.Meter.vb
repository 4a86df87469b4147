Partial Public Class Form_main
    Inherits Form

    ' SetupDiGetClassDevs flags: devices present, by interface class.
    Private Const DIGCF_PRESENT As UInteger = &H2
    Private Const DIGCF_DEVICEINTERFACE As UInteger = &H10

    ''' <summary>
    ''' Looks among the HID devices present for one whose path names DeviceIDToFind
    ''' ("Vid_xxxx&amp;Pid_xxxx") and keeps its path in DevicePath.
    ''' </summary>
    Private Function CheckIfPresentAndGetUSBDevicePath(ByVal DeviceIDToFind As String) As Boolean
        Dim InterfaceDataStructure As New SP_DEVICE_INTERFACE_DATA
        Dim InterfaceIndex As UInteger = 0
        Dim RequiredSize As UInteger = 0
        Dim DetailData As IntPtr
        Dim DeviceInfoTable As IntPtr
        Dim Found As Boolean = False

        ' The HID interface class.
        InterfaceClassGuid = New Guid("4d1e55b2-f16f-11cf-88cb-001111000030")
        DeviceInfoTable = SetupDiGetClassDevs(InterfaceClassGuid, IntPtr.Zero, IntPtr.Zero, DIGCF_PRESENT Or DIGCF_DEVICEINTERFACE)
        InterfaceDataStructure.cbSize = Runtime.InteropServices.Marshal.SizeOf(InterfaceDataStructure)
        Do While Found = False AndAlso SetupDiEnumDeviceInterfaces(DeviceInfoTable, IntPtr.Zero, InterfaceClassGuid, InterfaceIndex, InterfaceDataStructure)
            ' The first call asks the size of the path, the second fetches it.
            SetupDiGetDeviceInterfaceDetail(DeviceInfoTable, InterfaceDataStructure, IntPtr.Zero, 0, RequiredSize, IntPtr.Zero)
            DetailData = Runtime.InteropServices.Marshal.AllocHGlobal(CInt(RequiredSize))
            Runtime.InteropServices.Marshal.WriteInt32(DetailData, If(IntPtr.Size = 8, 8, 6))
            If SetupDiGetDeviceInterfaceDetail(DeviceInfoTable, InterfaceDataStructure, DetailData, RequiredSize, RequiredSize, IntPtr.Zero) Then
                DevicePath = Runtime.InteropServices.Marshal.PtrToStringUni(IntPtr.Add(DetailData, 4))
                Found = DevicePath.ToLower().Contains(DeviceIDToFind.ToLower())
            End If
            Runtime.InteropServices.Marshal.FreeHGlobal(DetailData)
            InterfaceIndex += 1
        Loop
        SetupDiDestroyDeviceInfoList(DeviceInfoTable)
        Return Found
    End Function

    ''' <summary>
    ''' Step 0 in the background: finds the meter (HID_Form_Load tries one id a call), reads its
    ''' model, user, number of readings and id, and moves on to step 1.
    ''' </summary>
    Private Sub BKGW1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BKGW1.DoWork
        If USB_HID_Connect_Check() = False Then
            HID_Form_Load()
        End If
        If USB_HID_Connect_Check() = True Then
            If get_Device_Infor() = False Then
                ReDim pvs_Date_cells(pbs_Total_cnt, 8)
                Change_Lang_Connect(pbs_Total_cnt, False)
                pvi_cnt_Step = 1
            Else
                ' The meter is gone (or its session ended): it is looked for again next time.
                AttachedState = False
                WriteHandleToUSBDevice.Close()
                ReadHandleToUSBDevice.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks the meter who it is (&amp;H08 without data). The reply holds the model (2 bytes), the user
    ''' (0: none), the number of readings (2 bytes) and the 7-character id; the user makes the id's
    ''' suffix "-n" as Form_infor and Append_data expect. True when the meter did not answer rightly.
    ''' </summary>
    Private Function get_Device_Infor() As Boolean
        Dim reply() As Byte

        send_Frame(Protocol_Data("&h08", 1, ""))
        reply = read_Frame()
        If reply.Length < 11 OrElse Check_checkSum(reply) OrElse reply(3) <> &H8 Then
            Return True
        End If
        pbs_AGM_Model = CStr(reply(4) * 256 + reply(5))
        If reply(6) = 0 Then
            pbs_UserID = ""
        Else
            pbs_UserID = "-" & reply(6)
        End If
        pbs_Total_cnt = reply(7) * 256 + reply(8)
        pbs_Devcie_ID = System.Text.Encoding.ASCII.GetString(reply, 9, reply(1) - 6).TrimEnd(Chr(0)) & pbs_UserID
        Return False
    End Function

    ''' <summary>
    ''' Sends a frame as the meter takes it: the old one a byte in byte 1 of each report, the new
    ''' one the whole frame from byte 1. Byte 0, the report id, stays 0.
    ''' </summary>
    Private Sub send_Frame(ByVal frame() As Byte)
        Dim WriteBuffer(65) As Byte
        Dim BytesWritten As UInteger = 0

        If checkNewMeter = 0 Then
            For i As Integer = 0 To frame.Length - 1
                WriteBuffer(1) = frame(i)
                WriteFile(WriteHandleToUSBDevice, WriteBuffer, 65, BytesWritten, IntPtr.Zero)
            Next
        Else
            Array.Copy(frame, 0, WriteBuffer, 1, frame.Length)
            WriteFile(WriteHandleToUSBDevice, WriteBuffer, 65, BytesWritten, IntPtr.Zero)
        End If
    End Sub

    ''' <summary>
    ''' The meter's reply frame (length + 5 bytes from byte 1 of the report), empty when none came.
    ''' </summary>
    Private Function read_Frame() As Byte()
        Dim ReadBuffer(65) As Byte
        Dim BytesRead As UInteger = 0

        If ReadFileManagedBuffer(ReadHandleToUSBDevice, ReadBuffer, 65, BytesRead, IntPtr.Zero) = False Then
            Return New Byte() {}
        End If
        Dim reply(ReadBuffer(2) + 4) As Byte
        Array.Copy(ReadBuffer, 1, reply, 0, reply.Length)
        Return reply
    End Function

    ''' <summary>
    ''' Requests record i (&amp;H01 and the index: one byte for the 3000, two for the others). The
    ''' reply repeats the request and then holds the six data bytes, which are decoded and
    ''' appended. After four failed tries the download is stopped with the message; True then.
    ''' </summary>
    Private Function one_Record_Request(ByVal i As Integer) As Boolean
        Dim a_read() As Byte
        Dim data_by(5) As Byte
        Dim pvi_data_at As Integer = 6

        If pbs_AGM_Model = "3000" Then
            pvi_data_at = 5
        End If
        For attempt As Integer = 0 To 3
            send_Frame(Protocol_Data("&h01", pvi_data_at - 3, i))
            a_read = read_Frame()
            If a_read.Length >= pvi_data_at + 8 AndAlso Not Check_checkSum(a_read) Then
                Array.Copy(a_read, pvi_data_at, data_by, 0, 6)
                Hex_bin_data_Div(data_by, i)
                Append_data(i)
                Return False
            End If
        Next

        pvb_Removed_date = True
        Exit_progres()
        Call Msg_Meter_Off()
        Return True
    End Function

    ''' <summary>
    ''' Tells the user, in the chosen language, that the meter stopped answering.
    ''' </summary>
    Private Sub Msg_Meter_Off()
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
            MsgBox("Meter turned off or USB cable unplugged.", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Mode 0: the meter holds no member id yet, so a new member is registered. Mode 1: its id is
    ''' looked up in User_DB.dba (a known member's name, or else registration).
    ''' </summary>
    Private Sub Join_GlucoDr_Device(ByVal mode As Integer)
        If mode = 0 Then
            Call Join_Members()
        Else
            ' One row a line of User_DB.dba, as many columns as pbs_Datas.
            ReDim pvs_Line_cells(My.Computer.FileSystem.ReadAllText(pbs_StartPath & "\Data\User_DB.dba").Split(CChar(vbLf)).Length, pbs_Datas.Length)
            Call Check_Member()
        End If
    End Sub

    ''' <summary>
    ''' A new member: Form_infor registers them with the meter's model, id and user (closing it
    ''' with OK moves to step 4, the download).
    ''' </summary>
    Private Sub Join_Members()
        Form_infor.Show()
    End Sub

    ''' <summary>
    ''' The wait dialog's texts in the chosen language: waiting for the meter, or the meter found
    ''' with its number of readings (-1: not read yet). From the detector's thread it is passed to
    ''' the window's own.
    ''' </summary>
    Public Sub Change_Lang_Connect(ByVal pvi_cnt As Integer, ByVal pvb_wait As Boolean)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of Integer, Boolean)(AddressOf Change_Lang_Connect), pvi_cnt, pvb_wait)
            Exit Sub
        End If
        With frm_connect_USB
            If pbs_Language = "Korean" Then
                .Label1.Text = If(pvb_wait, "측정기를 USB에 연결하고 전원을 켜 주세요.", "측정기가 연결되었습니다.")
                .Btn_Cancel.Text = "취소"
            ElseIf pbs_Language = "Spanish" Then
                .Label1.Text = If(pvb_wait, "Conecte el medidor al puerto USB y enciéndalo.", "Medidor conectado.")
                .Btn_Cancel.Text = "Cancelar"
            ElseIf pbs_Language = "Chinese" Then
                .Label1.Text = If(pvb_wait, "请将测定器连接到USB并打开电源.", "测定器已连接.")
                .Btn_Cancel.Text = "取消"
            ElseIf pbs_Language = "Deutsch" Then
                .Label1.Text = If(pvb_wait, "Messgerät am USB-Anschluss anschließen und einschalten.", "Messgerät verbunden.")
                .Btn_Cancel.Text = "Abbrechen"
            ElseIf pbs_Language = "French" Then
                .Label1.Text = If(pvb_wait, "Connectez le lecteur au port USB et allumez-le.", "Lecteur connecté.")
                .Btn_Cancel.Text = "Annuler"
            ElseIf pbs_Language = "Portuguese" Then
                .Label1.Text = If(pvb_wait, "Conecte o medidor à porta USB e ligue-o.", "Medidor conectado.")
                .Btn_Cancel.Text = "Cancelar"
            ElseIf pbs_Language = "Polish" Then
                .Label1.Text = If(pvb_wait, "Podłącz glukometr do portu USB i włącz go.", "Glukometr podłączony.")
                .Btn_Cancel.Text = "Anuluj"
            ElseIf pbs_Language = "Italian" Then
                .Label1.Text = If(pvb_wait, "Collegare il dispositivo alla porta USB e accenderlo.", "Dispositivo collegato.")
                .Btn_Cancel.Text = "Annulla"
            ElseIf pbs_Language = "Malaysian" Then
                .Label1.Text = If(pvb_wait, "Sambungkan meter ke port USB dan hidupkannya.", "Meter disambungkan.")
                .Btn_Cancel.Text = "Batal"
            Else
                .Label1.Text = If(pvb_wait, "Connect the meter to the USB port and turn it on.", "Meter connected.")
                .Btn_Cancel.Text = "Cancel"
            End If
            If pvi_cnt >= 0 Then
                .Label1.Text = .Label1.Text & " (" & pvi_cnt & ")"
            End If
        End With
    End Sub

End Class
