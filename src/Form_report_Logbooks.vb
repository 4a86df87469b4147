Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing

Partial Public Class Form_report_Logbooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the logbook grid: localized headers, one row per reading in the chosen period, five
    ''' summary rows, optional mmol/L conversion, then memo text from files. It reads the shared
    ''' arrays pbs_gluc_T_data, pbs_Datas and pbs_Total_T. Fields used from pbs_gluc_T_data are 0
    ''' date, 1 result, 2 event code, 3 time and 4 input type.
    ''' </summary>
    Public Sub show_Table2()
        ' The flag pvi_change_Spread is set to 1 as the very first step, before the header or any
        ' row is touched. Nothing in this method sets it back, so it is still 1 when the rebuild
        ' finishes.
        pvi_change_Spread = 1

        ' vi_i is the one index shared by every loop below: columns, stored entries, statistics,
        ' unit conversion and memo lookup. Each For assigns it afresh, so no loop depends on where
        ' an earlier loop left it.
        Dim vi_i As Integer
        ' Running sum of the Result column over the listed readings only. It starts at 0 and is
        ' divided by v_T_measure_cnt to give the Average summary row.
        Dim v_T_total As Double
        ' Running maximum of the Result column. It is written unchanged as a Double to the MAX
        ' summary row and only becomes text in the unit pass near the end.
        Dim v_T_high As Double
        ' Minimum starts at 1000 so the first reading at or below it replaces it. If no rows are
        ' listed, MIN shows 1000 and MAX shows 0.
        Dim v_T_low As Double = 1000
        ' Full path of the memo file for the current row. It is rebuilt on every pass of the memo
        ' loop. Two rows with the same date, minute and result build the same name, so they read
        ' the same file.
        Dim vs_memo_file As String
        ' Number of listed readings inside the inclusive target range. It is shown in the
        ' in-target summary row and never goes through the unit conversion.
        Dim v_T_target_cnt As Double
        ' Incremented exactly once per listed row in the statistics pass, so it always equals the
        ' number of reading rows. It is the divisor for the average and the figure in the last
        ' summary row.
        Dim v_T_measure_cnt As Double

        ' Holds the rebuilt calendar date of one reading row during the memo pass. Only its short
        ' date string is kept in the grid.
        Dim v_datetime As Date

        ' Every header, row, span and style change in this method goes to whichever sheet of
        ' FpSpread1 is active when the method runs.
        Dim sheet As FarPoint.Win.Spread.SheetView = FpSpread1.ActiveSheet

        ' Six columns in order: date, time, result, event, input and memo. Later code addresses
        ' them by these indexes.
        sheet.ColumnCount = 6
        ' A single header row. The span calls and label writes below all address header row 0.
        sheet.ColumnHeader.RowCount = 1

        ' Each span here is one row by one column, so the header cells stay separate. Columns 0 to
        ' 4 get such a span and column 5 does not.
        sheet.AddColumnHeaderSpanCell(0, 0, 1, 1)
        sheet.AddColumnHeaderSpanCell(0, 1, 1, 1)
        sheet.AddColumnHeaderSpanCell(0, 2, 1, 1)
        sheet.AddColumnHeaderSpanCell(0, 3, 1, 1)
        sheet.AddColumnHeaderSpanCell(0, 4, 1, 1)

        ' The header row height is fixed at 30 for every language.
        sheet.ColumnHeader.Rows(0).Height = 30

        ' The language is chosen by an exact match on pbs_Language, and any value not listed here,
        ' including an empty one, gets the English labels in the Else branch. The event text,
        ' input text and summary labels further down test the same names in the same order, so a
        ' new language has to be added to every one of these switches.
        If pbs_Language = "Korean" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "날짜"
            sheet.ColumnHeader.Cells(0, 1).Text = "시간"
            sheet.ColumnHeader.Cells(0, 2).Text = "결과"
            sheet.ColumnHeader.Cells(0, 3).Text = "상황"
            sheet.ColumnHeader.Cells(0, 4).Text = "입력"
            sheet.ColumnHeader.Cells(0, 5).Text = "메모"
        ElseIf pbs_Language = "Spanish" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "Fecha"
            sheet.ColumnHeader.Cells(0, 1).Text = "Hora"
            sheet.ColumnHeader.Cells(0, 2).Text = "Resultado"
            sheet.ColumnHeader.Cells(0, 3).Text = "Estado"
            sheet.ColumnHeader.Cells(0, 4).Text = "Ingreso"
            sheet.ColumnHeader.Cells(0, 5).Text = "Nota"
        ElseIf pbs_Language = "Chinese" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "日期"
            sheet.ColumnHeader.Cells(0, 1).Text = "时间"
            sheet.ColumnHeader.Cells(0, 2).Text = "结果"
            sheet.ColumnHeader.Cells(0, 3).Text = "情况"
            sheet.ColumnHeader.Cells(0, 4).Text = "输入"
            sheet.ColumnHeader.Cells(0, 5).Text = "备忘录"
        ElseIf pbs_Language = "Deutsch" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "Datum"
            sheet.ColumnHeader.Cells(0, 1).Text = "Zeit"
            sheet.ColumnHeader.Cells(0, 2).Text = "Ergebnis"
            sheet.ColumnHeader.Cells(0, 3).Text = "Zustand"
            sheet.ColumnHeader.Cells(0, 4).Text = "Eingang"
            sheet.ColumnHeader.Cells(0, 5).Text = "Notiz"
        ElseIf pbs_Language = "French" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "Jours"
            sheet.ColumnHeader.Cells(0, 1).Text = "Temps"
            sheet.ColumnHeader.Cells(0, 2).Text = "Résultat"
            sheet.ColumnHeader.Cells(0, 3).Text = "Evénement"
            sheet.ColumnHeader.Cells(0, 4).Text = "Entrez"
            sheet.ColumnHeader.Cells(0, 5).Text = "Mémo"
        ElseIf pbs_Language = "Portuguese" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "Data"
            sheet.ColumnHeader.Cells(0, 1).Text = "Tempo"
            sheet.ColumnHeader.Cells(0, 2).Text = "Resultado"
            sheet.ColumnHeader.Cells(0, 3).Text = "Evento"
            sheet.ColumnHeader.Cells(0, 4).Text = "Entrada"
            sheet.ColumnHeader.Cells(0, 5).Text = "Memorando"
        ElseIf pbs_Language = "Polish" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "danych"
            sheet.ColumnHeader.Cells(0, 1).Text = "Czas"
            sheet.ColumnHeader.Cells(0, 2).Text = "wartość"
            sheet.ColumnHeader.Cells(0, 3).Text = "wydarzenie"
            sheet.ColumnHeader.Cells(0, 4).Text = "Dane wejściowe"
            sheet.ColumnHeader.Cells(0, 5).Text = "notatka"
        ElseIf pbs_Language = "Italian" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "Data"
            sheet.ColumnHeader.Cells(0, 1).Text = "Tempo"
            sheet.ColumnHeader.Cells(0, 2).Text = "Risultato"
            sheet.ColumnHeader.Cells(0, 3).Text = "evento"
            sheet.ColumnHeader.Cells(0, 4).Text = "Input"
            sheet.ColumnHeader.Cells(0, 5).Text = "Promemoria"
        ElseIf pbs_Language = "Malaysian" Then
            sheet.ColumnHeader.Cells(0, 0).Text = "Tarikh"
            sheet.ColumnHeader.Cells(0, 1).Text = "Masa"
            sheet.ColumnHeader.Cells(0, 2).Text = "Nilai"
            sheet.ColumnHeader.Cells(0, 3).Text = "Acara"
            sheet.ColumnHeader.Cells(0, 4).Text = "Input"
            sheet.ColumnHeader.Cells(0, 5).Text = "Memo"
        Else
            sheet.ColumnHeader.Cells(0, 0).Text = "Date"
            sheet.ColumnHeader.Cells(0, 1).Text = "Time"
            sheet.ColumnHeader.Cells(0, 2).Text = "Result"
            sheet.ColumnHeader.Cells(0, 3).Text = "Event"
            sheet.ColumnHeader.Cells(0, 4).Text = "Input"
            sheet.ColumnHeader.Cells(0, 5).Text = "Memo"
        End If

        ' Clears rows left from an earlier call before refilling, because rows are appended by
        ' incrementing RowCount.
        sheet.RowCount = 0
        ' Table_Change_Size runs after the old rows are gone and the six columns exist, but before
        ' any reading or summary row has been added.
        Table_Change_Size()

        ' Alignment is set on whole columns, so the rows appended later are centred without being
        ' styled one by one. The same pass runs again once the summary rows exist.
        For vi_i = 0 To sheet.ColumnCount - 1
            ' Update repaints the form while the loops run, so the window does not appear frozen
            ' during a long fill.
            Me.Update()
            sheet.Columns(vi_i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Next


        ' vs_temp carries the event code text into each Select Case. vs_year holds the four-digit
        ' year text while the date cell is rebuilt in the memo pass.
        Dim vs_temp As String
        Dim vs_year As String

        ' Only indexes 0 to pbs_Last_data_cnt - 1 are scanned, so an entry stored at or beyond
        ' that count is never read. With a count of 0 or less the body never runs, and the table
        ' ends up with only the five summary rows.
        For vi_i = 0 To pbs_Last_data_cnt - 1
            ' Repaints once per stored entry, including entries that are then dropped by the date
            ' filter or by an event-code exclusion.
            Me.Update()

            ' The first empty date ends the scan. Entries stored after a blank slot are never
            ' shown.
            If pbs_gluc_T_data(vi_i, 0) = "" Then Exit For


            ' Readings dated before pvdate_show_date(0) or after pvdate_show_date(1) are skipped.
            ' Both ends are inclusive.
            If pvdate_show_date(0) > CType(pbs_gluc_T_data(vi_i, 0), Date) Or pvdate_show_date(1) < CType(pbs_gluc_T_data(vi_i, 0), Date) Then
                ' GoTo Enterin acts as Continue For. The label has to stay directly before Next.
                GoTo Enterin
            End If

            ' pbs_Datas(19) picks the event code table. Meter models 4000 and 513 share a layout,
            ' and 3000 has its own. For any other value no row is added at all, so the table holds
            ' only summary rows.
            If CInt(pbs_Datas(19)) = 4000 Or CInt(pbs_Datas(19)) = 513 Then
                ' The model is tested again inside the shared branch. Model 4000 treats code 1 as
                ' pre-meal and code 2 as post-meal, and the only other value that reaches this
                ' point, 513, takes the swapped table in the Else branch.
                If CInt(pbs_Datas(19)) = 4000 Then
                    If pbs_Language = "Korean" Then
                        ' Field 2 of the entry is the event code. The text picked by the matching
                        ' case stays in pvs_meal_event until the row writer further down copies it
                        ' into column 3.
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        ' vs_temp is a String compared against numeric Case values, so VB converts
                        ' it for the comparison; show_Glucose_Data left out codes that are not
                        ' numbers.
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "보통"
                            Case 1
                                pvs_meal_event = "식전"
                            Case 2
                                pvs_meal_event = "식후"
                            Case 3
                                pvs_meal_event = "주의"
                            Case Else
                                ' Case Else gives the same text as code 0, so an unknown code such
                                ' as 7 reads as an unselected event instead of keeping the
                                ' previous row's text.
                                pvs_meal_event = "보통"
                        End Select
                    ElseIf pbs_Language = "Spanish" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 1
                                pvs_meal_event = "Antes de comer"
                            Case 2
                                pvs_meal_event = "Después de comer"
                            Case 3
                                pvs_meal_event = "Atención"
                            Case Else
                                pvs_meal_event = "Not Chosen"
                        End Select
                    ElseIf pbs_Language = "Chinese" Then
                        ' The Chinese table pairs each code with the same meaning as the Korean
                        ' one, and its Case Else also repeats the code 0 text.
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "正常"
                            Case 1
                                pvs_meal_event = "餐前"
                            Case 2
                                pvs_meal_event = "餐后"
                            Case 3
                                pvs_meal_event = "注意"
                            Case Else
                                pvs_meal_event = "正常"
                        End Select
                    ElseIf pbs_Language = "Deutsch" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 1
                                pvs_meal_event = "Vor dem Essen"
                            Case 2
                                pvs_meal_event = "Nach dem Essen"
                            Case 3
                                pvs_meal_event = "Achtung"
                            Case Else
                                pvs_meal_event = "Not Chosen"
                        End Select
                    ElseIf pbs_Language = "French" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 1
                                pvs_meal_event = "Avant les repas"
                            Case 2
                                pvs_meal_event = "Après les repas"
                            Case 3
                                pvs_meal_event = "Attention"
                            Case Else
                                ' In French an unmatched code shows a different word from code 0,
                                ' so codes 0 and 9 give different event text in this language.
                                pvs_meal_event = "normale"
                        End Select
                    ElseIf pbs_Language = "Portuguese" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 1
                                pvs_meal_event = "Antes da refeição"
                            Case 2
                                pvs_meal_event = "Após a Refeição"
                            Case 3
                                pvs_meal_event = "Atenção"
                            Case Else
                                pvs_meal_event = "Not Chosen"
                        End Select
                    ElseIf pbs_Language = "Polish" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "nie Wybrany"
                            Case 1
                                pvs_meal_event = "Przed posiłkiem"
                            Case 2
                                pvs_meal_event = "po posiłku"
                            Case 3
                                pvs_meal_event = "Uwaga"
                            Case Else
                                pvs_meal_event = "nie Wybrany"
                        End Select
                    ElseIf pbs_Language = "Italian" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Non Scelto"
                            Case 1
                                pvs_meal_event = "Prima del pasto"
                            Case 2
                                pvs_meal_event = "Dopo il pasto"
                            Case 3
                                pvs_meal_event = "Attenzione"
                            Case Else
                                pvs_meal_event = "Non Scelto"
                        End Select

                    ElseIf pbs_Language = "Malaysian" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Tidak Dipilih"
                            Case 1
                                pvs_meal_event = "Sebelum makan"
                            Case 2
                                pvs_meal_event = "Selepas makan"
                            Case 3
                                pvs_meal_event = "Perhatian"
                            Case Else
                                pvs_meal_event = "Tidak Dipilih"
                        End Select

                    Else
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 1
                                pvs_meal_event = "PreMeal"
                            Case 2
                                pvs_meal_event = "PostMeal"
                            Case 3
                                pvs_meal_event = "Attn"
                            Case Else
                                pvs_meal_event = "Not Chosen"
                        End Select
                    End If
                Else
                    ' For meter model 513, event codes 1 and 2 have the opposite meaning from the
                    ' 4000 branch: 2 is pre-meal and 1 is post-meal. There is no Case Else, so any
                    ' other code keeps the event text from the previous row.
                    If pbs_Language = "Korean" Then
                        ' For model 513 the language switch matches the 4000 one, but codes 1 and
                        ' 2 swap texts, and code 3 shows the same "C/S" text in every language.
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "보통"
                            Case 2
                                pvs_meal_event = "식전"
                            Case 1
                                pvs_meal_event = "식후"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "Spanish" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 2
                                pvs_meal_event = "Antes de comer"
                            Case 1
                                pvs_meal_event = "Después de comer"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "Chinese" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "正常"
                            Case 2
                                pvs_meal_event = "餐前"
                            Case 1
                                pvs_meal_event = "餐后"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "Deutsch" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 2
                                pvs_meal_event = "Vor dem Essen"
                            Case 1
                                pvs_meal_event = "Nach dem Essen"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "French" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 2
                                pvs_meal_event = "Avant les repas"
                            Case 1
                                pvs_meal_event = "Après les repas"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "Portuguese" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 2
                                pvs_meal_event = "Antes da refeição"
                            Case 1
                                pvs_meal_event = "Após a Refeição"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "Polish" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "nie Wybrany"
                            Case 2
                                pvs_meal_event = "Przed posiłkiem"
                            Case 1
                                pvs_meal_event = "po posiłku"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "Italian" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Non Scelto"
                            Case 2
                                pvs_meal_event = "Prima del pasto"
                            Case 1
                                pvs_meal_event = "Dopo il pasto"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    ElseIf pbs_Language = "Malaysian" Then
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Tidak Dipilih"
                            Case 2
                                pvs_meal_event = "Sebelum makan"
                            Case 1
                                pvs_meal_event = "Selepas makan"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    Else
                        vs_temp = pbs_gluc_T_data(vi_i, 2)
                        Select Case vs_temp
                            Case 0
                                pvs_meal_event = "Not Chosen"
                            Case 2
                                pvs_meal_event = "PreMeal"
                            Case 1
                                pvs_meal_event = "PostMeal"
                            Case 3
                                pvs_meal_event = "C/S"
                        End Select
                    End If

                End If
            ElseIf CInt(pbs_Datas(19)) = 3000 Then
                ' Model 3000 has its own code table: 0 is unselected, 1 is post-meal, and 3 to 6
                ' are exercise, stress, attention and plasma. There is no pre-meal entry. An
                ' unmatched code, 2 included, gets the code 0 text in every language but French.
                If pbs_Language = "Korean" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    ' vs_temp is compared with 0, 1 and 3 to 6 in turn. The first matching Case
                    ' sets the text and the rest are not tested.
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "보통"
                        Case 1
                            pvs_meal_event = "식후"
                        Case 3
                            pvs_meal_event = "운동"
                        Case 4
                            pvs_meal_event = "스트레스"
                        Case 5
                            pvs_meal_event = "주의"
                        Case 6
                            pvs_meal_event = "플라즈마"
                        Case Else
                            pvs_meal_event = "보통"
                    End Select
                ElseIf pbs_Language = "Spanish" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "Not Chosen"
                        Case 1
                            pvs_meal_event = "Después de comer"
                        Case 3
                            pvs_meal_event = "Ejercicio físico"
                        Case 4
                            pvs_meal_event = "Estrés"
                        Case 5
                            pvs_meal_event = "Atención"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "Not Chosen"
                    End Select
                ElseIf pbs_Language = "Chinese" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "正常"
                        Case 1
                            pvs_meal_event = "餐后"
                        Case 3
                            pvs_meal_event = "运动"
                        Case 4
                            pvs_meal_event = "压力"
                        Case 5
                            pvs_meal_event = "注意"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "正常"
                    End Select
                ElseIf pbs_Language = "Deutsch" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "Not Chosen"
                        Case 1
                            pvs_meal_event = "Nach dem Essen"
                        Case 3
                            pvs_meal_event = "Bewegung"
                        Case 4
                            pvs_meal_event = "Stress"
                        Case 5
                            pvs_meal_event = "Achtung"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "Not Chosen"
                    End Select
                ElseIf pbs_Language = "French" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "Not Chosen"
                        Case 1
                            pvs_meal_event = "Après les repas"
                        Case 3
                            pvs_meal_event = "Exercice physique"
                        Case 4
                            pvs_meal_event = "stress"
                        Case 5
                            pvs_meal_event = "Attention"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "normale"
                    End Select
                ElseIf pbs_Language = "Portuguese" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "Not Chosen"
                        Case 1
                            pvs_meal_event = "Após a Refeição"
                        Case 3
                            pvs_meal_event = "Exercício"
                        Case 4
                            pvs_meal_event = "Estresse"
                        Case 5
                            pvs_meal_event = "Atenção"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "Not Chosen"
                    End Select
                ElseIf pbs_Language = "Polish" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "nie Wybrany"
                        Case 1
                            pvs_meal_event = "po posiłku"
                        Case 3
                            pvs_meal_event = "ćwiczenie"
                        Case 4
                            pvs_meal_event = "stres"
                        Case 5
                            pvs_meal_event = "Uwaga"
                        Case 6
                            pvs_meal_event = "osocze"
                        Case Else
                            pvs_meal_event = "nie Wybrany"
                    End Select
                ElseIf pbs_Language = "Italian" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "Non Scelto"
                        Case 1
                            pvs_meal_event = "Dopo il pasto"
                        Case 3
                            pvs_meal_event = "Attività fisica"
                        Case 4
                            pvs_meal_event = "Stress"
                        Case 5
                            pvs_meal_event = "Attenzione"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "Non Scelto"
                    End Select
                ElseIf pbs_Language = "Malaysian" Then
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "Tidak Dipilih"
                        Case 1
                            pvs_meal_event = "Selepas makan"
                        Case 3
                            pvs_meal_event = "Senaman"
                        Case 4
                            pvs_meal_event = "Tekanan"
                        Case 5
                            pvs_meal_event = "Perhatian"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "Tidak Dipilih"
                    End Select

                Else
                    vs_temp = pbs_gluc_T_data(vi_i, 2)
                    Select Case vs_temp
                        Case 0
                            pvs_meal_event = "Not Chosen"
                        Case 1
                            pvs_meal_event = "PostMeal"
                        Case 3
                            pvs_meal_event = "Exercise"
                        Case 4
                            pvs_meal_event = "Stress"
                        Case 5
                            pvs_meal_event = "Attn"
                        Case 6
                            pvs_meal_event = "Plazma"
                        Case Else
                            pvs_meal_event = "Not Chosen"
                    End Select
                End If
            End If

            ' The model test is repeated to choose how the row is written. For a model value other
            ' than 4000, 513 or 3000 neither branch runs, and the entry falls through to Enterin
            ' without adding a row.
            If CInt(pbs_Datas(19)) = 4000 Or CInt(pbs_Datas(19)) = 513 Then
                ' Rows with event code 3 are not listed for meter models 4000 and 513. They are
                ' therefore absent from every summary value too.
                If pbs_gluc_T_data(vi_i, 2) = 3 Then GoTo Enterin
                ' Each listed reading appends one row and then fills it through RowCount - 1.
                sheet.RowCount = sheet.RowCount + 1
                Me.Update()
                ' Column 0 gets the stored date text unchanged for now. The date filter above has
                ' already passed this text through CType to Date, so any entry that gets here
                ' holds parseable date text. The memo pass depends on that when it parses the cell
                ' again.
                sheet.Cells(sheet.RowCount - 1, 0).Text = pbs_gluc_T_data(vi_i, 0)
                ' Column 1 takes its time from field 3 of the stored entry, formatted as 24-hour
                ' HH:mm. The date in column 0 is copied as stored.
                sheet.Cells(sheet.RowCount - 1, 1).Text = Format(CType(pbs_gluc_T_data(vi_i, 3), DateTime), "HH:mm")   ' 시간
                ' The result is stored as text here. Later steps read it back through Value for
                ' arithmetic, so it must be numeric.
                sheet.Cells(sheet.RowCount - 1, 2).Text = pbs_gluc_T_data(vi_i, 1)

                ' A result is shown in red when it is above pbs_Total_T(1) or below
                ' pbs_Total_T(0). A value equal to a bound stays black.
                If pbs_gluc_T_data(vi_i, 1) > CDbl(pbs_Total_T(1)) Or pbs_gluc_T_data(vi_i, 1) < CDbl(pbs_Total_T(0)) Then
                    ' Comparing the text field with a Double makes VB convert the field to Double
                    ' first. With bounds 70 and 180, readings of 65 and 181 turn red while 70 and
                    ' 180 stay black.
                    sheet.Cells(sheet.RowCount - 1, 2).ForeColor = Color.Red
                Else
                    ' Black is also set explicitly, so every listed row gets a definite colour
                    ' whichever way the test falls.
                    sheet.Cells(sheet.RowCount - 1, 2).ForeColor = Color.Black
                End If

                ' pvs_meal_event is neither declared nor cleared in this method. Whenever the
                ' lookup above assigns nothing, it still holds the text from the previous entry,
                ' or from a previous call of this method.
                sheet.Cells(sheet.RowCount - 1, 3).Text = pvs_meal_event
                ' The input column uses the same language names as the header. Field 4 only picks
                ' between the automatic and the manual label, and the field itself is never shown.
                If pbs_Language = "Korean" Then
                    ' Only the exact value "A" counts as automatic input. Anything else, including
                    ' an empty field, is shown as manual.
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "자동"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "수동"
                    End If
                ElseIf pbs_Language = "Spanish" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                ElseIf pbs_Language = "Chinese" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "自动"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "手册"
                    End If
                ElseIf pbs_Language = "Deutsch" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Handbuch"
                    End If
                ElseIf pbs_Language = "French" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "manuel"
                    End If
                ElseIf pbs_Language = "Portuguese" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "carro"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                ElseIf pbs_Language = "Polish" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "automatyczny"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "podręcznik"
                    End If
                ElseIf pbs_Language = "Italian" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "manuale"
                    End If
                ElseIf pbs_Language = "Malaysian" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                Else
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                End If
            ElseIf CInt(pbs_Datas(19)) = 3000 Then
                ' For meter model 3000, rows with event code 5 are left out of the table and the
                ' summary. Code 2 has no case in this branch and shows the Case Else text.
                If pbs_gluc_T_data(vi_i, 2) = 5 Then GoTo Enterin
                ' Rows for model 3000 are written with the same column layout as in the 4000/513
                ' branch. Only the excluded event code differs: 5 here, 3 there.
                sheet.RowCount = sheet.RowCount + 1
                Me.Update()
                sheet.Cells(sheet.RowCount - 1, 0).Text = pbs_gluc_T_data(vi_i, 0)
                ' Field 3 is parsed as a DateTime and cut to 24-hour HH:mm, so seconds never reach
                ' the grid. The memo pass later parses this short text back with CDate to build
                ' the HHmm part of the file name.
                sheet.Cells(sheet.RowCount - 1, 1).Text = Format(CType(pbs_gluc_T_data(vi_i, 3), DateTime), "HH:mm")   ' 시간
                ' As in the other branch, the raw result text goes into the cell. The statistics
                ' pass and the unit conversion both read it back from the grid, not from
                ' pbs_gluc_T_data.
                sheet.Cells(sheet.RowCount - 1, 2).Text = pbs_gluc_T_data(vi_i, 1)

                If pbs_gluc_T_data(vi_i, 1) > CDbl(pbs_Total_T(1)) Or pbs_gluc_T_data(vi_i, 1) < CDbl(pbs_Total_T(0)) Then
                    sheet.Cells(sheet.RowCount - 1, 2).ForeColor = Color.Red
                Else
                    sheet.Cells(sheet.RowCount - 1, 2).ForeColor = Color.Black
                End If

                sheet.Cells(sheet.RowCount - 1, 3).Text = pvs_meal_event
                If pbs_Language = "Korean" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "자동"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "수동"
                    End If
                ElseIf pbs_Language = "Spanish" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                ElseIf pbs_Language = "Chinese" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "自动"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "手册"
                    End If
                ElseIf pbs_Language = "Deutsch" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Handbuch"
                    End If
                ElseIf pbs_Language = "French" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "manuel"
                    End If
                ElseIf pbs_Language = "Portuguese" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "carro"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                ElseIf pbs_Language = "Polish" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "automatyczny"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "podręcznik"
                    End If
                ElseIf pbs_Language = "Italian" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "manuale"
                    End If
                ElseIf pbs_Language = "Malaysian" Then
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                Else
                    If pbs_gluc_T_data(vi_i, 4) = "A" Then
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Auto"
                    Else
                        sheet.Cells(sheet.RowCount - 1, 4).Text = "Manual"
                    End If
                End If
            End If

' The date filter and both event-code exclusions jump here, so a skipped entry adds no row and
' leaves the grid exactly as it was.
Enterin:
        Next

        ' Statistics come from the grid after every reading has been listed and before the summary
        ' rows exist. Entries dropped by the date or event filters are therefore not counted, and
        ' the summary rows cannot feed into their own totals.
        For vi_i = 0 To sheet.RowCount - 1
            Me.Update()

            ' Value is read back from text set earlier. For readings of 100, 150 and 200 the pass
            ' ends with total 450, count 3, high 200 and low 100, so the Average row shows 150.
            v_T_total += sheet.Cells(vi_i, 2).Value
            v_T_measure_cnt += 1
            ' With the maximum starting at 0, a reading only replaces it when it is 0 or more.
            If sheet.Cells(vi_i, 2).Value >= v_T_high Then
                v_T_high = sheet.Cells(vi_i, 2).Value
            End If

            ' With <= an equal value just reassigns the same minimum. The first reading at or
            ' below 1000 sets the low, and each later smaller reading lowers it.
            If sheet.Cells(vi_i, 2).Value <= v_T_low Then
                v_T_low = sheet.Cells(vi_i, 2).Value
            End If

            ' The target bounds go through CInt here but through CDbl for the red flag above. A
            ' fractional bound is therefore rounded first: 70.5 becomes 70, because CInt rounds
            ' half to even. Both ends of the range are inclusive.
            If CInt(pbs_Total_T(0)) <= sheet.Cells(vi_i, 2).Value And _
               CInt(pbs_Total_T(1)) >= sheet.Cells(vi_i, 2).Value Then
                ' With bounds 70 and 180, readings of 65, 70, 180 and 181 give an in-target count
                ' of 2. The two readings that sit on the bounds count, and the two outside do not.
                v_T_target_cnt += 1
            End If

        Next

        ' Five summary rows are appended in fixed order: average, max, min, in-target count and
        ' number of readings. Later code addresses them as RowCount - 5 through RowCount - 1.
        sheet.RowCount += 5

        ' Each summary label spans the date and time columns, so the figure lands under Result.
        sheet.AddSpanCell(sheet.RowCount - 1, 0, 1, 2)
        ' Together with the span on the last row above, these calls cover all five summary rows.
        ' Each one joins columns 0 and 1 of a single row.
        sheet.AddSpanCell(sheet.RowCount - 2, 0, 1, 2)
        sheet.AddSpanCell(sheet.RowCount - 3, 0, 1, 2)
        sheet.AddSpanCell(sheet.RowCount - 4, 0, 1, 2)
        sheet.AddSpanCell(sheet.RowCount - 5, 0, 1, 2)

        ' Summary labels use the same language switch, with English in Else. Each label goes into
        ' column 0 of its spanned pair, and the figures are written to column 2 once this switch
        ' is done.
        If pbs_Language = "Korean" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "평균"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "최대"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "최소"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "목표치내"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "측정수"

        ElseIf pbs_Language = "Spanish" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "promedio"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "Máx"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "Mín"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "Dentro del valor objetivo"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "Valor de medición"

        ElseIf pbs_Language = "Chinese" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "平均"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "最大"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "最小"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "目标值范围内"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "测定数"

        ElseIf pbs_Language = "Deutsch" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "Durchschnitt"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "Maximum"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "Minimum"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "Innerhalb der Zielvorgabe"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "Anzahl der Messung"

        ElseIf pbs_Language = "French" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "Moyenne"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "MAX"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "MIN"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "Dans l’objectif"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "Lecture des mesures"

        ElseIf pbs_Language = "Portuguese" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "Média"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "MAX"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "MIN"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "Na meta"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "leituras"

        ElseIf pbs_Language = "Polish" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "Średnia"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "Maksimum"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "Minimum"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "W zakresie docelowym"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "Liczba odczytów"


        ElseIf pbs_Language = "Italian" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "Media"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "MAX"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "MIN"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "Nell’obiettivo"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "leituras"

        ElseIf pbs_Language = "Malaysian" Then
            sheet.Cells(sheet.RowCount - 5, 0).Text = "Sederhana"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "MAX"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "MIN"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "Dalam sasaran"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "Beberapa langkah"

        Else
            sheet.Cells(sheet.RowCount - 5, 0).Text = "Average"
            sheet.Cells(sheet.RowCount - 4, 0).Text = "MAX"
            sheet.Cells(sheet.RowCount - 3, 0).Text = "MIN"
            sheet.Cells(sheet.RowCount - 2, 0).Text = "In Target Range"
            sheet.Cells(sheet.RowCount - 1, 0).Text = "# of Readings"

        End If

        ' Average is total / count, formatted to a whole number as text. Both values are Double,
        ' so an empty table divides 0 by 0 without raising an exception.
        sheet.Cells(sheet.RowCount - 5, 2).Value = Format(v_T_total / v_T_measure_cnt, "0")
        ' MAX and MIN are stored as Double values here. The unit pass below replaces them with
        ' formatted text in the chosen unit.
        sheet.Cells(sheet.RowCount - 4, 2).Value = v_T_high
        sheet.Cells(sheet.RowCount - 3, 2).Value = v_T_low
        ' The in-target count and the reading count sit in the last two rows, which the unit pass
        ' never reaches, so they stay plain numbers in either unit.
        sheet.Cells(sheet.RowCount - 2, 2).Value = v_T_target_cnt
        ' Because v_T_measure_cnt counts reading rows, this figure also equals RowCount - 5 at
        ' this point.
        sheet.Cells(sheet.RowCount - 1, 2).Value = v_T_measure_cnt

        ' Shading marks the summary rows apart from the readings.
        sheet.Rows(sheet.RowCount - 5).BackColor = Color.Bisque
        sheet.Rows(sheet.RowCount - 4).BackColor = Color.Bisque
        sheet.Rows(sheet.RowCount - 3).BackColor = Color.Bisque
        sheet.Rows(sheet.RowCount - 2).BackColor = Color.Bisque
        sheet.Rows(sheet.RowCount - 1).BackColor = Color.Bisque

        ' The second alignment pass also covers the five summary rows added since the first pass,
        ' and locks every column.
        For vi_i = 0 To sheet.ColumnCount - 1
            Me.Update()
            sheet.Columns(vi_i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            ' Locking every column makes the finished report read-only in the grid.
            sheet.Columns(vi_i).Locked = True
        Next

        ' pbs_Datas(4) = 1 switches the Result column to mmol/L. Otherwise each value is
        ' reformatted as a whole number.
        If pbs_Datas(4) = 1 Then
            ' This pass runs to RowCount - 3, so it converts the data rows and the Average, MAX
            ' and MIN rows, but leaves the last two summary rows as counts. For example, 126 mg/dL
            ' becomes 126 / 18 = "7.00". Statistics were collected before this step, so they are
            ' computed in mg/dL and converted here with the readings.
            For vi_i = 0 To sheet.RowCount - 3
                ' Blank result cells are skipped so the division is never attempted on them.
                If sheet.Cells(vi_i, 2).Text = "" Then Continue For

                ' Value / 18 works on whatever the cell currently holds. The Average cell holds
                ' formatted text, which VB converts to a number for the division, so an average of
                ' "150" becomes 150 / 18 = 8.333 and is shown as "8.33".
                Try
                    ' Value is replaced by formatted text. A cell that cannot be divided keeps its
                    ' original content because the exception is swallowed.
                    sheet.Cells(vi_i, 2).Value = Format(sheet.Cells(vi_i, 2).Value / 18, "0.00")
                Catch ex As Exception

                End Try
            Next
        Else
            ' In mg/dL mode the same row range is reformatted to whole numbers, so a stored
            ' reading of 126.4 shows as "126". Format rounds rather than truncates.
            For vi_i = 0 To sheet.RowCount - 3
                If sheet.Cells(vi_i, 2).Text = "" Then Continue For

                ' A cell whose Value cannot become a Double keeps its content, and the pass goes
                ' on to the next row.
                Try
                    ' CDbl turns the cell's Value into a Double before formatting, so a MAX of 200
                    ' becomes the text "200". The Average text is already whole and comes back
                    ' unchanged.
                    sheet.Cells(vi_i, 2).Value = Format(CDbl(sheet.Cells(vi_i, 2).Value), "0")
                Catch ex As Exception

                End Try
            Next

        End If

        ' memo put
        For vi_i = 0 To sheet.RowCount - 6
            ' The loop ends at RowCount - 6, the last reading row, so the five summary rows get
            ' neither a memo nor a date rewrite. With no readings the upper bound is -1 and the
            ' loop does not run.
            Me.Update()

            ' Only a setting of exactly 0 builds the name straight from the result text. Any other
            ' value takes the branch below, which multiplies the displayed result by 18.
            If pbs_Datas(4) = 0 Then
                ' Memo file name is StartPath\Data\<pbs_Datas(3)>_<yyyyMMdd><HHmm>_<result>.dba,
                ' built from the date, time and result cells. This must run before the date cell
                ' is rewritten below, because it parses the original date text.
                vs_memo_file = pbs_StartPath & "\Data\" & pbs_Datas(3) & "_" & Format(CDate(sheet.Cells(vi_i, 0).Value), "yyyyMMdd") & _
                               Format(CDate(sheet.Cells(vi_i, 1).Value), "HHmm") & "_" & _
                               sheet.Cells(vi_i, 2).Text & ".dba"

                ' A missing memo file leaves the Memo cell empty. Read errors are ignored, so one
                ' unreadable file does not stop the remaining rows.
                If File.Exists(vs_memo_file) Then
                    ' The whole file content, line breaks included, becomes the Memo cell text in
                    ' a single assignment. A file that does not exist leaves the cell as it is.
                    Try
                        ' Memo files are read as UTF-8 text.
                        sheet.Cells(vi_i, 5).Text = My.Computer.FileSystem.ReadAllText(vs_memo_file, System.Text.Encoding.UTF8)
                    Catch ex As Exception

                    End Try
                End If


            Else
                ' In mmol/L mode the displayed value is multiplied back by 18 and rounded, so the
                ' file name uses the mg/dL result. For example, a stored 125 shows as 6.94, and
                ' 6.94 * 18 = 124.92 formats back to "125". The name must match the one used when
                ' the memo was saved, or the memo is not found.
                vs_memo_file = pbs_StartPath & "\Data\" & pbs_Datas(3) & "_" & Format(CDate(sheet.Cells(vi_i, 0).Value), "yyyyMMdd") & _
                               Format(CDate(sheet.Cells(vi_i, 1).Value), "HHmm") & "_" & _
                               Format(sheet.Cells(vi_i, 2).Text * 18, "0") & ".dba"

                ' Same existence check and same ignored read errors as the mg/dL branch. Only the
                ' result part of the file name differs.
                If File.Exists(vs_memo_file) Then
                    Try
                        sheet.Cells(vi_i, 5).Text = My.Computer.FileSystem.ReadAllText(vs_memo_file, System.Text.Encoding.UTF8)
                    Catch ex As Exception

                    End Try
                End If

            End If

            ' The date cell is rebuilt from year, month and day and shown with ToShortDateString.
            ' The time part is dropped, so the cell follows the current culture's short date
            ' format.
            vs_year = Format(CDate(sheet.Cells(vi_i, 0).Text), "yyyy")
            ' The year goes through Format "yyyy" and CInt, month and day come straight from
            ' CDate, and the time of day is fixed. The new value therefore keeps the parsed
            ' calendar day. The cell text is parsed three times here, each time using the current
            ' culture.
            v_datetime = New Date(CInt(vs_year), CDate(sheet.Cells(vi_i, 0).Text).Month, CDate(sheet.Cells(vi_i, 0).Text).Day, 12, 14, 0)
            ' The cell now holds the culture's short date with no time, which differs from the
            ' stored text whenever the stored form is not already that short date. The memo name
            ' for this row was built from the old text before this overwrite.
            sheet.Cells(vi_i, 0).Text = v_datetime.ToShortDateString


        Next
        ' This clears only the local reference. The sheet stays owned by FpSpread1.
        sheet = Nothing
    End Sub

End Class
