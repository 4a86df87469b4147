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

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        pvi_Serise_Num = 10
        Call Change_Show_Date()
        Call Change_Report_View()
        Call Show_chart()
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        pvi_Serise_Num = 11
        Call Change_Show_Date()
        Call Change_Report_View()
        Call show_Chart2()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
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

    Private Sub DTP_Lower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP_Lower.ValueChanged
        Timer1.Start()
    End Sub

    Private Sub DTP_Upper_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP_Upper.ValueChanged
        Timer1.Start()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Any other step value keeps the window open, and the check runs again on the next tick.
        If pvi_cnt_Step = 1 Then Me.Close()
    End Sub

    ''' <summary>
    ''' The charts' pictures by name ("Chart1", "Chart2", "Chart3", "Chart3_1"), kept by print_chart;
    ''' the printed report draws "Chart1" and "Chart2".
    ''' </summary>
    Public pvimg_Chart As New Dictionary(Of String, Image)

    Private Sub Form_Line_chart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Main_Load()
    End Sub

    ''' <summary>
    ''' Fills the screen for the current member: name, texts, the period (Cmb_Date_Inter from
    ''' pbs_Datas(5) sets the pickers), the statistics and the trend chart.
    ''' </summary>
    Public Sub Main_Load()
        ' Texts of the chosen language, in the order of vl_label below, then male and female; the
        ' period choices are those of the member settings (Form_infor), in the same order.
        Dim vs_txt() As String
        If pbs_Language = "Korean" Then
            vs_txt = {"표", "차트", "인쇄", "정보", "수동입력", "요약", "기간", "통계", "보고서", "관리자", "도움말", "종료", "당뇨 관리 소프트웨어", "검사추이", "목표 성과도", "통계", "목표치 이상", "목표치", "저혈당", "남자", "여자"}
        ElseIf pbs_Language = "Spanish" Then
            vs_txt = {"Tabla", "Gráfico", "Imprimir", "Información", "Manual", "Resumen", "Período", "Estadística", "Reporte", "Admin", "Ayuda", "Salir", "Diabetes Software de Gestión", "Tendencia de pruebas", "Rango objetivo", "Estadística", "Sobre el objetivo", "Valor objetivo", "Hipoglucemia", "Hombre", "Mujer"}
        ElseIf pbs_Language = "Chinese" Then
            vs_txt = {"表格", "图表", "打印", "信息", "手动输入", "摘要", "期间", "统计", "报告", "管理员", "帮助", "退出", "糖尿病管理软件", "检查趋势", "目标范围", "统计", "高于目标值", "目标值", "低血糖", "男", "女"}
        ElseIf pbs_Language = "Deutsch" Then
            vs_txt = {"Tabelle", "Diagramm", "Drucken", "Information", "Manuell", "Übersicht", "Zeitraum", "Statistik", "Bericht", "Verwalter", "Hilfe", "Ausfahrt", "Diabetes-Management-Software", "Trend", "Zielbereich", "Statistik", "Über dem Zielwert", "Zielvorgabe", "niedrige Blut -Glykose", "männlich", "weiblich"}
        ElseIf pbs_Language = "French" Then
            vs_txt = {"Tableau", "Graphique", "Imprimer", "Information", "Manuel", "Résumé", "Période", "Statistiques", "Rapportez", "Admin", "Aide", "Sortir", "Logiciel de gestion du diabète", "Bilan d’analyse", "Plage cible", "Statistiques", "Au-dessus de l’objectif", "Objectif", "Hypoglycémie", "Homme", "Femme"}
        ElseIf pbs_Language = "Portuguese" Then
            vs_txt = {"Tabela", "Gráfico", "Imprimir", "Informação", "Manual", "Resumo", "Período", "Estatística", "Relatório", "Admin", "ajuda", "saída", "Diabetes software de gestão", "Progresso da inspeção", "Faixa alvo", "Estatística", "Acima da meta", "Meta", "Hipoglicemia", "Masculino", "Feminino"}
        ElseIf pbs_Language = "Polish" Then
            vs_txt = {"Tabela", "Wykres", "Drukuj", "Informacje", "Ręcznie", "Podsumowanie", "Okres", "Statystyka", "Raport", "Administrator", "pomoc", "Wyjście", "Oprogramowanie do postępowania w cukrzycy", "Trend", "Zakres docelowy", "Statystyka", "Powyżej zakresu", "Zakres docelowy", "Hipoglikemia", "Mężczyzna", "Kobieta"}
        ElseIf pbs_Language = "Italian" Then
            vs_txt = {"Tabella", "Grafico", "Stampa", "Informazioni", "Manuale", "Riepilogo", "Periodo", "Statistiche", "Rapporto", "Ammin", "aiuto", "uscita", "Software di gestione del diabete", "Tendenza", "Intervallo obiettivo", "Statistiche", "Sopra l’obiettivo", "Obiettivo", "Ipoglicemia", "Maschio", "Femmina"}
        ElseIf pbs_Language = "Malaysian" Then
            vs_txt = {"Jadual", "Carta", "Cetak", "Maklumat", "Manual", "Ringkasan", "Tempoh", "Statistik", "Laporan", "Pentadbir", "Bantuan", "Keluar", "Perisian Pengurusan Diabetes", "Trend", "Julat sasaran", "Statistik", "Atas sasaran", "Sasaran", "Gula darah yang rendah", "Lelaki", "Perempuan"}
        Else
            vs_txt = {"Table", "Chart", "Print", "Information", "Manual", "Summary", "Period", "Statistics", "Report", "Admin", "Help", "Exit", "Diabetes Management Software", "Trend", "Target Range", "Stats", "Above target", "Target", "Low blood glucose", "male", "female"}
        End If
        ' CheckBox1 shows the above-target band, CheckBox2 the target band, CheckBox3 the low band.
        Dim vl_label() As Control = {Lab_table, Label_chart, Lab_Pinter, Lab_infor, Lab_manual, Lab_Summ, Label2, Label1, Lab_Report_bt, Lab_admin_bt, Lab_help_bt, Lab_exit_bt, Label_Sub_Title, Button6, Button5, Button4, CheckBox1, CheckBox2, CheckBox3}
        For i As Integer = 0 To vl_label.Length - 1
            vl_label(i).Text = vs_txt(i)
        Next
        Cmb_Date_Inter.Items.Clear()
        Cmb_Date_Inter.Items.AddRange(Period_Names())
        ' The name line as the designer shows it: (name_gender) birth date.
        Lab_Name.Text = "(" & pbs_Datas(0) & "_" & vs_txt(19 + Val(pbs_Datas(1))) & ") " & Format(CDate(pbs_Datas(2)), "yyyy/MM/dd")
        Cmb_Date_Inter.SelectedIndex = CInt(pbs_Datas(5))
        ' The pickers' change started Timer1; the drawing below does its work now.
        Timer1.Stop()

        Call Change_Show_Date()
        Call stati_spread()
        Call Show_chart()
        Timer2.Start()
    End Sub

    ''' <summary>
    ''' The period shown: from DTP_Lower's day to DTP_Upper's day, both included.
    ''' </summary>
    Private Sub Change_Show_Date()
        ReDim pvdate_show_date(1)
        pvdate_show_date(0) = DTP_Lower.Value.Date
        pvdate_show_date(1) = DTP_Upper.Value.Date
    End Sub

    ''' <summary>
    ''' Sets the pickers back from the newest reading by the chosen period; the last choice takes
    ''' every reading. With no readings the pickers stay as they were.
    ''' </summary>
    Private Sub Cmb_Date_Inter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Date_Inter.SelectedIndexChanged
        Set_Period_Pickers(Cmb_Date_Inter.SelectedIndex, DTP_Lower, DTP_Upper)
    End Sub

    ''' <summary>
    ''' Started by a change of the period or of a check box: redraws the statistics and the chart
    ''' last chosen with a button.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Call Change_Show_Date()
        Call Change_Report_View()
        Select Case pvi_Serise_Num
            Case 11
                Call show_Chart2()
            Case 12
                Call show_Chart3()
            Case Else
                Call Show_chart()
        End Select
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, ChkB_3D.CheckedChanged
        Timer1.Start()
    End Sub

    Private Sub Lab_Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_exit_bt.Click, Lab_manual.Click, Lab_admin_bt.Click, Lab_table.Click, Lab_infor.Click, Lab_Report_bt.Click, Lab_Pinter.Click
        If sender Is Lab_exit_bt Then
            Me.Close()
        ElseIf sender Is Lab_Pinter Then
            ' The printed report of the period shown: logbook table, statistics and two charts.
            Form_report_Logbooks.show_log_table(DTP_Lower.Value, DTP_Upper.Value)
        ElseIf sender Is Lab_Report_bt Then
            ' As on the main window: another member is chosen and opens on the meals table.
            Dim find_dlg As Form_Find_Member = New Form_Find_Member()
            If find_dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.Close()
                Form_meals.Show()
            End If
        ElseIf sender Is Lab_table Then
            Me.Close()
            Form_meals.Show()
        ElseIf sender Is Lab_infor Then
            ' The member's own settings, as the member page of Form_infor shows them.
            pbb_Member_page_flag = True
            Form_infor.Show()
        ElseIf sender Is Lab_admin_bt Then
            Form_admin.Show()
        ElseIf sender Is Lab_manual Then
            ' Readings entered by hand are saved to the member's file: read it again and redraw.
            Dim vf_manual As Form_manual = New Form_manual()
            If vf_manual.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call show_Glucose_Data(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba")
                Call Main_Load()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps a picture of the chart as drawn now under the given name, for the printed report.
    ''' </summary>
    Private Sub print_chart(ByVal name As String, ByVal chart As Steema.TeeChart.TChart)
        Dim bmp As New Bitmap(Math.Max(chart.Width, 1), Math.Max(chart.Height, 1))
        chart.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
        pvimg_Chart(name) = bmp
    End Sub

End Class
