Partial Public Class Form_Line_chart
    Inherits System.Windows.Forms.Form

    Friend WithEvents DTP_Upper As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP_Lower As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' The buttons set this to 10, 11 or 12 before drawing, but show_chart_1 and show_chart_2 leave
    ''' it unchanged.
    ''' </summary>
    Private pvi_Serise_Num As Integer

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pvi_Serise_Num = 10
        Call Change_Show_Date()
        Call Change_Report_View()
        Call Show_chart()
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pvi_Serise_Num = 11
        Call Change_Show_Date()
        Call Change_Report_View()
        Call show_Chart2()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pvi_Serise_Num = 12
        Call Change_Show_Date()
        Call Change_Report_View()
        Call show_Chart3()
    End Sub

    Public Sub show_chart_1(ByVal d1 As Date, ByVal d2 As Date)
        ' Assigning a different date here raises ValueChanged, which starts Timer1, so opening the
        ' window with a range also schedules a refresh.
        DTP_Lower.Value = d1
        DTP_Upper.Value = d2
        Call Change_Show_Date()
        Call Change_Report_View()
        Call Show_chart()
    End Sub

    Public Sub show_chart_2(ByVal d1 As Date, ByVal d2 As Date)
        DTP_Lower.Value = d1
        DTP_Upper.Value = d2
        Call Change_Show_Date()
        Call Change_Report_View()
        Call show_Chart2()

    End Sub

    Private Sub DTP_Lower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Start()
    End Sub

    Private Sub DTP_Upper_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Start()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any other step value keeps the window open, and the check runs again on the next tick.
        If pvi_cnt_Step = 1 Then Me.Close()
    End Sub

End Class
