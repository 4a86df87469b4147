' Main window of the application. It localizes its menu labels and captions from pbs_Language,
' opens write and read handles to one of two USB HID devices, and routes label clicks to the
' report, admin and download windows. At load it prepares the per-user data folder, runs
' HID_Form_Load up to twice and applies the language. HID_Form_Load sets AttachedState and
' AttachedButBroken, which USB_HID_Connect_Check turns into the gate that set_Device_ID needs
' before it writes to the device. The download click starts Tm_Auto_Detector, and both closing the
' form and the exit label end the process through Close_Form.
Option Explicit On

Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Win32.SafeHandles
Imports System.Threading
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lab_Report_bt As System.Windows.Forms.Label
    Friend WithEvents Lab_admin_bt As System.Windows.Forms.Label
    Friend WithEvents Lab_help_bt As System.Windows.Forms.Label
    Friend WithEvents Lab_exit_bt As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tm_Auto_Detector As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lab_Logo As System.Windows.Forms.Label
    Friend WithEvents Lab_usb_bt As System.Windows.Forms.Label

    ' Constants for HID
    Private Const GENERIC_READ As UInteger = &H80000000UL
    Private Const GENERIC_WRITE As UInteger = &H40000000

    ' Values used by the original demo application
    Private checkPid As Integer
    ''' <summary>
    ''' When False, each HID_Form_Load call reads checkPid to pick a device ID and then advances it.
    ''' When True, HID_Form_Load keeps the default ID and leaves checkPid unchanged.
    ''' </summary>
    Private checkPidflag As Boolean
    Private InterfaceClassGuid As System.Guid
    Private AttachedState As Boolean                 ' Is the USB device attached/detached
    Private AttachedButBroken As Boolean             ' Is it attached but not working?
    ''' <summary>
    ''' Both handles are opened by HID_Form_Load on the same DevicePath, one with write access and
    ''' one with read access. set_Device_ID writes its reports through the first and reads the reply
    ''' through the second.
    ''' </summary>
    Private ReadHandleToUSBDevice As Microsoft.Win32.SafeHandles.SafeFileHandle
    Private WriteHandleToUSBDevice As Microsoft.Win32.SafeHandles.SafeFileHandle

    ''' <summary>
    ''' Both CreateFile calls in HID_Form_Load open this path, and only after
    ''' CheckIfPresentAndGetUSBDevicePath returns True.
    ''' </summary>
    Private DevicePath As String
    ''' <summary>
    ''' Shared by all instances of the form, and cleared on each detector tick.
    ''' </summary>
    Private Shared timer_flag As Boolean

    Public Sub Cnv_Eng_Korea()
        Try
            If pbs_Language = "Korean" Then
                Lab_Report_bt.Text = "보고서"
                Lab_admin_bt.Text = "관리자"
                Lab_help_bt.Text = "도움말"
                Lab_exit_bt.Text = "종료"
                Lab_usb_bt.Text = "다운로드"
            ElseIf pbs_Language = "Spanish" Then
                Lab_Report_bt.Text = "Reporte"
                Lab_admin_bt.Text = "Admin"
                Lab_help_bt.Text = "Ayuda"
                Lab_exit_bt.Text = "Salir"
                Lab_usb_bt.Text = "Descargar"
            ElseIf pbs_Language = "Chinese" Then
                Lab_Report_bt.Text = "报告"
                Lab_admin_bt.Text = "管理员"
                Lab_help_bt.Text = "帮助"
                Lab_exit_bt.Text = "退出"
                Lab_usb_bt.Text = "下载"
            ElseIf pbs_Language = "Deutsch" Then
                Lab_Report_bt.Text = "Bericht"
                Lab_admin_bt.Text = "Verwalter"
                Lab_help_bt.Text = "Hilfe"
                Lab_exit_bt.Text = "Ausfahrt"
                Lab_usb_bt.Text = "Herunterladen"
            ElseIf pbs_Language = "French" Then
                Lab_Report_bt.Text = "Rapportez"
                Lab_admin_bt.Text = "Admin"
                Lab_help_bt.Text = "Aide"
                Lab_exit_bt.Text = "Sortir"
                Lab_usb_bt.Text = "Télécharger"
            ElseIf pbs_Language = "Portuguese" Then
                Lab_Report_bt.Text = "Relatório"
                Lab_admin_bt.Text = "Admin"
                Lab_help_bt.Text = "ajuda"
                Lab_exit_bt.Text = "saída"
                Lab_usb_bt.Text = "Transferir"
            ElseIf pbs_Language = "Polish" Then
                Lab_Report_bt.Text = "Raport"
                Lab_admin_bt.Text = "Administrator"
                Lab_help_bt.Text = "pomoc"
                Lab_exit_bt.Text = "Wyjście"
                Lab_usb_bt.Text = "Pobierz"
            ElseIf pbs_Language = "Italian" Then
                Lab_Report_bt.Text = "Rapporto"
                Lab_admin_bt.Text = "Ammin"
                Lab_help_bt.Text = "aiuto"
                Lab_exit_bt.Text = "uscita"
                Lab_usb_bt.Text = "Scarica"
            ElseIf pbs_Language = "Malaysian" Then
                Lab_Report_bt.Text = "Laporan"
                Lab_admin_bt.Text = "Pentadbir"
                Lab_help_bt.Text = "Bantuan"
                Lab_exit_bt.Text = "Keluar"
                Lab_usb_bt.Text = "Muat turun"
            Else
                Lab_Report_bt.Text = "Report"
                Lab_admin_bt.Text = "Admin"
                Lab_help_bt.Text = "Help"
                Lab_exit_bt.Text = "Exit"
                Lab_usb_bt.Text = "Download"
            End If
        Catch ex As Exception

        End Try

        Try
            If pbs_Language = "Korean" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd  All Rights Reserved"
            ElseIf pbs_Language = "Spanish" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd  Todos los derechos reservados"
            ElseIf pbs_Language = "Chinese" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd  保留所有权利"
            ElseIf pbs_Language = "Deutsch" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd Alle Rechte vorbehalten"
            ElseIf pbs_Language = "French" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd  Tous droits réservés"
            ElseIf pbs_Language = "Portuguese" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd  Todos os Direitos Reservados"
            ElseIf pbs_Language = "Polish" Then
                lab_Logo.Text = "2010, Velnonia, Co., Ltd Wszelkie prawa zastrzeżone"
            ElseIf pbs_Language = "Italian" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd Tutti i Diritti Riservati"
            ElseIf pbs_Language = "Malaysian" Then
                lab_Logo.Text = "2010. Velnonia. Co., Ltd Hak cipta terpelihara"
            Else
                lab_Logo.Text = "2010. Velnonia. Co., Ltd  All Rights Reserved"
            End If
        Catch ex As Exception

        End Try
        '-------------------------------------------------- 2013-10-23
        '''' vb 2012 에서 폰트 종류 적용
        '라벨3에서 Label2로 변경함


        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '------------------------
        Try
            ' Label2's font is reset to the default just above, so switching from Korean to
            ' another language drops the Korean face. Only the Korean branch swaps in a different
            ' font.
            If pbs_Language = "Korean" Then
                Label2.Font = New System.Drawing.Font("HY헤드라인M", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                Label2.Text = "당뇨 관리 소프트웨어"
            ElseIf pbs_Language = "Spanish" Then
                Label2.Text = "Diabetes Software de Gestión"
            ElseIf pbs_Language = "Chinese" Then
                Label2.Text = "糖尿病管理软件"
            ElseIf pbs_Language = "Deutsch" Then
                Label2.Text = "Diabetes-Management-Software"
            ElseIf pbs_Language = "French" Then
                Label2.Text = "Logiciel de gestion du diabète"
            ElseIf pbs_Language = "Portuguese" Then
                Label2.Text = "Diabetes software de gestão"
            ElseIf pbs_Language = "Polish" Then
                Label2.Text = "Oprogramowanie do postępowania w cukrzycy"
            ElseIf pbs_Language = "Italian" Then
                Label2.Text = "Software di gestione del diabete"
            ElseIf pbs_Language = "Malaysian" Then
                Label2.Text = "Perisian Pengurusan Diabetes"
            Else
                Label2.Text = "Diabetes Management Software"
            End If
        Catch ex As Exception

        End Try

        Try

            If pbs_Language = "Korean" Then
                ' vbCrLf splits each tagline into two lines inside Label3.
                Label3.Text = "간편하고, 체계적인" & vbCrLf & "정도 관리 솔루션"
            ElseIf pbs_Language = "Spanish" Then
                Label3.Text = "El más conveniente y sistemática" & vbCrLf & "solución de control de calidad"
            ElseIf pbs_Language = "Chinese" Then
                Label3.Text = "最方便的和系统的" & vbCrLf & "质量控制的解决方案"
            ElseIf pbs_Language = "Deutsch" Then
                Label3.Text = "Die bequemste und systematischen" & vbCrLf & "Lösung der Qualitätskontrolle"
            ElseIf pbs_Language = "French" Then
                Label3.Text = "Le plus pratique et systématique" & vbCrLf & "solution de contrôle de la qualité"
            ElseIf pbs_Language = "Portuguese" Then
                Label3.Text = "O mais conveniente e sistemática" & vbCrLf & "solução de controle de qualidade"
            ElseIf pbs_Language = "Polish" Then
                Label3.Text = "Optymalne rozwiązanie w systematycznej" & vbCrLf & "kontroli cukrzycy"
            ElseIf pbs_Language = "Italian" Then
                Label3.Text = "La soluzione di controllo di qualità" & vbCrLf & "più conveniente e sistematica"
            ElseIf pbs_Language = "Malaysian" Then
                Label3.Text = "Penyelesaian kawalan kualiti yang" & vbCrLf & "paling mudah dan sistematik"
            Else
                Label3.Text = "The most convenient and systematic" & vbCrLf & "quality control solution"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Registers the window for device notifications filtered by InterfaceClassGuid, chooses a
    ''' device ID, then looks the device up and opens it. A device that is found and opens with
    ''' error 0 on both handles sets AttachedState. A device that is found but fails either open
    ''' sets AttachedButBroken and closes whichever handle did open. A device that is not found
    ''' clears both flags.
    ''' </summary>
    Private Sub HID_Form_Load()

        ' Let windows tell us about various events
        Dim DevBroadcastDeviceInterface As New DEV_BROADCAST_DEVICEINTERFACE         ' Structure to detect attach/removal notifications
        DevBroadcastDeviceInterface.dbcc_devicetype = 5
        ' The size field is set from the marshalled size of the same structure that is copied into
        ' the unmanaged buffer, so the two always match.
        DevBroadcastDeviceInterface.dbcc_size = Marshal.SizeOf(DevBroadcastDeviceInterface)
        DevBroadcastDeviceInterface.dbcc_reserved = 0
        DevBroadcastDeviceInterface.dbcc_classguid = InterfaceClassGuid
        Dim DevBroadcastDeviceInterfaceBuffer As IntPtr = IntPtr.Zero
        DevBroadcastDeviceInterfaceBuffer = Marshal.AllocHGlobal(Marshal.SizeOf(DevBroadcastDeviceInterface))    ' Make space in memory for the structure
        Marshal.StructureToPtr(DevBroadcastDeviceInterface, DevBroadcastDeviceInterfaceBuffer, False)   ' Copy the structure into the space.
        RegisterDeviceNotification(Me.Handle, DevBroadcastDeviceInterfaceBuffer, 0)
        ' The buffer is released as soon as the call returns, and the notification handle returned
        ' by RegisterDeviceNotification is not kept.
        Marshal.FreeHGlobal(DevBroadcastDeviceInterfaceBuffer)                                          ' Free the memory allocated previously by AllocHGlobal.

        Dim DeviceIDToFind As String
        Console.WriteLine("HID_Form_Load")

        ' This default ID is the one used when checkPidflag is True, because the Select below is
        ' then skipped.
        DeviceIDToFind = "Vid_0483&Pid_5750"
        If checkPidflag = False Then

            Select Case checkPid
                '   원형 NEW430
                Case 0
                    DeviceIDToFind = "Vid_04d8&Pid_003f" '+++++++++++++ Vid_04d8&Pid_003f로 수정 2014-02-27
                    ' checkNewMeter records which of the two IDs was chosen: 0 for the first ID
                    ' and 1 for the second.
                    checkNewMeter = 0
                    '  삼각형 NEW430
                Case 1
                    DeviceIDToFind = "Vid_0483&Pid_5750" '+++++++++++++ Vid_0483&Pid_5750로 수정 2014-02-27
                    checkNewMeter = 1
                Case 2

                    DeviceIDToFind = "Vid_04d8&Pid_003f" '+++++++++++++ Vid_04d8&Pid_003f로 수정 2014-02-27
                    checkNewMeter = 0
                    '  check복수 new430
                Case 3
                    DeviceIDToFind = "Vid_0483&Pid_5750" '+++++++++++++ Vid_0483&Pid_5750로 수정 2014-02-27
                    checkNewMeter = 1
                    checkPid = 0
            End Select

            ' Starting from 0, successive calls run cases 0, 1, 2, 3, 1, 2, 3 and so on. Case 3
            ' zeroes checkPid before this increment, so case 0 runs only on the first call.
            checkPid = checkPid + 1
        End If

        Console.WriteLine("DeviceIDToFind=" + DeviceIDToFind)
        If CheckIfPresentAndGetUSBDevicePath(DeviceIDToFind) Then
            ' It's attached
            ' Now see if it's available by trying to get a file handle to it

            ' Setup the device for read and write
            WriteHandleToUSBDevice = (CreateFile(DevicePath, GENERIC_WRITE, 3, _
            IntPtr.Zero, 3, 0, _
            IntPtr.Zero))
            Dim WriteHandleToDevice_ErrCode As UInteger
            ' The error code is read straight after each CreateFile, before any later call can
            ' replace the last error.
            WriteHandleToDevice_ErrCode = Marshal.GetLastWin32Error()

            ' should also do for read
            ReadHandleToUSBDevice = CreateFile(DevicePath, GENERIC_READ, 3 _
            , IntPtr.Zero, 3, 0, IntPtr.Zero)
            Dim ReadHandleToDevice_ErrCode As UInteger
            ReadHandleToDevice_ErrCode = Marshal.GetLastWin32Error()

            ' Success is judged from the two error codes alone, not from whether the handles are
            ' invalid.
            If (WriteHandleToDevice_ErrCode = 0) And (ReadHandleToDevice_ErrCode = 0) Then
                ' The device is detected, and setup to read
                AttachedState = True
                AttachedButBroken = False
                Change_Lang_Connect(-1, False)
            Else
                ' The device is attached, but broken.
                AttachedState = False
                AttachedButBroken = True
                ' Only a handle whose open reported error 0 is closed here. A failed open leaves
                ' its handle field as CreateFile returned it.
                If WriteHandleToDevice_ErrCode = 0 Then
                    WriteHandleToUSBDevice.Close()
                End If

                If ReadHandleToDevice_ErrCode = 0 Then
                    ReadHandleToUSBDevice.Close()
                End If
            End If
        Else
            ' It's not attached.
            AttachedState = False
            AttachedButBroken = False
        End If
        Console.WriteLine("AttachedState, AttachedButBroken=" + CStr(AttachedState) + ", " + CStr(AttachedButBroken))

    End Sub

    Private Sub Form_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close request is cancelled and handled by Close_Form instead, which ends the
        ' process. The normal form close therefore never completes on its own.
        e.Cancel = 1
        ' Logs the numeric close reason for tracing.
        Console.WriteLine("xxxxxxxxxxxxx " & CInt(e.CloseReason) & ", " & 6)

        Call Close_Form()

    End Sub

    Private Sub Form_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The per-user folder path is set first, so it is already in place when the directory and
        ' file setup calls run.
        pbs_StartPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Velnonia")
        Create_User_Data_Directory()
        Create_User_Data_file()
        ''2019-02-04 LINK-DR 사양 
        HID_Form_Load()
        ' A second attempt runs only when the first attempt found nothing, and not when the device
        ' was broken. With checkPidflag False, the first call looks for the case 0 ID and this
        ' call for the case 1 ID, so both IDs are tried at startup.
        If AttachedState = False And AttachedButBroken = False Then
            HID_Form_Load()
        End If
        Chk_Lanuage()


        Label1.Text = ""

        ' pbi_N_cnt starts at 0 here, and Hide_from later sets it to 1.
        pbi_N_cnt = 0
        Me.Update()
    End Sub

    ''' <summary>
    ''' One handler serves three labels and dispatches on sender. Report opens Form_Find_Member as a
    ''' modal dialog and shows Form_meals only when that dialog returns OK. Admin opens its window
    ''' without blocking. Download starts the detector timer before showing the connect dialog
    ''' modally, so the timer keeps ticking while that dialog is open.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Report_bt.Click, Lab_admin_bt.Click, Lab_usb_bt.Click
        If sender Is Lab_Report_bt Then
            Dim find_dlg As Form_Find_Member = New Form_Find_Member()
            If find_dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Console.WriteLine("xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx")
                Console.WriteLine("xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx FormMeal.show")
                Form_meals.Show()
            End If
        ElseIf sender Is Lab_admin_bt Then
            Form_admin.Show()
        ElseIf sender Is Lab_usb_bt Then
            Console.WriteLine("-------------------------->> ")
            Tm_Auto_Detector.Start()
            frm_connect_USB.ShowDialog()
        End If
    End Sub

    Private Sub Lab_Report_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lab_Report_bt.MouseDown, Lab_admin_bt.MouseDown, Lab_help_bt.MouseDown, Lab_exit_bt.MouseDown, Lab_usb_bt.MouseDown
        ' MouseDown and MouseEnter show the pressed image, which is the _1 variant or usb_on2.
        ' MouseUp and MouseLeave restore the plain image.
        If sender Is Lab_Report_bt Then
            Lab_Report_bt.Image = My.Resources.report_1
        ElseIf sender Is Lab_admin_bt Then
            Lab_admin_bt.Image = My.Resources.manager_1

        ElseIf sender Is Lab_help_bt Then
            Lab_help_bt.Image = My.Resources.help_1

        ElseIf sender Is Lab_exit_bt Then
            Lab_exit_bt.Image = My.Resources.close_1

        ElseIf sender Is Lab_usb_bt Then
            Lab_usb_bt.Image = My.Resources.usb_on2
        End If
    End Sub

    Private Sub Lab_Report_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_Report_bt.MouseEnter, Lab_admin_bt.MouseEnter, Lab_help_bt.MouseEnter, Lab_exit_bt.MouseEnter, Lab_usb_bt.MouseEnter
        ' Uses the same images as MouseDown, so hovering over a label and pressing it look the
        ' same.
        If sender Is Lab_Report_bt Then
            Lab_Report_bt.Image = My.Resources.report_1
        ElseIf sender Is Lab_admin_bt Then
            Lab_admin_bt.Image = My.Resources.manager_1

        ElseIf sender Is Lab_help_bt Then
            Lab_help_bt.Image = My.Resources.help_1

        ElseIf sender Is Lab_exit_bt Then
            Lab_exit_bt.Image = My.Resources.close_1

        ElseIf sender Is Lab_usb_bt Then
            Lab_usb_bt.Image = My.Resources.usb_on2
        End If
    End Sub

    Private Sub Lab_Report_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_Report_bt.MouseLeave, Lab_admin_bt.MouseLeave, Lab_help_bt.MouseLeave, Lab_exit_bt.MouseLeave, Lab_usb_bt.MouseLeave
        ' Restores the resting image that MouseEnter and MouseDown replaced.
        If sender Is Lab_Report_bt Then
            Lab_Report_bt.Image = My.Resources.report
        ElseIf sender Is Lab_admin_bt Then
            Lab_admin_bt.Image = My.Resources.manager

        ElseIf sender Is Lab_help_bt Then
            Lab_help_bt.Image = My.Resources.help

        ElseIf sender Is Lab_exit_bt Then
            Lab_exit_bt.Image = My.Resources.close

        ElseIf sender Is Lab_usb_bt Then
            Lab_usb_bt.Image = My.Resources.usb_on

        End If
    End Sub

    Private Sub Lab_Report_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lab_Report_bt.MouseUp, Lab_admin_bt.MouseUp, Lab_help_bt.MouseUp, Lab_exit_bt.MouseUp, Lab_usb_bt.MouseUp
        ' Same images as MouseLeave, so releasing the button returns the label to its resting
        ' look.
        If sender Is Lab_Report_bt Then
            Lab_Report_bt.Image = My.Resources.report
        ElseIf sender Is Lab_admin_bt Then
            Lab_admin_bt.Image = My.Resources.manager
        ElseIf sender Is Lab_help_bt Then
            Lab_help_bt.Image = My.Resources.help
        ElseIf sender Is Lab_exit_bt Then
            Lab_exit_bt.Image = My.Resources.close
        ElseIf sender Is Lab_usb_bt Then
            Lab_usb_bt.Image = My.Resources.usb_on
        End If
    End Sub

    Sub Close_Form()
        ' Read_Data_kill runs first, before the application starts shutting down. End then stops
        ' the process once the Exit calls return.
        Read_Data_kill()
        GC.Collect()
        Application.ExitThread()
        Application.Exit()
        End
    End Sub


    Private Sub Lab_exit_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_exit_bt.Click
        ' Uses the same shutdown path as closing the window.
        Call Close_Form()
    End Sub

    '   영역 밖에서 종료
    Public Sub Hide_from()
        ' Marks pbi_N_cnt as 1, the counterpart of the 0 set at load, and clears
        ' pbb_chkDevice_flag through process_Cancel.
        pbi_N_cnt = 1
        process_Cancel()
    End Sub

    Private Sub process_Cancel()
        ' Only clears pbb_chkDevice_flag. It does not stop the timer or close the device handles.
        Console.WriteLine("process_Cancel()...")
        pbb_chkDevice_flag = False
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' A middle click quits with the same steps as Close_Form except the final End. Any other
        ' button hides the tray icon and brings the window back to the front.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Console.WriteLine("NotifyIcon1_MouseClick")
            Read_Data_kill()
            GC.Collect()
            Application.ExitThread()
            Application.Exit()
        Else
            NotifyIcon1.Visible = False
            Me.Show()
            Activate()
        End If
    End Sub

    Function USB_HID_Connect_Check() As Boolean
        ' The result is True only when AttachedState is True and AttachedButBroken is False. For
        ' example, AttachedState True with AttachedButBroken True first sets True and is then
        ' overridden to False.
        USB_HID_Connect_Check = False
        If AttachedState = True Then USB_HID_Connect_Check = True
        If AttachedState = False Or AttachedButBroken = True Then
            USB_HID_Connect_Check = False
        End If
        Console.WriteLine("USB_HID_Connect_Check=" + CStr(USB_HID_Connect_Check))
    End Function

    ''' <summary>
    ''' Builds a command packet with Protocol_Data from command &amp;h08, length 8 and the given ID.
    ''' It sends the packet one byte per 65-byte report, with the byte placed at index 1 and index 0
    ''' left at 0. It then reads a single 65-byte reply report and judges it through the &amp;H80
    ''' test and Check_checkSum.
    ''' </summary>
    Function set_Device_ID(ByVal str As String) As Boolean


        ' Returns False only when a reply starting with &H80 passes its checksum. Every other path
        ' ends True, including no device, a failed read, three replies failing the checksum and an
        ' exception.
        Dim Set_pdwData(65) As Byte
        Dim pdw_Read_Data(65) As Byte
        Dim dwWritten As UInteger = 0
        Dim dwRead As UInteger = 0
        Dim pdwus_data(10) As Byte
        Dim pdws_cmd As String = "&h08"
        Dim pdwi_len_byte As Integer = &H8
        Dim pdw_Device_ID As String = str

        Dim i As Integer
        Dim m As Integer
        Dim retry_cnt As Integer = 0
        m = 0
        Do
            Try

                ' This result supplies the bytes that are sent. A second call with the same
                ' arguments below is used only for its length.
                pdwus_data = Protocol_Data(pdws_cmd, pdwi_len_byte, pdw_Device_ID)

                If USB_HID_Connect_Check() = True Then

                    Dim pdw_Len As Integer = Protocol_Data(pdws_cmd, pdwi_len_byte, pdw_Device_ID).Length
                    For i = 0 To pdw_Len - 1

                        Set_pdwData(1) = pdwus_data(i)
                        WriteFile(WriteHandleToUSBDevice, Set_pdwData, 65, dwWritten, IntPtr.Zero)

                        ' CInt rounds halves to even, so the 1 ms pause comes at the middle
                        ' report. For a 9-byte packet CInt(4.5) is 4, so the pause follows the
                        ' fifth report. For an 11-byte packet CInt(5.5) is 6.
                        If i = CInt(pdw_Len / 2) Then
                            System.Threading.Thread.Sleep(1)
                        End If
                    Next

                    ' If the read returns False, control drops to the Exit Do below and the
                    ' function returns True.
                    If ReadFileManagedBuffer(ReadHandleToUSBDevice, pdw_Read_Data, 65, dwRead, IntPtr.Zero) = True Then
                        Dim reply(10) As Byte
                        Dim ex As Exception
                        Try
                            ' Byte 2 of the read report is a length. reply gets indexes 0 to length+4,
                            ' which is length+5 elements, matching report bytes 1 to length+5. For
                            ' example, a length of 3 copies bytes 1 to 8.
                            ReDim reply(pdw_Read_Data(2) + 4)
                        Catch ex
                        End Try
                        ' The copy runs from report byte 1 up to the length in byte 2 plus 5, into
                        ' the array sized just above.
                        For i = 1 To pdw_Read_Data(2) + 5
                            reply((i - 1)) = pdw_Read_Data(i)
                        Next

                        ' Any reply whose first data byte is not &H80 returns True without a
                        ' checksum check.
                        If pdw_Read_Data(1) <> &H80 Then
                            set_Device_ID = True
                            Exit Function
                        End If

                        ' A True result from Check_checkSum is the case that retries. A False
                        ' result is the case that returns False.
                        If Check_checkSum(reply) = True Then

                            ' A failed checksum restarts the loop and sends the whole command again.
                            ' The third failed reply returns True.
                            retry_cnt = retry_cnt + 1
                            If retry_cnt >= 3 Then
                                set_Device_ID = True
                                Exit Function
                            End If
                            Continue Do

                        Else
                            set_Device_ID = False
                            Exit Function
                        End If
                    End If
                Else
                    set_Device_ID = True
                    Exit Function
                End If


            Catch ex As Exception
                Exit Do
            End Try
            ' Without Continue Do, the loop body runs only once. This Exit Do ends every pass that
            ' falls through, such as a failed read.
            Exit Do
        Loop
        set_Device_ID = True

    End Function

    Private Sub Tm_Auto_Detector_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tm_Auto_Detector.Tick
        ' The timer is stopped while this tick's work runs and started again at the end, so a slow
        ' pass does not overlap the next tick.
        Tm_Auto_Detector.Stop()
        Console.WriteLine("Tm_Auto_Detector_Tick()")
        Dim myAsm As Reflection.Assembly = _
    System.Reflection.Assembly.GetExecutingAssembly
        ' GetSetting reads the Visual Basic per-application registry store under the assembly name
        ' and returns "-1" when Num_ck is missing. Only "1" restores the window maximized. Writing
        ' "0" afterwards means the request is honoured once.
        If GetSetting(myAsm.GetName().Name, "Notify", "Num_ck", "-1") = "1" Then
            NotifyIcon1.Visible = False

            Me.WindowState = FormWindowState.Maximized
            Me.Show()
            Activate()
            SaveSetting(myAsm.GetName().Name, "Notify", "Num_ck", "0")
            myAsm = Nothing
        End If

        timer_flag = False
        ' Auto_Dector_Regist_2 is skipped while either of the first two admin flags is set, but
        ' the timer still restarts below.
        If pbb_admin_flag(0) = True Or pbb_admin_flag(1) = True Then
        Else

            Call Auto_Dector_Regist_2()

        End If
        Tm_Auto_Detector.Start()
    End Sub

End Class
