' Builds a fixed summary grid on a Spread control, where columns 0, 2 and 4 hold translated row
' labels and columns 1, 3 and 5 are not written here. The single routine works in one pass: it
' locks and aligns columns, sizes the first six columns, writes the labels for the language held
' in pbs_Language, locks and centres every row, then calls Change_Report_View. Column 4 has only
' four real labels, and its fifth cell is always written as an empty string. Each label is placed
' by a literal row and column index.
#Region "Imports"

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Imports System.IO.Ports


#End Region

Partial Public Class Form_Line_chart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class subscribe with Handles clauses. This
    ''' routine reads its Width and its ActiveSheet.
    ''' </summary>
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Lays out and labels the summary sheet. It can be called again after pbs_Language changes,
    ''' because every cell it writes is overwritten on each call. It works on whatever sheet is
    ''' active when it runs.
    ''' </summary>
    Private Sub stati_spread()
        Dim i As Integer
        ' The sheet is read once, so every later edit goes to this one sheet even if the active
        ' sheet changes during the call.
        Dim sheet As SheetView = FpSpread2.ActiveSheet
        ' This loop covers every column, not only the six sized below, so columns added to the
        ' sheet later also get locked, non-resizable headers and right-aligned cells.
        For i = 0 To sheet.ColumnCount - 1
            sheet.ColumnHeader.Columns(i).Resizable = False
            sheet.ColumnHeader.Columns(i).Locked = True
            ' Right alignment applies to the label columns too, so labels sit against the right
            ' edge next to the neighbouring unlabelled column.
            sheet.Columns(i).HorizontalAlignment = CellHorizontalAlignment.Right
        Next i

        ' Indexes 0 to 5 are fixed here, so the sheet must have at least six columns. Any column
        ' past the sixth keeps its existing width.
        For i = 0 To 5
            ' The width comes from the control's width at the moment of the call and is not
            ' recomputed when the control is resized. For example, a control 600 wide gives six
            ' columns of 100 each.
            sheet.Columns(i).Width = CSng(FpSpread2.Width / 6)
            ' The even indexes 0, 2 and 4 are exactly the columns the Select below writes labels
            ' into, so the shading marks label cells. Columns 1, 3 and 5 keep the default
            ' background.
            If i Mod 2 = 0 Then sheet.Columns(i).BackColor = System.Drawing.Color.Silver
        Next i

        ' The match is on exact string values. Any value not listed, including a misspelling or
        ' different spelling of one of these names, falls through to the English labels in Case
        ' Else.
        Select Case pbs_Language
            Case "Korean"


                ' Column 0 has five labels: average, maximum, minimum, number of test days and
                ' number of tests, in rows 0 to 4.
                sheet.Cells(0, 0).Text = "평균값"
                sheet.Cells(1, 0).Text = "최대값"
                sheet.Cells(2, 0).Text = "최소값"
                sheet.Cells(3, 0).Text = "검사한일수"
                sheet.Cells(4, 0).Text = "검사한회수"

                ' Column 2 has five labels: deviation percentage, within-target percentage,
                ' within-target count, out-of-target count and low-glucose count. Rows 1 and 2
                ' differ only by the percent suffix.
                sheet.Cells(0, 2).Text = "표준편차(%)"
                sheet.Cells(1, 2).Text = "목표치내(%)"
                sheet.Cells(2, 2).Text = "목표치내"
                sheet.Cells(3, 2).Text = "목표치 외"
                sheet.Cells(4, 2).Text = "저혈당 수"

                ' Column 4 has four labels: average tests, the before-meal target, the
                ' two-hours-after-meal target and low blood glucose. Row 4 is left blank in every
                ' branch.
                sheet.Cells(0, 4).Text = "평균 검사 회수"
                sheet.Cells(1, 4).Text = "식전목표치"
                sheet.Cells(2, 4).Text = "식후2시간목표치"
                sheet.Cells(3, 4).Text = "저혈당"
                ' Every branch writes the same fifteen cells, this one as an empty string, so a
                ' second call after a language change overwrites all text left by the previous
                ' language. A label added to one branch must be added to every branch, or the old
                ' language's text stays in that cell.
                sheet.Cells(4, 4).Text = ""

            ' The rows and columns in this branch and every later one match the Korean layout
            ' above, so a row index means the same statistic in every language.
            Case "Spanish"
                sheet.Cells(0, 0).Text = "promedio"
                sheet.Cells(1, 0).Text = "Máximo"
                sheet.Cells(2, 0).Text = "Mínimo"
                sheet.Cells(3, 0).Text = "Días de prueba"
                sheet.Cells(4, 0).Text = "Cantidad de prueba"

                sheet.Cells(0, 2).Text = "Desviación normal(%)"
                sheet.Cells(1, 2).Text = "Dentro del valor objetivo (%)"
                sheet.Cells(2, 2).Text = "Dentro del valor objetivo"
                sheet.Cells(3, 2).Text = "Fuera del valor objetivo"
                sheet.Cells(4, 2).Text = "Valor de hipoglucemia"

                sheet.Cells(0, 4).Text = "Promedio de prueba"
                sheet.Cells(1, 4).Text = "Valor objetivo antes de comer"
                sheet.Cells(2, 4).Text = "Valor objetivo 2 horas después de comer"
                sheet.Cells(3, 4).Text = "Hipoglucemia"
                sheet.Cells(4, 4).Text = ""

            Case "Chinese"
                sheet.Cells(0, 0).Text = "平均值"
                sheet.Cells(1, 0).Text = "最大值"
                sheet.Cells(2, 0).Text = "最小值"
                sheet.Cells(3, 0).Text = "检查天数"
                sheet.Cells(4, 0).Text = "检查次数"

                sheet.Cells(0, 2).Text = "标准偏差(%)"
                sheet.Cells(1, 2).Text = "目标值范围内(%)"
                sheet.Cells(2, 2).Text = "目标值范围内"
                sheet.Cells(3, 2).Text = "目标值范围外"
                sheet.Cells(4, 2).Text = "低血糖指数"

                sheet.Cells(0, 4).Text = "平均检查次数"
                sheet.Cells(1, 4).Text = "餐前目标值"
                sheet.Cells(2, 4).Text = "餐后2小时目标值"
                sheet.Cells(3, 4).Text = "低血糖"
                sheet.Cells(4, 4).Text = ""

            Case "Deutsch"
                sheet.Cells(0, 0).Text = "Durchschnitt"
                sheet.Cells(1, 0).Text = "MAX"
                sheet.Cells(2, 0).Text = "MIN"
                sheet.Cells(3, 0).Text = "Anzahl der Untersuchungstage"
                sheet.Cells(4, 0).Text = "Anzahl der Untersuchung"

                sheet.Cells(0, 2).Text = "Abweichung(%)"
                sheet.Cells(1, 2).Text = "Innerhalb der Zielvorgabe(%)"
                sheet.Cells(2, 2).Text = "Innerhalb der Zielvorgabe"
                sheet.Cells(3, 2).Text = "Ausserhalb der Zielvorgabe"
                sheet.Cells(4, 2).Text = "Anzahl der niedrigen Blut-Glykose"

                sheet.Cells(0, 4).Text = "Durchschnittliche Untersuchungsanzahl "
                sheet.Cells(1, 4).Text = "Zielvorgabe  vor dem Essen "
                sheet.Cells(2, 4).Text = "Zielvorgabe nach 2 Stunden von Essen"
                sheet.Cells(3, 4).Text = "niedrige Blut -Glykose "
                sheet.Cells(4, 4).Text = ""
            Case "French"
                sheet.Cells(0, 0).Text = "Moyenne"
                sheet.Cells(1, 0).Text = "MAX"
                sheet.Cells(2, 0).Text = "MIN"
                sheet.Cells(3, 0).Text = "Nombre de jours testés"
                sheet.Cells(4, 0).Text = "Nombre des tests"

                sheet.Cells(0, 2).Text = "Ecart(%)"
                sheet.Cells(1, 2).Text = "Dans la limite admissible de l’objectif(%)"
                sheet.Cells(2, 2).Text = "Dans la limite admissible de l’objectif"
                sheet.Cells(3, 2).Text = "En dehors de l’objectif"
                sheet.Cells(4, 2).Text = "Taux d'hypoglycémie"

                sheet.Cells(0, 4).Text = "Nombre moyen de tests "
                sheet.Cells(1, 4).Text = "Objectif à atteindre avant le repas "
                sheet.Cells(2, 4).Text = "Objectif à atteindre après les 2 heures de repas "
                sheet.Cells(3, 4).Text = "Hypoglycémie"
                sheet.Cells(4, 4).Text = ""
            Case "Portuguese"
                sheet.Cells(0, 0).Text = "Média"
                sheet.Cells(1, 0).Text = "MAX"
                sheet.Cells(2, 0).Text = "MIN"
                sheet.Cells(3, 0).Text = "Número de dias desde última inspeção"
                sheet.Cells(4, 0).Text = "Número de Leituras"

                sheet.Cells(0, 2).Text = "Desvio(%)"
                sheet.Cells(1, 2).Text = "Na met(%)"
                sheet.Cells(2, 2).Text = "Na met"
                sheet.Cells(3, 2).Text = "Sem meta"
                sheet.Cells(4, 2).Text = "Número de hipoglicemia"

                sheet.Cells(0, 4).Text = "Número médio de leituras por dia"
                sheet.Cells(1, 4).Text = "Meta antes da refeição"
                sheet.Cells(2, 4).Text = "Meta 2 horas após refeição"
                sheet.Cells(3, 4).Text = "Hipoglicemia"
                sheet.Cells(4, 4).Text = ""
            Case "Italian"
                sheet.Cells(0, 0).Text = "Media"
                sheet.Cells(1, 0).Text = "MAX"
                sheet.Cells(2, 0).Text = "MIN"
                sheet.Cells(3, 0).Text = "Numero di giorni esaminati "
                sheet.Cells(4, 0).Text = "Numero diletture"

                sheet.Cells(0, 2).Text = "Deviazione (%)"
                sheet.Cells(1, 2).Text = "Nell’obiettivo(%)"
                sheet.Cells(2, 2).Text = "Nell’obiettivo"
                sheet.Cells(3, 2).Text = "Fuori obiettivo"
                sheet.Cells(4, 2).Text = "Numero di glucosio nel sangue"

                sheet.Cells(0, 4).Text = "Numero medio delle letture giornaliere"
                sheet.Cells(1, 4).Text = "Obiettivo prima del pasto"
                sheet.Cells(2, 4).Text = "Obiettivo 2 ore dopo il pasto"
                sheet.Cells(3, 4).Text = "Ipoglicemia"
                sheet.Cells(4, 4).Text = ""
            Case "Polish"
                sheet.Cells(0, 0).Text = "Średnia"
                sheet.Cells(1, 0).Text = "Maksimum"
                sheet.Cells(2, 0).Text = "Minimum"
                sheet.Cells(3, 0).Text = "Liczba dni z wykonywanym badaniem"
                sheet.Cells(4, 0).Text = "Liczba odczytów"

                sheet.Cells(0, 2).Text = "Odchylenie  (%)"
                sheet.Cells(1, 2).Text = "Wyniki w zakresie docelowym(%)"
                sheet.Cells(2, 2).Text = "Wyniki w zakresie docelowym"
                sheet.Cells(3, 2).Text = "Poza zakresem docelowym"
                sheet.Cells(4, 2).Text = "Liczba wyników w zakresie hipoglikemii"

                sheet.Cells(0, 4).Text = "Średnia liczba pomiarów dziennie"
                sheet.Cells(1, 4).Text = "Zakres docelowy przed posiłkiem"
                sheet.Cells(2, 4).Text = "Zakres docelowy 2h po posiłku"
                sheet.Cells(3, 4).Text = "Hipoglikemia"
                sheet.Cells(4, 4).Text = ""
            Case "Malaysian"
                sheet.Cells(0, 0).Text = "Purata"
                sheet.Cells(1, 0).Text = "MAX"
                sheet.Cells(2, 0).Text = "MIN"
                sheet.Cells(3, 0).Text = "Bilangan Test Days"
                sheet.Cells(4, 0).Text = "Bilangan Ujian"

                sheet.Cells(0, 2).Text = "Sisihan(%)"
                sheet.Cells(1, 2).Text = "Dalam sasaran(%)"
                sheet.Cells(2, 2).Text = "Dalam sasaran"
                sheet.Cells(3, 2).Text = "Daripada sasaran"
                sheet.Cells(4, 2).Text = "Jumlah gula dalam darah rendah"

                sheet.Cells(0, 4).Text = "Purata bilangan ujian sehari yang"
                sheet.Cells(1, 4).Text = "Sebelum-makanan sasaran"
                sheet.Cells(2, 4).Text = "2 jam selepas-makan sasaran"
                sheet.Cells(3, 4).Text = "Gula darah yang rendah"
                sheet.Cells(4, 4).Text = ""
            ' This branch is the fallback for any unrecognised language, so its rows define the
            ' reference layout that the other branches mirror.
            Case Else
                sheet.Cells(0, 0).Text = "Average"
                sheet.Cells(1, 0).Text = "MAX"
                sheet.Cells(2, 0).Text = "MIN"
                sheet.Cells(3, 0).Text = "# of test days"
                sheet.Cells(4, 0).Text = "# of test"

                sheet.Cells(0, 2).Text = "Deviation(%)"
                sheet.Cells(1, 2).Text = "Within target(%)"
                sheet.Cells(2, 2).Text = "Within Target"
                sheet.Cells(3, 2).Text = "Out of target"
                sheet.Cells(4, 2).Text = "# of low blood glucose"

                sheet.Cells(0, 4).Text = "Avg.# of tests per a day"
                sheet.Cells(1, 4).Text = "Before-meals target"
                sheet.Cells(2, 4).Text = "2-hours-after-meals target"
                sheet.Cells(3, 4).Text = "Low blood glucose"
                sheet.Cells(4, 4).Text = ""
        End Select

        ' Locking and centring run after the labels are written, over every row in the sheet, not
        ' only the five labelled ones.
        For i = 0 To sheet.RowCount - 1
            sheet.Rows(i).VerticalAlignment = CellVerticalAlignment.Center
            sheet.Rows(i).Locked = True
        Next

        ' This call comes after sizing, labelling and locking, so whatever it changes starts from
        ' the finished layout and is not overwritten by this routine.
        Call Change_Report_View()

        ' This only clears the local variable. The sheet itself and the changes made to it stay on
        ' the control.
        sheet = Nothing
    End Sub


End Class
