' A STAND-IN for the Windows HID API that the program calls (kernel32 CreateFile, WriteFile,
' ReadFile as ReadFileManagedBuffer; user32 RegisterDeviceNotification; the setupapi SetupDi
' enumeration) and for the glucose meter behind it: this machine has neither. The meter is simulated from a plain text
' file named by the environment variable LINKDR20_METER (no variable or no file: no meter):
'
'   Model=3000                  3000, 4000 or 513
'   USB=Vid_04d8&Pid_003f       Vid_04d8&Pid_003f (one byte a report) or Vid_0483&Pid_5750 (whole frame)
'   DeviceID=P000000            the id the program writes (7 characters; "0000" at characters 4-7: none yet)
'   User=0                      the 4000's user (1-7; 0: none)
'   Clock=                      the clock the program sets
'   BadRecord=                  optional: the reply for this record index carries a wrong checksum
'   2026-12-14 08:05,120,1      readings, newest first: date time, result, event[, user]
'
' A frame is &H80, n, 255 - n, n bytes (command then data), then the 16-bit sum of the bytes
' before it, high byte first. The meter answers &H08 (id; with data it first keeps the id),
' &H01 (record i), &H04 / new &H02 (clock) and &H0B / new &H06 (end of session: the meter then
' switches off until its file changes). Changing or removing the file re-plugs or unplugs it.
Namespace HidMeter

    Public Module HidApi

        <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)>
        Public Structure DEV_BROADCAST_DEVICEINTERFACE
            Public dbcc_size As UInteger
            Public dbcc_devicetype As UInteger
            Public dbcc_reserved As UInteger
            Public dbcc_classguid As Guid
            Public dbcc_name As Char
        End Structure

        <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)>
        Public Structure SP_DEVICE_INTERFACE_DATA
            Public cbSize As UInteger
            Public InterfaceClassGuid As Guid
            Public Flags As UInteger
            Public Reserved As IntPtr
        End Structure

        Friend ReadOnly HidGuid As New Guid("4d1e55b2-f16f-11cf-88cb-001111000030")
        Private ReadOnly Sets As New Dictionary(Of IntPtr, List(Of String))
        Private pvi_last_id As Integer = &H4D0000
        Private meter As SimMeter

        Public Function RegisterDeviceNotification(ByVal hRecipient As IntPtr, ByVal NotificationFilter As IntPtr, ByVal Flags As UInteger) As IntPtr
            Dim filter As DEV_BROADCAST_DEVICEINTERFACE = System.Runtime.InteropServices.Marshal.PtrToStructure(NotificationFilter, GetType(DEV_BROADCAST_DEVICEINTERFACE))
            If filter.dbcc_devicetype <> 5 OrElse hRecipient = IntPtr.Zero Then Return IntPtr.Zero
            Return NewHandle()
        End Function

        Public Function SetupDiGetClassDevs(ByRef ClassGuid As Guid, ByVal Enumerator As IntPtr, ByVal hwndParent As IntPtr, ByVal Flags As UInteger) As IntPtr
            Dim paths As New List(Of String)
            If ClassGuid = HidGuid AndAlso Plugged() IsNot Nothing Then paths.Add(meter.DevicePath)
            Dim h As IntPtr = NewHandle()
            SyncLock Sets
                Sets(h) = paths
            End SyncLock
            Return h
        End Function

        Public Function SetupDiEnumDeviceInterfaces(ByVal DeviceInfoSet As IntPtr, ByVal DeviceInfoData As IntPtr, ByRef InterfaceClassGuid As Guid, ByVal MemberIndex As UInteger, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA) As Boolean
            If Not Sets.ContainsKey(DeviceInfoSet) OrElse MemberIndex >= Sets(DeviceInfoSet).Count Then Return Fail(259) ' ERROR_NO_MORE_ITEMS
            DeviceInterfaceData.InterfaceClassGuid = InterfaceClassGuid
            DeviceInterfaceData.Flags = 1
            DeviceInterfaceData.Reserved = New IntPtr(MemberIndex)
            Return Done()
        End Function

        ' Writes the device path as UTF-16 at offset 4 of the caller's SP_DEVICE_INTERFACE_DETAIL_DATA.
        Public Function SetupDiGetDeviceInterfaceDetail(ByVal DeviceInfoSet As IntPtr, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, ByVal DeviceInterfaceDetailData As IntPtr, ByVal DeviceInterfaceDetailDataSize As UInteger, ByRef RequiredSize As UInteger, ByVal DeviceInfoData As IntPtr) As Boolean
            If Not Sets.ContainsKey(DeviceInfoSet) Then Return Fail(6) ' ERROR_INVALID_HANDLE
            Dim path As String = Sets(DeviceInfoSet)(DeviceInterfaceData.Reserved.ToInt32())
            RequiredSize = 4 + (path.Length + 1) * 2
            If DeviceInterfaceDetailData = IntPtr.Zero OrElse DeviceInterfaceDetailDataSize < RequiredSize Then Return Fail(122) ' ERROR_INSUFFICIENT_BUFFER
            Dim chars() As Char = (path & Chr(0)).ToCharArray()
            System.Runtime.InteropServices.Marshal.Copy(chars, 0, IntPtr.Add(DeviceInterfaceDetailData, 4), chars.Length)
            Return Done()
        End Function

        Public Function SetupDiDestroyDeviceInfoList(ByVal DeviceInfoSet As IntPtr) As Boolean
            SyncLock Sets
                Return Sets.Remove(DeviceInfoSet)
            End SyncLock
        End Function

        ' A handle to the meter when the path is its path and it is on; the read and write handles
        ' are told apart by GENERIC_READ. The handles own nothing, so closing them closes nothing.
        Public Function CreateFile(ByVal lpFileName As String, ByVal dwDesiredAccess As UInteger, ByVal dwShareMode As UInteger, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As UInteger, ByVal dwFlagsAndAttributes As UInteger, ByVal hTemplateFile As IntPtr) As Microsoft.Win32.SafeHandles.SafeFileHandle
            If Plugged() Is Nothing OrElse lpFileName <> meter.DevicePath Then
                Fail(2) ' ERROR_FILE_NOT_FOUND
                Return New Microsoft.Win32.SafeHandles.SafeFileHandle(New IntPtr(-1), False)
            End If
            Done()
            Return New Microsoft.Win32.SafeHandles.SafeFileHandle(New IntPtr(meter.Session * 2 + If((dwDesiredAccess And &H80000000UI) <> 0, 1, 0)), False)
        End Function

        Public Function WriteFile(ByVal hFile As Microsoft.Win32.SafeHandles.SafeFileHandle, ByVal lpBuffer As Byte(), ByVal nNumberOfBytesToWrite As UInteger, ByRef lpNumberOfBytesWritten As UInteger, ByVal lpOverlapped As IntPtr) As Boolean
            lpNumberOfBytesWritten = 0
            Dim m As SimMeter = Plugged()
            If m Is Nothing OrElse hFile.IsClosed OrElse hFile.DangerousGetHandle() <> New IntPtr(m.Session * 2) Then Return Fail(1167) ' ERROR_DEVICE_NOT_CONNECTED
            m.Receive(lpBuffer)
            lpNumberOfBytesWritten = nNumberOfBytesToWrite
            Return Done()
        End Function

        ' Hands over the meter's next reply (report id 0, then the frame); False when it has none.
        Public Function ReadFileManagedBuffer(ByVal hFile As Microsoft.Win32.SafeHandles.SafeFileHandle, ByVal lpBuffer As Byte(), ByVal nNumberOfBytesToRead As UInteger, ByRef lpNumberOfBytesRead As UInteger, ByVal lpOverlapped As IntPtr) As Boolean
            lpNumberOfBytesRead = 0
            Dim m As SimMeter = meter
            If m Is Nothing OrElse hFile.IsClosed OrElse hFile.DangerousGetHandle() <> New IntPtr(m.Session * 2 + 1) OrElse m.Replies.Count = 0 Then Return Fail(1167)
            Dim reply() As Byte = m.Replies.Dequeue()
            Array.Clear(lpBuffer, 0, lpBuffer.Length)
            Array.Copy(reply, 0, lpBuffer, 1, reply.Length)
            lpNumberOfBytesRead = nNumberOfBytesToRead
            Return Done()
        End Function

        ' The meter of the file LINKDR20_METER names, loaded anew when the file changed; Nothing
        ' when there is none or it is off.
        Private Function Plugged() As SimMeter
            Dim path As String = Environment.GetEnvironmentVariable("LINKDR20_METER")
            If String.IsNullOrEmpty(path) OrElse Not System.IO.File.Exists(path) Then
                meter = Nothing
                Return Nothing
            End If
            If meter Is Nothing OrElse meter.Path <> path OrElse meter.Stamp <> System.IO.File.GetLastWriteTimeUtc(path) Then
                Dim text As String = System.IO.File.ReadAllText(path)
                If meter Is Nothing OrElse meter.Path <> path OrElse meter.Text <> text Then
                    pvi_last_id += 1
                    meter = New SimMeter(path, text, pvi_last_id)
                End If
                meter.Stamp = System.IO.File.GetLastWriteTimeUtc(path)
            End If
            If meter.Off Then Return Nothing
            Return meter
        End Function

        Private Function NewHandle() As IntPtr
            pvi_last_id += 1
            Return New IntPtr(pvi_last_id * 2)
        End Function

        Private Function Fail(ByVal code As Integer) As Boolean
            SetLastError(code)
            Return False
        End Function

        Private Function Done() As Boolean
            SetLastError(0)
            Return True
        End Function

        ' What Marshal.GetLastWin32Error then reports, as after a Windows call.
        Private Sub SetLastError(ByVal code As Integer)
            GetType(System.Runtime.InteropServices.Marshal).GetMethod("SetLastWin32Error", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, New Object() {code})
        End Sub

    End Module

    ''' <summary>
    ''' The simulated meter: its settings and readings from the file, the frame it is being sent,
    ''' and its replies.
    ''' </summary>
    Friend Class SimMeter
        Public ReadOnly Path As String
        Public Text As String
        Public Stamp As Date
        Public ReadOnly Session As Integer
        Public Off As Boolean
        Public ReadOnly Replies As New Queue(Of Byte())
        Private ReadOnly Lines As List(Of String)
        Private ReadOnly Readings As New List(Of String())
        Private ReadOnly Incoming As New List(Of Byte)

        Public Sub New(ByVal file As String, ByVal content As String, ByVal number As Integer)
            Path = file
            Text = content
            Session = number
            Lines = content.Replace(vbCr, "").Split(CChar(vbLf)).ToList()
            For Each line As String In Lines
                If line.Trim() <> "" AndAlso Not line.StartsWith("#") AndAlso line.IndexOf("=") = -1 Then Readings.Add(line.Split(","c))
            Next
        End Sub

        Private Function Setting(ByVal name As String, ByVal fallback As String) As String
            For Each line As String In Lines
                If line.StartsWith(name & "=") AndAlso line.Length > name.Length + 1 Then Return line.Substring(name.Length + 1).Trim()
            Next
            Return fallback
        End Function

        ' Keeps a value the program wrote, in the file too.
        Private Sub Keep(ByVal name As String, ByVal value As String)
            Dim i As Integer = Lines.FindIndex(Function(l) l.StartsWith(name & "="))
            If i = -1 Then
                Lines.Insert(0, name & "=" & value)
            Else
                Lines(i) = name & "=" & value
            End If
            Text = String.Join(vbLf, Lines)
            System.IO.File.WriteAllText(Path, Text)
            Stamp = System.IO.File.GetLastWriteTimeUtc(Path)
        End Sub

        Public ReadOnly Property Model As Integer
            Get
                Return CInt(Setting("Model", "3000"))
            End Get
        End Property

        Public ReadOnly Property NewMeter As Boolean
            Get
                Return Setting("USB", "").ToLower() = "vid_0483&pid_5750"
            End Get
        End Property

        Public ReadOnly Property DevicePath As String
            Get
                Return "\\?\hid#" & Setting("USB", "Vid_04d8&Pid_003f").ToLower() & "#7&2f1c8a3&0&0000#{" & HidGuid.ToString() & "}"
            End Get
        End Property

        ' A 3000 numbers its readings with one byte, so it keeps 256 at most.
        Private ReadOnly Property Count As Integer
            Get
                Return Math.Min(Readings.Count, If(Model = 3000, 256, 65535))
            End Get
        End Property

        ' One 65-byte report: an old meter takes one frame byte from byte 1, a new one the whole frame.
        Public Sub Receive(ByVal report() As Byte)
            If NewMeter Then
                If report(1) = &H80 AndAlso report(2) + 6 <= report.Length Then Answer(report.Skip(1).Take(report(2) + 5).ToArray())
                Exit Sub
            End If
            If Incoming.Count = 0 AndAlso report(1) <> &H80 Then Exit Sub
            Incoming.Add(report(1))
            If Incoming.Count = 3 AndAlso Incoming(2) <> 255 - Incoming(1) Then Incoming.Clear()
            If Incoming.Count >= 3 AndAlso Incoming.Count = Incoming(1) + 5 Then
                Dim frame() As Byte = Incoming.ToArray()
                Incoming.Clear()
                ' The new meter's clock and end frames carry no sum, so only the old one checks it.
                If Sum(frame, frame.Length - 2) = frame(frame.Length - 2) * 256 + frame(frame.Length - 1) Then Answer(frame)
            End If
        End Sub

        Private Sub Answer(ByVal frame() As Byte)
            Dim cmd As Byte = frame(3)
            Dim data() As Byte = frame.Skip(4).Take(frame(1) - 1).ToArray()
            Dim reply As New List(Of Byte) From {cmd}
            Dim bad As Boolean = False
            If cmd = &H8 Then
                If data.Length > 0 Then Keep("DeviceID", System.Text.Encoding.ASCII.GetString(data).TrimEnd(Chr(0), " "c))
                Dim id() As Byte = System.Text.Encoding.ASCII.GetBytes(Setting("DeviceID", "0000000").PadRight(7, Chr(0)).Substring(0, 7))
                Dim user As Integer = If(Model = 4000, CInt(Setting("User", "0")), 0)
                reply.AddRange(New Byte() {Model >> 8, Model And &HFF, user, Count >> 8, Count And &HFF})
                reply.AddRange(id)
            ElseIf cmd = &H1 Then
                Dim index As Integer = 0
                For Each b As Byte In data
                    index = index * 256 + b
                Next
                If index >= Count Then Exit Sub
                reply.AddRange(data)
                reply.AddRange(Encode(Readings(index)))
                bad = Setting("BadRecord", "") = CStr(index)
            ElseIf cmd = If(NewMeter, &H2, &H4) AndAlso data.Length >= 6 Then
                Keep("Clock", Format(New DateTime(2000 + data(0), data(1), data(2), data(3), data(4), data(5)), "yyyy-MM-dd HH:mm:ss"))
                reply.AddRange(data)
            ElseIf cmd = If(NewMeter, &H6, &HB) Then
                Off = True
            Else
                Exit Sub
            End If
            Dim n As Integer = reply.Count
            reply.InsertRange(0, New Byte() {&H80, n, 255 - n})
            Dim s As Integer = (Sum(reply.ToArray(), reply.Count) + If(bad, 1, 0)) And &HFFFF
            reply.Add(s >> 8)
            reply.Add(s And &HFF)
            Replies.Enqueue(reply.ToArray())
        End Sub

        Private Shared Function Sum(ByVal bytes() As Byte, ByVal length As Integer) As Integer
            Dim s As Integer = 0
            For i As Integer = 0 To length - 1
                s += bytes(i)
            Next
            Return s And &HFFFF
        End Function

        ' A reading as the six bytes the program decodes: year-2000 (7 bits), month (4), day (5);
        ' then 6 bits (a 4000: 5 and a spare one) left 0 and the result (10 bits); then the event
        ' (a 3000: one of five flags; a 4000: 2 bits and the user in 3), hour (5) and minute (6).
        Private Function Encode(ByVal reading() As String) As Byte()
            Dim t As DateTime = DateTime.Parse(reading(0), Globalization.CultureInfo.InvariantCulture)
            Dim result As Integer = CInt(reading(1)) And &H3FF
            Dim ev As Integer = If(reading.Length > 2, CInt(reading(2)), 0)
            Dim mark As Integer
            If Model = 3000 Then
                mark = Array.IndexOf(New Integer() {-1, 5, 4, -1, 3, -1, -1, -1, 1, -1, -1, -1, -1, -1, -1, -1, 6}, ev)
                If mark < 0 Then mark = 0
            Else
                mark = ((ev And 3) << 3) Or (If(reading.Length > 3, CInt(reading(3)), 0) And 7)
            End If
            Dim w0 As Integer = ((t.Year - 2000) << 9) Or (t.Month << 5) Or t.Day
            Dim w2 As Integer = (mark << 11) Or (t.Hour << 6) Or t.Minute
            Return New Byte() {w0 >> 8, w0 And &HFF, result >> 8, result And &HFF, w2 >> 8, w2 And &HFF}
        End Function

    End Class

End Namespace
