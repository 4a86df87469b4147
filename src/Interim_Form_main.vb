' TEMPORARY scaffolding until Form_main joins the build (issue 5); delete then.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form
    Friend WithEvents Tm_Auto_Detector As New System.Windows.Forms.Timer
    Public Sub Cnv_Eng_Korea()
    End Sub
    ' TEMPORARY for Form_infor (branch infor) until the real Form_main.3.vb is in the build.
    Public Function set_Gluco_Device_ID() As Boolean
        Return False
    End Function
End Class
