Partial Public Class Form_meals
    Inherits System.Windows.Forms.Form

#Region "변수"
    ' The range that the table and the statistics cover: the dates of DTP_Lower and DTP_Upper.
    Dim pvdate_show_date(1) As Date
    ' Texts of the chosen language: 0 weekday, 1 date, 2 night, 3 before a meal, 4 after a meal,
    ' 5 male, 6 female; the fourteen statistics labels; the culture that names the weekdays.
    Dim pvs_head() As String
    Dim pvs_stati() As String
    Dim pvs_Culture As String
#End Region

    Private Sub Form_meals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer2.Start()
        Main_Load()
    End Sub

    ''' <summary>
    ''' Shows the member in pbs_Datas: texts, name, the range of the member's visit interval
    ''' (pbs_Datas(5)) back from the newest reading, the meals table and the statistics.
    ''' </summary>
    Public Sub Main_Load()
        Cnv_Eng_Korea()
        Lab_Name.Text = "(" & pbs_Datas(0) & "_" & pvs_head(5 + Val(pbs_Datas(1))) & ") " & Format(CDate(pbs_Datas(2)), "yyyy/MM/dd")
        Cmb_Date_Inter.SelectedIndex = CInt(pbs_Datas(5))
        Set_Period_Pickers(Cmb_Date_Inter.SelectedIndex, DTP_Lower, DTP_Upper)
        Timer1.Stop()
        Change_Show_Date()
        show_Table()
        stati_spread()
    End Sub

    Public Sub Cnv_Eng_Korea()
        ' 0 table, 1 chart, 2 print, 3 information, 4 manual, 5 summary, 6 meals, 7 logbook,
        ' 8 period, 9 statistics, 10 report, 11 admin, 12 help, 13 exit, 14 title.
        Dim vs_txt() As String
        If pbs_Language = "Korean" Then
            vs_txt = {"표", "차트", "인쇄", "정보", "수동입력", "요약", "식사별", "일지", "기간", "통계", "보고서", "관리자", "도움말", "종료", "당뇨 관리 소프트웨어"}
            pvs_head = {"요일", "날짜", "야간", "식전", "식후 2시간", "남자", "여자"}
            pvs_stati = {"평균값", "최대값", "최소값", "검사한일수", "검사한회수", "표준편차(%)", "목표치내(%)", "목표치내", "목표치 외", "저혈당 수", "평균 검사 회수", "식전목표치", "식후2시간목표치", "저혈당"}
            pvs_Culture = "ko-KR"
        ElseIf pbs_Language = "Spanish" Then
            vs_txt = {"Tabla", "Gráfico", "Imprimir", "Información", "Manual", "Resumen", "Comidas", "Diario", "Período", "Estadística", "Reporte", "Admin", "Ayuda", "Salir", "Diabetes Software de Gestión"}
            pvs_head = {"Día", "Fecha", "Noche", "Antes de comer", "2 horas después de comer", "Hombre", "Mujer"}
            pvs_stati = {"promedio", "Máximo", "Mínimo", "Días de prueba", "Cantidad de prueba", "Desviación normal(%)", "Dentro del valor objetivo (%)", "Dentro del valor objetivo", "Fuera del valor objetivo", "Valor de hipoglucemia", "Promedio de prueba", "Valor objetivo antes de comer", "Valor objetivo 2 horas después de comer", "Hipoglucemia"}
            pvs_Culture = "es-ES"
        ElseIf pbs_Language = "Chinese" Then
            vs_txt = {"表格", "图表", "打印", "信息", "手动输入", "摘要", "餐次", "日志", "期间", "统计", "报告", "管理员", "帮助", "退出", "糖尿病管理软件"}
            pvs_head = {"星期", "日期", "夜间", "餐前", "餐后2小时", "男", "女"}
            pvs_stati = {"平均值", "最大值", "最小值", "检查天数", "检查次数", "标准偏差(%)", "目标值范围内(%)", "目标值范围内", "目标值范围外", "低血糖指数", "平均检查次数", "餐前目标值", "餐后2小时目标值", "低血糖"}
            pvs_Culture = "zh-CN"
        ElseIf pbs_Language = "Deutsch" Then
            vs_txt = {"Tabelle", "Diagramm", "Drucken", "Information", "Manuell", "Übersicht", "Mahlzeiten", "Tagebuch", "Zeitraum", "Statistik", "Bericht", "Verwalter", "Hilfe", "Ausfahrt", "Diabetes-Management-Software"}
            pvs_head = {"Wochentag", "Datum", "Nacht", "Vor dem Essen", "2 Std. nach dem Essen", "männlich", "weiblich"}
            pvs_stati = {"Durchschnitt", "MAX", "MIN", "Anzahl der Untersuchungstage", "Anzahl der Untersuchung", "Abweichung(%)", "Innerhalb der Zielvorgabe(%)", "Innerhalb der Zielvorgabe", "Ausserhalb der Zielvorgabe", "Anzahl der niedrigen Blut-Glykose", "Durchschnittliche Untersuchungsanzahl ", "Zielvorgabe  vor dem Essen ", "Zielvorgabe nach 2 Stunden von Essen", "niedrige Blut -Glykose "}
            pvs_Culture = "de-DE"
        ElseIf pbs_Language = "French" Then
            vs_txt = {"Tableau", "Graphique", "Imprimer", "Information", "Manuel", "Résumé", "Repas", "Journal", "Période", "Statistiques", "Rapportez", "Admin", "Aide", "Sortir", "Logiciel de gestion du diabète"}
            pvs_head = {"Jour", "Date", "Nuit", "Avant les repas", "2 h après les repas", "Homme", "Femme"}
            pvs_stati = {"Moyenne", "MAX", "MIN", "Nombre de jours testés", "Nombre des tests", "Ecart(%)", "Dans la limite admissible de l’objectif(%)", "Dans la limite admissible de l’objectif", "En dehors de l’objectif", "Taux d'hypoglycémie", "Nombre moyen de tests ", "Objectif à atteindre avant le repas ", "Objectif à atteindre après les 2 heures de repas ", "Hypoglycémie"}
            pvs_Culture = "fr-FR"
        ElseIf pbs_Language = "Portuguese" Then
            vs_txt = {"Tabela", "Gráfico", "Imprimir", "Informação", "Manual", "Resumo", "Refeições", "Diário", "Período", "Estatística", "Relatório", "Admin", "ajuda", "saída", "Diabetes software de gestão"}
            pvs_head = {"Dia", "Data", "Noite", "Antes da refeição", "2 h após a refeição", "Masculino", "Feminino"}
            pvs_stati = {"Média", "MAX", "MIN", "Número de dias desde última inspeção", "Número de Leituras", "Desvio(%)", "Na met(%)", "Na met", "Sem meta", "Número de hipoglicemia", "Número médio de leituras por dia", "Meta antes da refeição", "Meta 2 horas após refeição", "Hipoglicemia"}
            pvs_Culture = "pt-PT"
        ElseIf pbs_Language = "Polish" Then
            vs_txt = {"Tabela", "Wykres", "Drukuj", "Informacje", "Ręcznie", "Podsumowanie", "Posiłki", "Dziennik", "Okres", "Statystyka", "Raport", "Administrator", "pomoc", "Wyjście", "Oprogramowanie do postępowania w cukrzycy"}
            pvs_head = {"Dzień", "Data", "Noc", "Przed posiłkiem", "2 h po posiłku", "Mężczyzna", "Kobieta"}
            pvs_stati = {"Średnia", "Maksimum", "Minimum", "Liczba dni z wykonywanym badaniem", "Liczba odczytów", "Odchylenie  (%)", "Wyniki w zakresie docelowym(%)", "Wyniki w zakresie docelowym", "Poza zakresem docelowym", "Liczba wyników w zakresie hipoglikemii", "Średnia liczba pomiarów dziennie", "Zakres docelowy przed posiłkiem", "Zakres docelowy 2h po posiłku", "Hipoglikemia"}
            pvs_Culture = "pl-PL"
        ElseIf pbs_Language = "Italian" Then
            vs_txt = {"Tabella", "Grafico", "Stampa", "Informazioni", "Manuale", "Riepilogo", "Pasti", "Diario", "Periodo", "Statistiche", "Rapporto", "Ammin", "aiuto", "uscita", "Software di gestione del diabete"}
            pvs_head = {"Giorno", "Data", "Notte", "Prima del pasto", "2 ore dopo il pasto", "Maschio", "Femmina"}
            pvs_stati = {"Media", "MAX", "MIN", "Numero di giorni esaminati ", "Numero diletture", "Deviazione (%)", "Nell’obiettivo(%)", "Nell’obiettivo", "Fuori obiettivo", "Numero di glucosio nel sangue", "Numero medio delle letture giornaliere", "Obiettivo prima del pasto", "Obiettivo 2 ore dopo il pasto", "Ipoglicemia"}
            pvs_Culture = "it-IT"
        ElseIf pbs_Language = "Malaysian" Then
            vs_txt = {"Jadual", "Carta", "Cetak", "Maklumat", "Manual", "Ringkasan", "Makanan", "Log", "Tempoh", "Statistik", "Laporan", "Pentadbir", "Bantuan", "Keluar", "Perisian Pengurusan Diabetes"}
            pvs_head = {"Hari", "Tarikh", "Malam", "Sebelum makan", "2 jam selepas makan", "Lelaki", "Perempuan"}
            pvs_stati = {"Purata", "MAX", "MIN", "Bilangan Test Days", "Bilangan Ujian", "Sisihan(%)", "Dalam sasaran(%)", "Dalam sasaran", "Daripada sasaran", "Jumlah gula dalam darah rendah", "Purata bilangan ujian sehari yang", "Sebelum-makanan sasaran", "2 jam selepas-makan sasaran", "Gula darah yang rendah"}
            pvs_Culture = "ms-MY"
        Else
            vs_txt = {"Table", "Chart", "Print", "Information", "Manual", "Summary", "Meals", "Logbook", "Period", "Statistics", "Report", "Admin", "Help", "Exit", "Diabetes Management Software"}
            pvs_head = {"Weekday", "Date", "Night", "Before a Meal", "2 Hrs After a Meal", "male", "female"}
            pvs_stati = {"Average", "MAX", "MIN", "# of test days", "# of test", "Deviation(%)", "Within target(%)", "Within Target", "Out of target", "# of low blood glucose", "Avg.# of tests per a day", "Before-meals target", "2-hours-after-meals target", "Low blood glucose"}
            pvs_Culture = "en-US"
        End If

        Dim vl_label() As Label = {Lab_table, Label_chart, Lab_Pinter, Lab_infor, Lab_manual, Lab_Summ, Label_bt1, Label_bt2, Label2, Label1, Lab_Report_bt, Lab_admin_bt, Lab_help_bt, Lab_exit_bt, Label_Sub_Title}
        For i As Integer = 0 To vl_label.Length - 1
            vl_label(i).Text = vs_txt(i)
        Next
        Cmb_Date_Inter.Items.Clear()
        Cmb_Date_Inter.Items.AddRange(Period_Names())
    End Sub

