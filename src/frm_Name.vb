''' <summary>
''' Shows the known member whose meter is connected: OK goes on with the download (step 4),
''' Cancel or closing ends the meter's session and drops it (step 0).
''' </summary>
Public Class frm_Name
    Private pvb_ok_flag As Boolean

    Private Sub frm_Name_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lab_Name.Text = pbs_Datas(0)
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click, Btn_Cancel.Click
        pvb_ok_flag = sender Is Btn_OK
        Me.Close()
    End Sub

    Private Sub frm_Name_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If pvb_ok_flag = True Then
            pvi_cnt_Step = 4
        Else
            Form_main.Exit_progres()
            pvi_cnt_Step = 0
        End If
    End Sub

End Class
