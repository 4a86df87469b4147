''' <summary>
''' Lets the user pick which table and which chart the report uses, and stores both picks in the
''' member row of Form_infor's spreadsheet. On load the captions follow pbs_Language, and for an
''' edited member the saved picks check the matching radio buttons. Every change to any of the six
''' buttons recomputes both picks into pvi_select_Table and pvi_select_Chart, and OK writes them
''' into columns 17 and 18. The table pick is stored as a decimal digit and the chart pick as hex
''' text, and load parses each back the same way.
''' </summary>
Public Class Form_infor_Summary
    ' The report's table (0 meals, 1 logbook, 2 summary) and chart (0 trend, 1 target range,
    ' 2 statistics) that Form_infor saves as the member's fields 17 and 18.
    Public pvi_select_Table As Integer
    Public pvi_select_Chart As Integer

    Private Sub Form_infor_Summary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cnv_Eng_Korea()
        If pbb_Member_page_flag = True Then
            ' Index 0, 1 and 2 of each array is the first, second and third button of its group,
            ' the same numbering RBtn_CheckedChanged uses.
            Dim vr_Table() As RadioButton = {Me.RBtn_Table1, Me.RBtn_Table2, Me.RBtn_Table3}
            Dim vr_Chart() As RadioButton = {Me.RBtn_Chart1, Me.RBtn_Chart2, Me.RBtn_Chart3}
            ' Val reads the leading number of field 17, so "2" checks the third table button. The
            ' result must be 0 to 2 to index the array. Setting Checked raises CheckedChanged,
            ' which copies the loaded choice into the pick fields.
            vr_Table(Val(pbs_Datas(17))).Checked = True
            ' The "&H" prefix makes Val read field 18 as hex, matching the Hex call in
            ' Btn_OK_Click. For example, "2" gives 2 and checks the third chart button.
            vr_Chart(Val("&H" & pbs_Datas(18))).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all six buttons and rebuilds both picks from the current checked states
    ''' rather than from the sender. When one button is unchecked and another checked, whichever
    ''' event comes last leaves both fields matching the screen.
    ''' </summary>
    Private Sub RBtn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn_Table1.CheckedChanged, RBtn_Table2.CheckedChanged, RBtn_Table3.CheckedChanged, RBtn_Chart1.CheckedChanged, RBtn_Chart2.CheckedChanged, RBtn_Chart3.CheckedChanged
        If Me.RBtn_Table2.Checked = True Then
            pvi_select_Table = 1
        ElseIf Me.RBtn_Table3.Checked = True Then
            pvi_select_Table = 2
        Else
            ' The first button is the fallback, so the pick is 0 when Table1 is checked and also
            ' when no table button is checked.
            pvi_select_Table = 0
        End If
        If Me.RBtn_Chart2.Checked = True Then
            pvi_select_Chart = 1
        ElseIf Me.RBtn_Chart3.Checked = True Then
            pvi_select_Chart = 2
        Else
            ' As with the table, Chart1 and the no-selection case both give 0.
            pvi_select_Chart = 0
        End If
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        ' Editing saves Form_infor's member row, so the choices go into that row.
        If pbb_Member_page_flag = True Then
            With Form_infor.FpSpread1.ActiveSheet
                For i As Integer = 0 To .RowCount - 1
                    ' Every row whose column 3 matches is updated, because the loop continues
                    ' after a match.
                    If .Cells(i, 3).Text = pbs_Datas(3) Then
                        ' Assigning the Integer to Text turns it into its decimal string, so 1 is
                        ' stored as "1".
                        .Cells(i, 17).Text = pvi_select_Table
                        ' Hex(2) gives "2", which load turns back into 2 through "&H". For the
                        ' picks 0 to 2, hex and decimal text are identical.
                        .Cells(i, 18).Text = Hex(pvi_select_Chart)
                    End If
                Next
            End With
        End If
        Form_infor.Show()
        Me.Hide()
    End Sub

    Public Sub Cnv_Eng_Korea()
        ' Languages not named in these branches fall through to the English captions in the final
        ' Else.
        If pbs_Language = "Korean" Then
            Me.Text = "보고서"
            Me.GBox_Table.Text = "표"
            Me.RBtn_Table1.Text = "식사별"
            Me.RBtn_Table2.Text = "일지"
            Me.RBtn_Table3.Text = "요약"
            Me.GBox_Chart.Text = "차트"
            Me.RBtn_Chart1.Text = "추이"
            Me.RBtn_Chart2.Text = "목표치"
            Me.RBtn_Chart3.Text = "통계"
            Me.Btn_OK.Text = "확인(&O)"
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "Reporte"
            Me.GBox_Table.Text = "Tabla"
            Me.RBtn_Table1.Text = "Comidas"
            Me.RBtn_Table2.Text = "Diario"
            Me.RBtn_Table3.Text = "Resumen"
            Me.GBox_Chart.Text = "Gráfico"
            Me.RBtn_Chart1.Text = "Tendencia"
            Me.RBtn_Chart2.Text = "Objetivo"
            Me.RBtn_Chart3.Text = "Estadísticas"
            Me.Btn_OK.Text = "&Aceptar"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "报告"
            Me.GBox_Table.Text = "表格"
            Me.RBtn_Table1.Text = "进餐"
            Me.RBtn_Table2.Text = "日志"
            Me.RBtn_Table3.Text = "摘要"
            Me.GBox_Chart.Text = "图表"
            Me.RBtn_Chart1.Text = "趋势"
            Me.RBtn_Chart2.Text = "目标范围"
            Me.RBtn_Chart3.Text = "统计"
            Me.Btn_OK.Text = "确定"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Bericht"
            Me.GBox_Table.Text = "Tabelle"
            Me.RBtn_Table1.Text = "Mahlzeiten"
            Me.RBtn_Table2.Text = "Tagebuch"
            Me.RBtn_Table3.Text = "Zusammenfassung"
            Me.GBox_Chart.Text = "Diagramm"
            Me.RBtn_Chart1.Text = "Trend"
            Me.RBtn_Chart2.Text = "Zielbereich"
            Me.RBtn_Chart3.Text = "Statistik"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Rapportez"
            Me.GBox_Table.Text = "Tableau"
            Me.RBtn_Table1.Text = "Repas"
            Me.RBtn_Table2.Text = "Journal"
            Me.RBtn_Table3.Text = "Résumé"
            Me.GBox_Chart.Text = "Graphique"
            Me.RBtn_Chart1.Text = "Tendance"
            Me.RBtn_Chart2.Text = "Objectif"
            Me.RBtn_Chart3.Text = "Statistiques"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Relatório"
            Me.GBox_Table.Text = "Tabela"
            Me.RBtn_Table1.Text = "Refeições"
            Me.RBtn_Table2.Text = "Diário"
            Me.RBtn_Table3.Text = "Resumo"
            Me.GBox_Chart.Text = "Gráfico"
            Me.RBtn_Chart1.Text = "Tendência"
            Me.RBtn_Chart2.Text = "Meta"
            Me.RBtn_Chart3.Text = "Estatísticas"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "Raport"
            Me.GBox_Table.Text = "Tabela"
            Me.RBtn_Table1.Text = "Posiłki"
            Me.RBtn_Table2.Text = "Dziennik"
            Me.RBtn_Table3.Text = "Podsumowanie"
            Me.GBox_Chart.Text = "Wykres"
            Me.RBtn_Chart1.Text = "Trend"
            Me.RBtn_Chart2.Text = "Zakres docelowy"
            Me.RBtn_Chart3.Text = "Statystyki"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Rapporto"
            Me.GBox_Table.Text = "Tabella"
            Me.RBtn_Table1.Text = "Pasti"
            Me.RBtn_Table2.Text = "Diario"
            Me.RBtn_Table3.Text = "Riepilogo"
            Me.GBox_Chart.Text = "Grafico"
            Me.RBtn_Chart1.Text = "Andamento"
            Me.RBtn_Chart2.Text = "Obiettivo"
            Me.RBtn_Chart3.Text = "Statistiche"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Laporan"
            Me.GBox_Table.Text = "Jadual"
            Me.RBtn_Table1.Text = "Waktu makan"
            Me.RBtn_Table2.Text = "Log"
            Me.RBtn_Table3.Text = "Ringkasan"
            Me.GBox_Chart.Text = "Carta"
            Me.RBtn_Chart1.Text = "Trend"
            Me.RBtn_Chart2.Text = "Julat sasaran"
            Me.RBtn_Chart3.Text = "Statistik"
            Me.Btn_OK.Text = "&OK"
        Else
            Me.Text = "Report"
            Me.GBox_Table.Text = "Table"
            Me.RBtn_Table1.Text = "Meals"
            Me.RBtn_Table2.Text = "Logbook"
            Me.RBtn_Table3.Text = "Summary"
            Me.GBox_Chart.Text = "Chart"
            Me.RBtn_Chart1.Text = "Trend"
            Me.RBtn_Chart2.Text = "Target Range"
            Me.RBtn_Chart3.Text = "Stats"
            Me.Btn_OK.Text = "&OK"
        End If
    End Sub
End Class
