''' <summary>
''' Stand-in for the outside print preview dialog (CoolPrintPreviewDialog) that the printed report
''' (Form_report_Logbooks.show_log_table) opens. It hands the work on to WinForms' own
''' PrintPreviewDialog: Document, ShowDialog(owner) and Dispose are the members the caller uses.
''' </summary>
Public Class CoolPrintPreviewDialog
    Inherits System.Windows.Forms.PrintPreviewDialog

    Public Sub New()
        ' A page large enough to read, as the outside dialog opens.
        Me.Size = New Size(820, 700)
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
