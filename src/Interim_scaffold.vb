' TEMPORARY scaffolding so Form_main compiles before the meter (issue 6) and Form_meals (issue 4)
' reach main; delete this file when they land.
Module Interim_scaffold
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)>
    Public Structure DEV_BROADCAST_DEVICEINTERFACE
        Public dbcc_size As Integer
        Public dbcc_devicetype As Integer
        Public dbcc_reserved As Integer
        Public dbcc_classguid As Guid
    End Structure
    Public Function RegisterDeviceNotification(ByVal h As IntPtr, ByVal f As IntPtr, ByVal flags As Integer) As IntPtr
        Return IntPtr.Zero
    End Function
    Public Function CreateFile(ByVal p As String, ByVal a As UInteger, ByVal s As Integer, ByVal sa As IntPtr, ByVal c As Integer, ByVal f As Integer, ByVal t As IntPtr) As Microsoft.Win32.SafeHandles.SafeFileHandle
        Return Nothing
    End Function
    Public Function WriteFile(ByVal h As Microsoft.Win32.SafeHandles.SafeFileHandle, ByVal b() As Byte, ByVal n As Integer, ByRef w As UInteger, ByVal o As IntPtr) As Boolean
        Return False
    End Function
    Public Function ReadFileManagedBuffer(ByVal h As Microsoft.Win32.SafeHandles.SafeFileHandle, ByVal b() As Byte, ByVal n As Integer, ByRef r As UInteger, ByVal o As IntPtr) As Boolean
        Return False
    End Function
    Public Function Protocol_Data(ByVal cmd As String, ByVal flag As Integer, ByVal data As Object) As Byte()
        Return New Byte() {}
    End Function
    Public Function Check_checkSum(ByVal b() As Byte) As Boolean
        Return True
    End Function
End Module
Partial Public Class Form_main
    Private Function CheckIfPresentAndGetUSBDevicePath(ByVal id As String) As Boolean
        Return False
    End Function
    Private Sub Change_Lang_Connect(ByVal i As Integer, ByVal b As Boolean)
    End Sub
    Private Sub Join_GlucoDr_Device(ByVal i As Integer)
    End Sub
    Private Function one_Record_Request(ByVal i As Integer) As Boolean
        Return True
    End Function
    Private Sub Join_Members()
    End Sub
End Class
Public Class frm_connect_USB
    Inherits Form
End Class
Public Class frm_Name
    Inherits Form
End Class
Public Class frm_Prog
    Inherits Form
    Friend ProgressBar1 As New ProgressBar
    Friend LabelProgress2 As New Label
End Class
Public Class Form_meals
    Inherits Form
End Class
