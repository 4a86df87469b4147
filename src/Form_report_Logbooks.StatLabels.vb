' Builds the statistics part of a logbook report form. It sets the date range from the rows of
' pbs_gluc_T_data, where row 0 is taken as the upper date and later rows as earlier ones. It then
' lays out a five-row, six-column FpSpread2 grid with labels in the user's language and hands off
' to Change_Report_View for the figures. Timer1 runs that layout sequence once. show_log_table
' instead takes an explicit range, redraws the Form_Line_chart charts and opens a print preview.
' Spread2_View must run before stati_spread, because the labelling loops and cell writes depend on
' the row and column counts it sets.
Partial Public Class Form_report_Logbooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upper bound of the report range. show_DatePickup and show_All_DatePickup set it from row 0
    ''' of pbs_gluc_T_data, and show_log_table sets it from its second argument.
    ''' </summary>
    Friend WithEvents DTP_Upper As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Lower bound of the report range, always set after DTP_Upper so it can be derived from it.
    ''' </summary>
    Friend WithEvents DTP_Lower As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The selected index picks the range length in show_DatePickup: 0 and 1 mean 7 and 14 days,
    ''' and 2 to 4 mean 1 to 3 months.
    ''' </summary>
    Friend WithEvents Cmb_Date_Inter As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Used as a one-shot trigger, since its Tick handler stops it before doing any work.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Statistics grid with labels in columns 0, 2 and 4 and five rows.
    ''' </summary>
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Sets DTP_Upper to the date in row 0, with the time fixed at 12:14, and moves DTP_Lower back
    ''' by the interval chosen in Cmb_Date_Inter. An index outside 0 to 4, such as -1 with nothing
    ''' selected, leaves DateCal at 0 and TimeCal at Day, so both pickers end up on the same date.
    ''' </summary>
    Private Sub show_DatePickup()
        Dim DateCal As Integer
        Dim TimeCal As DateInterval = DateInterval.Day
        Select Case Cmb_Date_Inter.SelectedIndex

            Case 0
                DateCal = -7
            Case 1
                DateCal = -14
            Case 2
                TimeCal = DateInterval.Month
                DateCal = -1
            Case 3
                TimeCal = DateInterval.Month
                DateCal = -2
            Case 4
                TimeCal = DateInterval.Month
                DateCal = -3
        End Select

        Try
            ' The year comes from the first four characters of the string, and the month and day
            ' come from a CDate parse of the whole string. A string shorter than four characters
            ' or one that cannot be parsed raises an exception, which the empty Catch swallows,
            ' leaving both pickers unchanged.
            Dim chDate As New Date(CInt((pbs_gluc_T_data(0, 0)).Substring(0, 4)), CDate(pbs_gluc_T_data(0, 0)).Month, CDate(pbs_gluc_T_data(0, 0)).Day, 12, 14, 0)
            DTP_Upper.Value = chDate
            ' For example, index 2 gives DateAdd(Month, -1, upper), one calendar month before the
            ' upper date at the same 12:14 time. Index 0 gives seven days before.
            DTP_Lower.Value = DateAdd(TimeCal, DateCal, DTP_Upper.Value)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Spans the whole data set. It finds the first empty row in column 0, then uses row 0 as the
    ''' upper date and the last non-empty row as the lower date.
    ''' </summary>
    Private Sub show_All_DatePickup()
        Try
            Dim i As Integer
            ' If no empty row is found, the loop finishes with i at 5001, so row 5000 becomes the
            ' lower date.
            For i = 0 To 5000
                If pbs_gluc_T_data(i, 0) = "" Then
                    Exit For
                End If
            Next

            ' If row 0 is already empty, i stays 0 and CDate of the empty string fails here. The
            ' exception is caught and neither picker changes.
            DTP_Upper.Value = CDate(pbs_gluc_T_data(0, 0))
            DTP_Lower.Value = CDate(pbs_gluc_T_data(i - 1, 0))
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Closes this report and returns to Form_meals.
    ''' </summary>
    Private Sub Label_bt1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label_bt1.Click
        Me.Close()
        Form_meals.Show()
    End Sub

    ''' <summary>
    ''' Stopping first makes each Start produce a single run. Spread2_View sizes the grid before
    ''' stati_spread labels and fills it, and show_Table2 runs last.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Change_Show_Date()
        Spread2_View()
        stati_spread()
        show_Table2()

    End Sub

    ''' <summary>
    ''' Shows the report for an explicit range, where d1 becomes the lower bound and d2 the upper
    ''' bound. Cnv_Eng_Korea runs before anything is drawn. The charts read the picker values after
    ''' they are assigned, so both the charts and the table use the same range.
    ''' </summary>
    Public Sub show_log_table(ByVal d1 As DateTime, ByVal d2 As DateTime)
        Cnv_Eng_Korea()
        DTP_Lower.Value = d1
        DTP_Upper.Value = d2

        Form_Line_chart.Main_Load()
        Form_Line_chart.show_chart_1(DTP_Lower.Value, DTP_Upper.Value)
        Form_Line_chart.show_chart_2(DTP_Lower.Value, DTP_Upper.Value)

        ' Runs after the pickers and charts are set, so it sees the new range.
        Change_Show_Date()

        show_Table2()

        Try

            ' Each page is drawn by PrintDocument1_PrintPage. The preview dialog drives the
            ' printing, so this method ends only when the dialog closes.
            Dim customPrintDoc As New System.Drawing.Printing.PrintDocument



            Using dlg As CoolPrintPreviewDialog = New CoolPrintPreviewDialog

                AddHandler customPrintDoc.PrintPage, AddressOf PrintDocument1_PrintPage

                dlg.Document = customPrintDoc

                ' A Cancel result returns at once, and the Using block still disposes the dialog
                ' on that path.
                If dlg.ShowDialog(Me) = DialogResult.Cancel Then

                    Return

                End If

            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fixes the grid at 5 rows by 6 columns and hides both header areas, so only the cells
    ''' themselves are visible. stati_spread relies on these counts.
    ''' </summary>
    Private Sub Spread2_View()
        With Me.FpSpread2.ActiveSheet
            .RowCount = 5
            .ColumnCount = 6
            .RowHeaderColumnCount = 0
            .ColumnHeaderRowCount = 0
        End With
    End Sub

    ''' <summary>
    ''' Locks the grid against editing and right-aligns every column. It writes the row labels into
    ''' columns 0, 2 and 4 in the language held in pbs_Language, leaving columns 1, 3 and 5 without
    ''' labels. It then calls Change_Report_View.
    ''' </summary>
    Private Sub stati_spread()
        Dim i As Integer
        With Me.FpSpread2.ActiveSheet
            ' Runs over ColumnCount, so without a prior Spread2_View it may format fewer or more
            ' columns than the labels use.
            For i = 0 To .ColumnCount - 1
                .ColumnHeader.Columns(i).Resizable = False
                .ColumnHeader.Columns(i).Locked = True
                .Columns(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            Next
            ' The match is on exact strings. A value with different casing or spelling falls
            ' through to the English labels in the Else branch.
            If pbs_Language = "Korean" Then
                .Cells(0, 0).Text = "평균값"
                .Cells(1, 0).Text = "최대값"
                .Cells(2, 0).Text = "최소값"
                .Cells(3, 0).Text = "검사한일수"
                .Cells(4, 0).Text = "검사한회수"

                .Cells(0, 2).Text = "표준편차(%)"
                .Cells(1, 2).Text = "목표치내(%)"
                .Cells(2, 2).Text = "목표치내"
                .Cells(3, 2).Text = "목표치 외"
                .Cells(4, 2).Text = "저혈당 수"

                .Cells(0, 4).Text = "평균 검사 회수"
                .Cells(1, 4).Text = "식전목표치"
                .Cells(2, 4).Text = "식후2시간목표치"
                .Cells(3, 4).Text = "저혈당"
                ' Cell (4,4) is cleared in every branch, so column 4 carries four labels and any
                ' earlier text in that cell is removed.
                .Cells(4, 4).Text = ""

            ElseIf pbs_Language = "Spanish" Then
                .Cells(0, 0).Text = "promedio"
                .Cells(1, 0).Text = "Máximo"
                .Cells(2, 0).Text = "Mínimo"
                .Cells(3, 0).Text = "Días de prueba"
                .Cells(4, 0).Text = "Cantidad de prueba"

                .Cells(0, 2).Text = "Desviación normal(%)"
                .Cells(1, 2).Text = "Dentro del valor objetivo (%)"
                .Cells(2, 2).Text = "Dentro del valor objetivo"
                .Cells(3, 2).Text = "Fuera del valor objetivo"
                .Cells(4, 2).Text = "Valor de hipoglucemia"

                .Cells(0, 4).Text = "Promedio de prueba"
                .Cells(1, 4).Text = "Valor objetivo antes de comer"
                .Cells(2, 4).Text = "Valor objetivo 2 horas después de comer"
                .Cells(3, 4).Text = "Hipoglucemia"
                .Cells(4, 4).Text = ""

            ElseIf pbs_Language = "Chinese" Then
                .Cells(0, 0).Text = "平均值"
                .Cells(1, 0).Text = "最大值"
                .Cells(2, 0).Text = "最小值"
                .Cells(3, 0).Text = "检查天数"
                .Cells(4, 0).Text = "检查次数"

                .Cells(0, 2).Text = "标准偏差(%)"
                .Cells(1, 2).Text = "目标值范围内(%)"
                .Cells(2, 2).Text = "目标值范围内"
                .Cells(3, 2).Text = "目标值范围外"
                .Cells(4, 2).Text = "低血糖指数"

                .Cells(0, 4).Text = "平均检查次数"
                .Cells(1, 4).Text = "餐前目标值"
                .Cells(2, 4).Text = "餐后2小时目标值"
                .Cells(3, 4).Text = "低血糖"
                .Cells(4, 4).Text = ""

            ElseIf pbs_Language = "Deutsch" Then
                .Cells(0, 0).Text = "Durchschnitt"
                .Cells(1, 0).Text = "MAX"
                .Cells(2, 0).Text = "MIN"
                .Cells(3, 0).Text = "Anzahl der Untersuchungstage"
                .Cells(4, 0).Text = "Anzahl der Untersuchung"

                .Cells(0, 2).Text = "Abweichung(%)"
                .Cells(1, 2).Text = "Innerhalb der Zielvorgabe(%)"
                .Cells(2, 2).Text = "Innerhalb der Zielvorgabe"
                .Cells(3, 2).Text = "Ausserhalb der Zielvorgabe"
                .Cells(4, 2).Text = "Anzahl der niedrigen Blut-Glykose"

                .Cells(0, 4).Text = "Durchschnittliche Untersuchungsanzahl "
                .Cells(1, 4).Text = "Zielvorgabe  vor dem Essen "
                .Cells(2, 4).Text = "Zielvorgabe nach 2 Stunden von Essen"
                .Cells(3, 4).Text = "niedrige Blut -Glykose "
                .Cells(4, 4).Text = ""


            ElseIf pbs_Language = "French" Then
                .Cells(0, 0).Text = "Moyenne"
                .Cells(1, 0).Text = "MAX"
                .Cells(2, 0).Text = "MIN"
                .Cells(3, 0).Text = "Nombre de jours testés"
                .Cells(4, 0).Text = "Nombre des tests"

                .Cells(0, 2).Text = "Ecart(%)"
                .Cells(1, 2).Text = "Dans la limite admissible de l’objectif(%)"
                .Cells(2, 2).Text = "Dans la limite admissible de l’objectif"
                .Cells(3, 2).Text = "En dehors de l’objectif"
                .Cells(4, 2).Text = "Taux d'hypoglycémie"

                .Cells(0, 4).Text = "Nombre moyen de tests "
                .Cells(1, 4).Text = "Objectif à atteindre avant le repas "
                .Cells(2, 4).Text = "Objectif à atteindre après les 2 heures de repas "
                .Cells(3, 4).Text = "Hypoglycémie"
                .Cells(4, 4).Text = ""


            ElseIf pbs_Language = "Portuguese" Then

                .Cells(0, 0).Text = "Média"
                .Cells(1, 0).Text = "MAX"
                .Cells(2, 0).Text = "MIN"
                .Cells(3, 0).Text = "Número de dias desde última inspeção"
                .Cells(4, 0).Text = "Número de Leituras"

                .Cells(0, 2).Text = "Desvio(%)"
                .Cells(1, 2).Text = "Na met(%)"
                .Cells(2, 2).Text = "Na met"
                .Cells(3, 2).Text = "Sem meta"
                .Cells(4, 2).Text = "Número de hipoglicemia"

                .Cells(0, 4).Text = "Número médio de leituras por dia"
                .Cells(1, 4).Text = "Meta antes da refeição"
                .Cells(2, 4).Text = "Meta 2 horas após refeição"
                .Cells(3, 4).Text = "Hipoglicemia"
                .Cells(4, 4).Text = ""

            ElseIf pbs_Language = "Polish" Then

                .Cells(0, 0).Text = "Średnia"
                .Cells(1, 0).Text = "Maksimum"
                .Cells(2, 0).Text = "Minimum"
                .Cells(3, 0).Text = "Liczba dni z wykonywanym badaniem"
                .Cells(4, 0).Text = "Liczba odczytów"

                .Cells(0, 2).Text = "Odchylenie  (%)"
                .Cells(1, 2).Text = "W zakresie docelowym(%)"
                .Cells(2, 2).Text = "W zakresie docelowym"
                .Cells(3, 2).Text = "Poza zakresem docelowym"
                .Cells(4, 2).Text = "Liczba wyników w zakresie hipoglikemii"

                .Cells(0, 4).Text = "Średnia liczba pomiarów dziennie"
                .Cells(1, 4).Text = "Zakres docelowy przed posiłkiem"
                .Cells(2, 4).Text = "Zakres docelowy 2h po posiłku"
                .Cells(3, 4).Text = "Hipoglikemia"
                .Cells(4, 4).Text = ""

            ElseIf pbs_Language = "Italian" Then
                .Cells(0, 0).Text = "Media"
                .Cells(1, 0).Text = "MAX"
                .Cells(2, 0).Text = "MIN"
                .Cells(3, 0).Text = "Numero di giorni esaminati "
                .Cells(4, 0).Text = "Numero diletture"

                .Cells(0, 2).Text = "Deviazione (%)"
                .Cells(1, 2).Text = "Nell’obiettivo(%)"
                .Cells(2, 2).Text = "Nell’obiettivo"
                .Cells(3, 2).Text = "Fuori obiettivo"
                .Cells(4, 2).Text = "Numero di glucosio nel sangue"

                .Cells(0, 4).Text = "Numero medio delle letture giornaliere"
                .Cells(1, 4).Text = "Obiettivo prima del pasto"
                .Cells(2, 4).Text = "Obiettivo 2 ore dopo il pasto"
                .Cells(3, 4).Text = "Ipoglicemia"
                .Cells(4, 4).Text = ""


            ElseIf pbs_Language = "Malaysian" Then
                .Cells(0, 0).Text = "Purata"
                .Cells(1, 0).Text = "MAX"
                .Cells(2, 0).Text = "MIN"
                .Cells(3, 0).Text = "Bilangan Test Days"
                .Cells(4, 0).Text = "Bilangan Ujian"

                .Cells(0, 2).Text = "Sisihan(%)"
                .Cells(1, 2).Text = "Dalam sasaran(%)"
                .Cells(2, 2).Text = "Dalam sasaran"
                .Cells(3, 2).Text = "Daripada sasaran"
                .Cells(4, 2).Text = "Jumlah gula dalam darah rendah"

                .Cells(0, 4).Text = "Purata bilangan ujian sehari yang"
                .Cells(1, 4).Text = "Sebelum-makanan sasaran"
                .Cells(2, 4).Text = "2 jam selepas-makan sasaran"
                .Cells(3, 4).Text = "Gula darah yang rendah"
                .Cells(4, 4).Text = ""

            Else
                .Cells(0, 0).Text = "Average"
                .Cells(1, 0).Text = "MAX"
                .Cells(2, 0).Text = "MIN"
                .Cells(3, 0).Text = "# of Days With Test"
                .Cells(4, 0).Text = "# of Reading"

                .Cells(0, 2).Text = "Deviation(%)"
                .Cells(1, 2).Text = "With in Target(%)"
                .Cells(2, 2).Text = "With in Target"
                .Cells(3, 2).Text = "Without Target"
                .Cells(4, 2).Text = "# of Low blood"

                .Cells(0, 4).Text = "Avg.# of Readings Per Day"
                .Cells(1, 4).Text = "Before a Meal Target"
                .Cells(2, 4).Text = "2 Hrs After a Meal Target"
                .Cells(3, 4).Text = "Low blood"
                .Cells(4, 4).Text = ""
            End If


            Dim ir As Integer
            ' Centres and locks each row, so the user cannot edit the labels or the figures
            ' written next.
            For ir = 0 To .RowCount - 1
                .Rows(ir).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                .Rows(ir).Locked = True
            Next

            ' Fills the figures beside the labels.
            Change_Report_View()
        End With
    End Sub

End Class
