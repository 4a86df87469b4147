''' <summary>
''' The download's progress: Form_main's step 5 moves ProgressBar1 and writes "record/total" in
''' LabelProgress2.
''' </summary>
Public Class frm_Prog

    ' The download loop does not give the window time to paint, so the count paints itself.
    Private Sub LabelProgress2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProgress2.TextChanged
        LabelProgress2.Update()
    End Sub

End Class
