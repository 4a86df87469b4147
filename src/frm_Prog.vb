''' <summary>
''' The download's progress: Form_main's step 5 moves ProgressBar1 and writes "record/total" in
''' LabelProgress2.
''' </summary>
Public Class frm_Prog

End Class
