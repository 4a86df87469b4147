Partial Public Class Form_report_Logbooks
    Inherits System.Windows.Forms.Form

    ' Next logbook row to print and the page being printed; both 0 when a report starts.
    Private pvi_print_row As Integer
    Private pvi_print_page As Integer

    ''' <summary>
    ''' Opened as a window: the texts, then the period of the member's visit interval
    ''' (pbs_Datas(5)); Timer1 fills the logbook and the statistics for it.
    ''' </summary>
    Private Sub Form_report_Logbooks_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cnv_Eng_Korea()
        Cmb_Date_Inter.SelectedIndex = Val(pbs_Datas(5))
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' The period list: the last item takes every reading, the others go back from the newest.
    ''' </summary>
    Private Sub Cmb_Date_Inter_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_Date_Inter.SelectedIndexChanged
        If Cmb_Date_Inter.SelectedIndex = 5 Then
            show_All_DatePickup()
        Else
            show_DatePickup()
        End If
    End Sub

    ''' <summary>
    ''' Takes the shown period from the pickers (date part only, both ends inclusive) and clears the
    ''' lists that Change_Report_View fills for the period.
    ''' </summary>
    Public Sub Change_Show_Date()
        ReDim pvdate_show_date(1)
        pvdate_show_date(0) = DTP_Lower.Value.Date
        pvdate_show_date(1) = DTP_Upper.Value.Date

        ReDim pvs_statc(14)
        ReDim pvs_Over_Date(10)
        ReDim pvs_Over_Time(10)
        ReDim pvs_Over_Value(10)
        ReDim pvs_Low_Date(10)
        ReDim pvs_Low_Time(10)
        ReDim pvs_Low_Value(10)
    End Sub

    ''' <summary>
    ''' Shares the logbook grid's width among its six columns (the memo column takes the rest) and
    ''' the statistics grid's width among its columns.
    ''' </summary>
    Private Sub Table_Change_Size()
        Dim sheet As FarPoint.Win.Spread.SheetView = FpSpread1.ActiveSheet
        Dim w As Single = CSng(FpSpread1.Width - 60)
        sheet.Columns(0).Width = w * 0.15
        sheet.Columns(1).Width = w * 0.1
        sheet.Columns(2).Width = w * 0.1
        sheet.Columns(3).Width = w * 0.15
        sheet.Columns(4).Width = w * 0.1
        sheet.Columns(5).Width = w * 0.4
        sheet = Nothing
        ' The statistics grid's six columns share its width equally.
        For i As Integer = 0 To FpSpread2.ActiveSheet.ColumnCount - 1
            FpSpread2.ActiveSheet.Columns(i).Width = CSng((FpSpread2.Width - 4) / 6)
        Next
    End Sub

    Public Sub Cnv_Eng_Korea()
        Me.Cmb_Date_Inter.Items.Clear()
        If pbs_Language = "Korean" Then
            Me.Text = "일지"
            Me.Label_bt1.Text = "표"
            Me.Label2.Text = "기간"
            Me.Label1.Text = "통계"
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "Diario"
            Me.Label_bt1.Text = "Tabla"
            Me.Label2.Text = "Período"
            Me.Label1.Text = "Estadística"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "日志"
            Me.Label_bt1.Text = "表格"
            Me.Label2.Text = "期间"
            Me.Label1.Text = "统计"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Tagebuch"
            Me.Label_bt1.Text = "Tabelle"
            Me.Label2.Text = "Zeitraum"
            Me.Label1.Text = "Statistik"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Journal"
            Me.Label_bt1.Text = "Tableau"
            Me.Label2.Text = "Période"
            Me.Label1.Text = "Statistiques"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Diário"
            Me.Label_bt1.Text = "Tabela"
            Me.Label2.Text = "Período"
            Me.Label1.Text = "Estatísticas"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "Dziennik"
            Me.Label_bt1.Text = "Tabela"
            Me.Label2.Text = "Okres"
            Me.Label1.Text = "Statystyki"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Diario"
            Me.Label_bt1.Text = "Tabella"
            Me.Label2.Text = "Periodo"
            Me.Label1.Text = "Statistiche"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Buku log"
            Me.Label_bt1.Text = "Jadual"
            Me.Label2.Text = "Tempoh"
            Me.Label1.Text = "Statistik"
        Else
            Me.Text = "Logbook"
            Me.Label_bt1.Text = "Table"
            Me.Label2.Text = "Period"
            Me.Label1.Text = "Statistics"
        End If
        Me.Cmb_Date_Inter.Items.AddRange(Period_Names())
    End Sub

    ''' <summary>
    ''' One page of the printed report. The first page holds the title, the charts kept by
    ''' Form_Line_chart.print_chart, the statistics and the out-of-target and low lists; the logbook
    ''' rows follow and run on over as many pages as they need.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = e.MarginBounds
        Dim y As Single = r.Top
        Dim fnt As New Font("Arial", 8)
        Dim bold As New Font("Arial", 8, FontStyle.Bold)
        Dim lh As Single = fnt.GetHeight(g) + 3
        Dim i, j As Integer

        pvi_print_page += 1
        If pvi_print_page = 1 Then
            Using title As New Font("Arial", 14, FontStyle.Bold)
                g.DrawString(Me.Text & "  " & pbs_Datas(0), title, Brushes.Black, r.Left, y)
                y += title.GetHeight(g)
            End Using
            g.DrawString(DTP_Lower.Value.ToShortDateString & " ~ " & DTP_Upper.Value.ToShortDateString, fnt, Brushes.Black, r.Left, y)
            y += lh * 2

            ' The two charts that show_log_table has drawn, side by side.
            Dim cw As Single = (r.Width - 10) / 2, ch As Single = cw * 0.6F
            For Each name As String In New String() {"Chart1", "Chart2"}
                If Form_Line_chart.pvimg_Chart.ContainsKey(name) Then
                    g.DrawImage(Form_Line_chart.pvimg_Chart(name), r.Left + If(name = "Chart1", 0, cw + 10), y, cw, ch)
                End If
            Next
            y += ch + 10

            ' The statistics grid as stati_spread fills it.
            Spread2_View()
            stati_spread()
            Dim sx() As Single = {0, 0.22, 0.33, 0.55, 0.66, 0.88, 1}
            Dim nowrap As New StringFormat(StringFormatFlags.NoWrap)
            With FpSpread2.ActiveSheet
                For i = 0 To .RowCount - 1
                    For j = 0 To 5
                        g.DrawRectangle(Pens.Gray, r.Left + sx(j) * r.Width, y, (sx(j + 1) - sx(j)) * r.Width, lh)
                        g.DrawString(.Cells(i, j).Text, If(j Mod 2 = 0, bold, fnt), Brushes.Black, New RectangleF(r.Left + sx(j) * r.Width + 2, y + 1, (sx(j + 1) - sx(j)) * r.Width - 4, lh), nowrap)
                    Next
                    y += lh
                Next
                y += lh

                ' Out-of-target readings and low readings, as Change_Report_View lists them.
                g.DrawString(.Cells(3, 2).Text, bold, Brushes.Black, r.Left, y)
                g.DrawString(.Cells(3, 4).Text, bold, Brushes.Black, r.Left + r.Width / 2, y)
            End With
            y += lh
            For i = 0 To 10
                If pvs_Over_Date(i) = "" And pvs_Low_Date(i) = "" Then Exit For
                If pvs_Over_Date(i) <> "" Then g.DrawString(pvs_Over_Date(i) & "  " & pvs_Over_Time(i) & "  " & Print_Value(pvs_Over_Value(i)), fnt, Brushes.Black, r.Left, y)
                If pvs_Low_Date(i) <> "" Then g.DrawString(pvs_Low_Date(i) & "  " & pvs_Low_Time(i) & "  " & Print_Value(pvs_Low_Value(i)), fnt, Brushes.Black, r.Left + r.Width / 2, y)
                y += lh
            Next
            y += lh
        End If

        ' The logbook rows under their column headers, as many as the page holds.
        Dim cx() As Single = {0, 0.15, 0.25, 0.35, 0.5, 0.6, 1}
        With FpSpread1.ActiveSheet
            For j = 0 To 5
                g.FillRectangle(Brushes.LightGray, r.Left + cx(j) * r.Width, y, (cx(j + 1) - cx(j)) * r.Width, lh)
                g.DrawString(.ColumnHeader.Cells(0, j).Text, bold, Brushes.Black, r.Left + cx(j) * r.Width + 2, y + 1)
            Next
            y += lh
            Do While pvi_print_row < .RowCount And y + lh <= r.Bottom
                For j = 0 To 5
                    If .Cells(pvi_print_row, j).Text = "" Then Continue For
                    Using b As New SolidBrush(If(.Cells(pvi_print_row, j).ForeColor.IsEmpty, Color.Black, .Cells(pvi_print_row, j).ForeColor))
                        g.DrawString(.Cells(pvi_print_row, j).Text, fnt, b, New RectangleF(r.Left + cx(j) * r.Width + 2, y + 1, (cx(j + 1) - cx(j)) * r.Width - 4, lh))
                    End Using
                Next
                g.DrawLine(Pens.LightGray, r.Left, y + lh, r.Right, y + lh)
                y += lh
                pvi_print_row += 1
            Loop
            e.HasMorePages = pvi_print_row < .RowCount
        End With
        If Not e.HasMorePages Then
            pvi_print_row = 0
            pvi_print_page = 0
        End If
        fnt.Dispose()
        bold.Dispose()
    End Sub

    ' A listed reading (kept in mg/dL) in the member's unit.
    Private Function Print_Value(ByVal v As String) As String
        If pbs_Datas(4) = 1 Then Return Format(CDbl(v) / 18, "0.00")
        Return v
    End Function

End Class