#Region "기간"
    Private Sub Change_Show_Date()
        pvdate_show_date(0) = DTP_Lower.Value.Date
        pvdate_show_date(1) = DTP_Upper.Value.Date
    End Sub

    Private Sub Cmb_Date_Inter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Date_Inter.SelectedIndexChanged
        Set_Period_Pickers(Cmb_Date_Inter.SelectedIndex, DTP_Lower, DTP_Upper)
    End Sub

    Private Sub DTP_Lower_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP_Lower.ValueChanged, DTP_Upper.ValueChanged
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stops first so one Start gives one refresh.
        Timer1.Stop()
        Change_Show_Date()
        show_Table()
        Change_Report_View()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' A meter being read (step 1) closes the report.
        If pvi_cnt_Step = 1 Then Me.Close()
    End Sub
#End Region

#Region "식사별 표"
    ''' <summary>
    ''' A reading is shown and counted when its date lies in the range and its event is not the
    ''' one the logbook leaves out: 5 for the 3000 meter, 3 for the others.
    ''' </summary>
    Private Function Is_Listed(ByVal i As Integer) As Boolean
        If pvdate_show_date(0) > CDate(pbs_gluc_T_data(i, 0)) Or pvdate_show_date(1) < CDate(pbs_gluc_T_data(i, 0)) Then Return False
        If CInt(pbs_Datas(19)) = 3000 Then Return Val(pbs_gluc_T_data(i, 2)) <> 5
        Return Val(pbs_gluc_T_data(i, 2)) <> 3
    End Function

    ''' <summary>
    ''' The column of a reading taken at vs_time among the member's meal times (pbs_Datas(11),
    ''' "HH:mm_HH:mm_..."), earliest first: from a meal's time up to two hours after it, the
    ''' meal's "2 Hrs After" column (3 + 2i); later, "Before" the next meal (2 + 2i), or Night
    ''' after the last meal. Readings before the first meal go to its "Before" column (2).
    ''' </summary>
    Function Meal_Column(ByVal vs_time As String) As Integer
        Dim vs_meal() As String = Split(pbs_Datas(11), "_")
        Dim vt_time As TimeSpan = CDate(vs_time).TimeOfDay
        Meal_Column = 2
        For i As Integer = 0 To CInt(pbs_Datas(9)) - 1
            If vt_time >= CDate(vs_meal(i)).TimeOfDay Then
                If vt_time <= CDate(vs_meal(i)).TimeOfDay.Add(TimeSpan.FromHours(2)) Then Meal_Column = 3 + 2 * i Else Meal_Column = 4 + 2 * i
            End If
        Next
    End Function

    ''' <summary>
    ''' A value in mg/dL shown in the member's unit: mg/dL as a whole number, mmol/L
    ''' (pbs_Datas(4) = 1) divided by 18 with two decimals.
    ''' </summary>
    Function Cnv_Unit(ByVal vd_mg As Double) As String
        If Val(pbs_Datas(4)) = 1 Then Return Format(vd_mg / 18, "0.00")
        Return Format(vd_mg, "0")
    End Function

    ''' <summary>
    ''' One row a day with readings in the range, newest first: weekday, date, then before and
    ''' two hours after each of the member's meals (pbs_Datas(9) of them, named in pbs_Datas(10)
    ''' "name/name/..."), then night. Several readings in one cell are listed with commas.
    ''' </summary>
    Public Sub show_Table()
        Dim vi_n As Integer = CInt(pbs_Datas(9))
        Dim vs_name() As String = Split(pbs_Datas(10), "/")
        Dim vs_meal() As String = Split(pbs_Datas(11), "_")
        Dim vdate_day As Date = Nothing
        Dim vi_col As Integer
        With FpSpread1.ActiveSheet
            .RowCount = 0
            .ColumnCount = 2 * vi_n + 3
            .ColumnHeader.Cells(0, 0).Text = pvs_head(0)
            .ColumnHeader.Cells(0, 1).Text = pvs_head(1)
            For i As Integer = 0 To vi_n - 1
                .ColumnHeader.Cells(0, 2 + 2 * i).RowSpan = 1
                .ColumnHeader.Cells(0, 2 + 2 * i).ColumnSpan = 2
                .ColumnHeader.Cells(0, 2 + 2 * i).Text = vs_name(i) & " (" & vs_meal(i) & ")"
                .ColumnHeader.Cells(1, 2 + 2 * i).Text = pvs_head(3)
                .ColumnHeader.Cells(1, 3 + 2 * i).Text = pvs_head(4)
                .Columns(2 + 2 * i).Width = CSng((Panel1.Width - 260) / (2 * vi_n))
                .Columns(3 + 2 * i).Width = .Columns(2 + 2 * i).Width
            Next
            .ColumnHeader.Cells(0, 2 * vi_n + 2).ColumnSpan = 1
            .ColumnHeader.Cells(0, 2 * vi_n + 2).RowSpan = 2
            .ColumnHeader.Cells(0, 2 * vi_n + 2).Text = pvs_head(2)
            .Columns(2 * vi_n + 2).Width = 80

            For i As Integer = 0 To pbs_Last_data_cnt - 1
                If Is_Listed(i) Then
                    ' Readings come newest first, so a new date starts a new row.
                    If CDate(pbs_gluc_T_data(i, 0)) <> vdate_day Then
                        vdate_day = CDate(pbs_gluc_T_data(i, 0))
                        .RowCount += 1
                        .Cells(.RowCount - 1, 0).Text = vdate_day.ToString("dddd", New System.Globalization.CultureInfo(pvs_Culture))
                        .Cells(.RowCount - 1, 1).Text = vdate_day.ToShortDateString
                    End If
                    vi_col = Meal_Column(pbs_gluc_T_data(i, 3))
                    If .Cells(.RowCount - 1, vi_col).Text <> "" Then .Cells(.RowCount - 1, vi_col).Text &= ", "
                    .Cells(.RowCount - 1, vi_col).Text &= Cnv_Unit(CDbl(pbs_gluc_T_data(i, 1)))
                End If
            Next
        End With
    End Sub
#End Region

#Region "통계"
    Private Sub stati_spread()
        With FpSpread2.ActiveSheet
            ' Labels in columns 0, 2 and 4; the figures beside them come from Change_Report_View.
            For i As Integer = 0 To 13
                .Cells(i Mod 5, 2 * (i \ 5)).Text = pvs_stati(i)
            Next
            .Cells(4, 4).Text = ""
            For i As Integer = 0 To 5 Step 2
                .Columns(i).BackColor = System.Drawing.Color.Silver
            Next
        End With
        Change_Report_View()
    End Sub

    ''' <summary>
    ''' The figures of the listed readings, as the sibling reports count them: average, maximum,
    ''' minimum, days, readings; minimum/maximum in %, in-target share and counts within the span
    ''' of both targets (pbs_Total_T), readings at or below the hypo limit (pbs_Datas(16));
    ''' readings a day and the targets. An empty range leaves the figures empty.
    ''' </summary>
    Sub Change_Report_View()
        Dim vd_value, vd_sum, vd_high As Double
        Dim vd_low As Double = 1000
        Dim vi_cnt, vi_in, vi_hypo As Integer
        Dim vi_days As Integer = FpSpread1.ActiveSheet.RowCount

        pbs_Total_T(0) = Math.Min(Val(pbs_Datas(12)), Val(pbs_Datas(14)))
        pbs_Total_T(1) = Math.Max(Val(pbs_Datas(13)), Val(pbs_Datas(15)))
        For i As Integer = 0 To pbs_Last_data_cnt - 1
            If Is_Listed(i) Then
                vd_value = CDbl(pbs_gluc_T_data(i, 1))
                vd_sum += vd_value
                vi_cnt += 1
                If vd_value > vd_high Then vd_high = vd_value
                If vd_value < vd_low Then vd_low = vd_value
                If CDbl(pbs_Total_T(0)) <= vd_value And CDbl(pbs_Total_T(1)) >= vd_value Then vi_in += 1
                If Val(pbs_Datas(16)) >= vd_value Then vi_hypo += 1
            End If
        Next

        With FpSpread2.ActiveSheet
            For i As Integer = 0 To 4
                .Cells(i, 1).Text = ""
                .Cells(i, 3).Text = ""
                .Cells(i, 5).Text = ""
            Next
            If vi_cnt = 0 Then Exit Sub
            .Cells(0, 1).Text = Cnv_Unit(vd_sum / vi_cnt)
            .Cells(1, 1).Text = Cnv_Unit(vd_high)
            .Cells(2, 1).Text = Cnv_Unit(vd_low)
            .Cells(3, 1).Text = vi_days
            .Cells(4, 1).Text = vi_cnt

            .Cells(0, 3).Text = Format(vd_low / vd_high * 100, "0")
            .Cells(1, 3).Text = Format(vi_in / vi_cnt * 100, "0")
            .Cells(2, 3).Text = vi_in
            .Cells(3, 3).Text = vi_cnt - vi_in
            .Cells(4, 3).Text = vi_hypo

            .Cells(0, 5).Text = Format(vi_cnt / vi_days, "0.00")
            .Cells(1, 5).Text = Cnv_Unit(Val(pbs_Datas(12))) & "~" & Cnv_Unit(Val(pbs_Datas(13)))
            .Cells(2, 5).Text = Cnv_Unit(Val(pbs_Datas(14))) & "~" & Cnv_Unit(Val(pbs_Datas(15)))
            .Cells(3, 5).Text = Cnv_Unit(Val(pbs_Datas(16)))
        End With
    End Sub
#End Region

#Region "메뉴"
    Private Sub Lab_Menu_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_chart.MouseEnter, Lab_Pinter.MouseEnter, Lab_infor.MouseEnter, Lab_manual.MouseEnter, Lab_Summ.MouseEnter, Lab_Report_bt.MouseEnter, Lab_admin_bt.MouseEnter, Lab_help_bt.MouseEnter, Lab_exit_bt.MouseEnter, Label_bt2.MouseEnter
        sender.ImageIndex = 0
    End Sub

    Private Sub Lab_Menu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_chart.MouseLeave, Lab_Pinter.MouseLeave, Lab_infor.MouseLeave, Lab_manual.MouseLeave, Lab_Summ.MouseLeave, Lab_Report_bt.MouseLeave, Lab_admin_bt.MouseLeave, Lab_help_bt.MouseLeave, Lab_exit_bt.MouseLeave, Label_bt2.MouseLeave
        sender.ImageIndex = 1
    End Sub

    Private Sub Lab_Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_exit_bt.Click, Lab_manual.Click, Label_chart.Click, Lab_Pinter.Click, Lab_infor.Click, Label_bt2.Click, Lab_admin_bt.Click, Lab_Report_bt.Click
        If sender Is Lab_exit_bt Then
            Me.Close()
        ElseIf sender Is Label_chart Then
            Form_Line_chart.Show()
        ElseIf sender Is Lab_Pinter Then
            Form_report_Logbooks.show_log_table(DTP_Lower.Value, DTP_Upper.Value)
        ElseIf sender Is Lab_infor Then
            ' Form_infor edits the current member and calls Main_Load when it is accepted.
            pbb_Member_page_flag = True
            Form_infor.Show()
        ElseIf sender Is Label_bt2 Then
            Me.Close()
            Form_report_Logbooks.Show()
        ElseIf sender Is Lab_admin_bt Then
            Form_admin.Show()
        ElseIf sender Is Lab_Report_bt Then
            ' As on the main window: another member found and confirmed is shown here.
            If New Form_Find_Member().ShowDialog() = DialogResult.OK Then Main_Load()
        ElseIf sender Is Lab_manual Then
            ' The readings that manual entry saved are read again, as Form_main reads them.
            If New Form_manual().ShowDialog() = DialogResult.OK Then
                ReDim pbs_gluc_T_data(5000, 10)
                show_Glucose_Data(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba")
                Main_Load()
            End If
        End If
    End Sub
#End Region

End Class
