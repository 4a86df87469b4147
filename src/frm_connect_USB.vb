''' <summary>
''' Waits for the meter while Form_main's detector runs; step 1 closes it, and Cancel (or the
''' close box) closes it without a meter.
''' </summary>
Public Class frm_connect_USB

    Private Sub frm_connect_USB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form_main.Change_Lang_Connect(-1, True)
    End Sub

End Class
