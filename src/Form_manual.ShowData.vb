' Loads glucose readings from a comma-separated file into the form's spread sheet and rewrites
' them for display in the user's language. Show_Data reads the file first. If the load throws, it
' shows a message, closes the form with a Cancel result and stops. Otherwise it sets the header
' captions and fills ComboBox1's event list from pbs_Language and the model number in
' pbs_Datas(19). It then rewrites each row in place: time, input flag, glucose value, event code
' and date. The shared pbs_ values must be set before the call, and the per-row steps depend on
' their order because later steps re-parse text written by earlier ones.
Partial Public Class Form_manual
	Inherits System.Windows.Forms.Form

	Private Sub Show_Data()
		Dim sheet As FarPoint.Win.Spread.SheetView
		' Starts as False and is set only when the load succeeds but the first cell is blank. That
		' path shows a message but, unlike the Catch path, leaves the form open with an empty
		' grid.
		Dim empty_Data As Boolean
		' Local alias for the active sheet; every later read and write goes through it, so the
		' sheet that is active at call time is the one filled.
		sheet = Me.FpSpread1.ActiveSheet

		' Reads the readings file named by pbs_Datas(3) under the data folder. Rows are split on
		' LF and cells on commas, the file is decoded as UTF-8, and no header row is read from it.
		' The columns are date, glucose value, event code, time and input flag, in that order. A
		' file that cannot be read goes to the Catch below.
		Try
			sheet.LoadTextFile(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba", FarPoint.Win.Spread.TextFileFlags.ForceCellDelimiter, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbLf, ",", "", System.Text.Encoding.UTF8)
			' Only the first cell is tested, so a file whose first line begins with a comma also
			' counts as empty, even if later rows hold data.
			If sheet.Cells(0, 0).Text = "" Then
				If pbs_Language = "Korean" Then
					MsgBox("데이터가 없습니다.")
				ElseIf pbs_Language = "Spanish" Then
					MsgBox("No hay datos")
				ElseIf pbs_Language = "Chinese" Then
					MsgBox("无数据")
				ElseIf pbs_Language = "Deutsch" Then
					MsgBox("keine Daten")
				ElseIf pbs_Language = "French" Then
					MsgBox("Pas de donnée")
				ElseIf pbs_Language = "Portuguese" Then
					MsgBox("Não há dados")
				ElseIf pbs_Language = "Polish" Then
					MsgBox("Brak danych")
				ElseIf pbs_Language = "Italian" Then
					MsgBox("Non ci sono dati")
				ElseIf pbs_Language = "Malaysian" Then
					MsgBox("Tiada data")
				Else
					MsgBox("No data")
				End If
				' Execution still continues through the header and combo setup below; the loaded
				' rows are dropped only after that, at the empty_Data check.
				empty_Data = True
			End If
		Catch ex As Exception
			' Any exception from the load lands here, whether the file is missing or unreadable or
			' the path cannot be formed. The user sees the same no-data message as for an empty
			' file.
			If pbs_Language = "Korean" Then
				MsgBox("데이터가 없습니다.")
			ElseIf pbs_Language = "Spanish" Then
				MsgBox("No hay datos")
			ElseIf pbs_Language = "Chinese" Then
				MsgBox("无数据")
			ElseIf pbs_Language = "Deutsch" Then
				MsgBox("keine Daten")
			ElseIf pbs_Language = "French" Then
				MsgBox("Pas de donnée")
			ElseIf pbs_Language = "Portuguese" Then
				MsgBox("Não há dados")
			ElseIf pbs_Language = "Polish" Then
				MsgBox("Brak danych")
			ElseIf pbs_Language = "Italian" Then
				MsgBox("Non ci sono dati")
			ElseIf pbs_Language = "Malaysian" Then
				MsgBox("Tiada data")
			Else
				MsgBox("No data")
			End If
			' For a form shown modally, the caller sees Cancel. Exit Sub skips all header, combo
			' and row setup, so nothing else on the form is prepared.
			Me.DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
			Exit Sub
		End Try

		Try
			' Stops the user from dragging the five column widths. Any exception in this block is
			' swallowed, so header captions are still set below.
			sheet.ColumnHeader.Columns(0).Resizable = False
			sheet.ColumnHeader.Columns(1).Resizable = False
			sheet.ColumnHeader.Columns(2).Resizable = False
			sheet.ColumnHeader.Columns(3).Resizable = False
			sheet.ColumnHeader.Columns(4).Resizable = False
		Catch ex As Exception

		End Try

		' Header captions come from pbs_Language, not from the file, because the load above reads
		' no header row. Any language string not listed, including an empty one, falls to the
		' English captions in the Else branch.
		If pbs_Language = "Korean" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "날짜"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "혈당값"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "이벤트"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "시간"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "입력"
		ElseIf pbs_Language = "Spanish" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "Fecha"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "Valor de glucemia"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "Estado"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "Hora"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "Ingreso"
		ElseIf pbs_Language = "Chinese" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "日期"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "血糖值"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "情况"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "时间"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "输入"
		ElseIf pbs_Language = "Deutsch" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "Datum"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "Blut -Glykosevorgabe"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "Zustand"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "Zeit"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "Eingeben"
		ElseIf pbs_Language = "French" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "Jour"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "Valeur"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "cas"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "temps"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "entrée"
		ElseIf pbs_Language = "Portuguese" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "data"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "Résultat du taux de glycémie"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "Evénement"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "Temps"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "Entrez"
		ElseIf pbs_Language = "Polish" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "danych"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "wartość"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "wydarzenie"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "Czas"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "Dane wejściowe"
		ElseIf pbs_Language = "Italian" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "Data"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "valore"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "evento"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "tempo"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "ingresso"
		ElseIf pbs_Language = "Malaysian" Then
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "Tarikh"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "Nilai"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "Acara"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "Masa"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "Input"
		Else
			sheet.ColumnHeader.Cells.Get(0, 0).Text = "Date"
			sheet.ColumnHeader.Cells.Get(0, 1).Text = "Value"
			sheet.ColumnHeader.Cells.Get(0, 2).Text = "Event"
			sheet.ColumnHeader.Cells.Get(0, 3).Text = "Time"
			sheet.ColumnHeader.Cells.Get(0, 4).Text = "Input"
		End If
		' Shared by both loops below.
		Dim i As Integer
		' pbs_Datas(19) selects the meter model; only 4000, 3000 and 513 fill ComboBox1. With any
		' other value the combo stays empty and setting SelectedIndex to 0 below raises an
		' exception, so pbs_Datas(19) must hold one of these three when the form opens.
		If CInt(pbs_Datas(19)) = 4000 Then
			' For model 4000, the four entries are in the same order as event codes 0 to 3 are
			' mapped in the row loop. Entry 0 is the normal or not-chosen label.
			If pbs_Language = "Korean" Then
				ComboBox1.Items.Add("보통")
				ComboBox1.Items.Add("식전")
				ComboBox1.Items.Add("식후")
				ComboBox1.Items.Add("주의")
			ElseIf pbs_Language = "Spanish" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Antes de comer")
				ComboBox1.Items.Add("Después de comer")
				ComboBox1.Items.Add("Atención")
			ElseIf pbs_Language = "Chinese" Then
				ComboBox1.Items.Add("正常")
				ComboBox1.Items.Add("餐前")
				ComboBox1.Items.Add("餐后")
				ComboBox1.Items.Add("注意")
			ElseIf pbs_Language = "Deutsch" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Vor dem Essen")
				ComboBox1.Items.Add("Nach dem Essen")
				ComboBox1.Items.Add("Achtung")
			ElseIf pbs_Language = "French" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Avant les repas")
				ComboBox1.Items.Add("Après les repas")
				ComboBox1.Items.Add("Attention")
			ElseIf pbs_Language = "Portuguese" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Antes da refeição")
				ComboBox1.Items.Add("Após a Refeição")
				ComboBox1.Items.Add("Atenção")
			ElseIf pbs_Language = "Polish" Then
				ComboBox1.Items.Add("nie Wybrany")
				ComboBox1.Items.Add("Przed posiłkiem")
				ComboBox1.Items.Add("po posiłku")
				ComboBox1.Items.Add("Uwaga")
			ElseIf pbs_Language = "Italian" Then
				ComboBox1.Items.Add("Non Scelto")
				ComboBox1.Items.Add("Prima del pasto")
				ComboBox1.Items.Add("Dopo il pasto")
				ComboBox1.Items.Add("Attenzione")
			ElseIf pbs_Language = "Malaysian" Then
				ComboBox1.Items.Add("Tidak Dipilih")
				ComboBox1.Items.Add("Sebelum makan")
				ComboBox1.Items.Add("Makan post")
				ComboBox1.Items.Add("Perhatian")
			Else
				ComboBox1.Items.Add("Not Chosen")
				ComboBox1.Items.Add("PreMeal")
				ComboBox1.Items.Add("PostMeal")
				ComboBox1.Items.Add("Attn")
			End If
		ElseIf CInt(pbs_Datas(19)) = 3000 Then
			' Model 3000 gets five entries: normal, post-meal, exercise, stress and attention. The
			' row loop maps codes 0, 1, 3, 4 and 5 to these labels, and code 6 to a label that has
			' no combo entry.
			If pbs_Language = "Korean" Then
				ComboBox1.Items.Add("보통")
				ComboBox1.Items.Add("식후")
				ComboBox1.Items.Add("운동")
				ComboBox1.Items.Add("스트레스")
				ComboBox1.Items.Add("주의")
			ElseIf pbs_Language = "Spanish" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Después de comer")
				ComboBox1.Items.Add("Ejercicio físico")
				ComboBox1.Items.Add("estrés")
				ComboBox1.Items.Add("Atención")
			ElseIf pbs_Language = "Chinese" Then
				ComboBox1.Items.Add("正常")
				ComboBox1.Items.Add("餐后")
				ComboBox1.Items.Add("运动")
				ComboBox1.Items.Add("压力")
				ComboBox1.Items.Add("注意")
			ElseIf pbs_Language = "Deutsch" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Nach dem Essen")
				ComboBox1.Items.Add("Bewegung")
				ComboBox1.Items.Add("Stress")
				ComboBox1.Items.Add("Achtung")
			ElseIf pbs_Language = "French" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Après les repas")
				ComboBox1.Items.Add("Exercice physique")
				ComboBox1.Items.Add("Stress")
				ComboBox1.Items.Add("Attention")
			ElseIf pbs_Language = "Portuguese" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Após a Refeição")
				ComboBox1.Items.Add("Exercício")
				ComboBox1.Items.Add("estresse")
				ComboBox1.Items.Add("Atenção")
			ElseIf pbs_Language = "Polish" Then
				ComboBox1.Items.Add("nie Wybrany")
				ComboBox1.Items.Add("po posiłku")
				ComboBox1.Items.Add("ćwiczenie")
				ComboBox1.Items.Add("stres")
				ComboBox1.Items.Add("Uwaga")
			ElseIf pbs_Language = "Italian" Then
				ComboBox1.Items.Add("Non Scelto")
				ComboBox1.Items.Add("Dopo il pasto")
				ComboBox1.Items.Add("Attività fisica")
				ComboBox1.Items.Add("Stress")
				ComboBox1.Items.Add("Attenzione")
			ElseIf pbs_Language = "Malaysian" Then
				ComboBox1.Items.Add("Tidak Dipilih")
				ComboBox1.Items.Add("Makan post")
				ComboBox1.Items.Add("Senaman")
				ComboBox1.Items.Add("Tekanan")
				ComboBox1.Items.Add("Perhatian")
			Else
				ComboBox1.Items.Add("Not Chosen")
				ComboBox1.Items.Add("PostMeal")
				ComboBox1.Items.Add("Exercise")
				ComboBox1.Items.Add("Stress")
				ComboBox1.Items.Add("Attn")
			End If
		ElseIf CInt(pbs_Datas(19)) = 513 Then
			' Model 513 gets three entries: normal, pre-meal and post-meal. The "C/S" label that
			' the row loop uses for code 3 has no entry here.
			If pbs_Language = "Korean" Then
				ComboBox1.Items.Add("보통")
				ComboBox1.Items.Add("식전")
				ComboBox1.Items.Add("식후")
			ElseIf pbs_Language = "Spanish" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Antes de comer")
				ComboBox1.Items.Add("Después de comer")
			ElseIf pbs_Language = "Chinese" Then
				ComboBox1.Items.Add("正常")
				ComboBox1.Items.Add("餐前")
				ComboBox1.Items.Add("餐后")
			ElseIf pbs_Language = "Deutsch" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Vor dem Essen")
				ComboBox1.Items.Add("Nach dem Essen")
			ElseIf pbs_Language = "French" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Avant les repas")
				ComboBox1.Items.Add("Après les repas")
			ElseIf pbs_Language = "Portuguese" Then
				ComboBox1.Items.Add("Normal")
				ComboBox1.Items.Add("Antes da refeição")
				ComboBox1.Items.Add("Após a Refeição")
			ElseIf pbs_Language = "Polish" Then
				ComboBox1.Items.Add("nie Wybrany")
				ComboBox1.Items.Add("Przed posiłkiem")
				ComboBox1.Items.Add("po posiłku")
			ElseIf pbs_Language = "Italian" Then
				ComboBox1.Items.Add("Non Scelto")
				ComboBox1.Items.Add("Prima del pasto")
				ComboBox1.Items.Add("Dopo il pasto")
			ElseIf pbs_Language = "Malaysian" Then
				ComboBox1.Items.Add("Tidak Dipilih")
				ComboBox1.Items.Add("Sebelum makan")
				ComboBox1.Items.Add("Makan post")
			Else
				ComboBox1.Items.Add("Not Chosen")
				ComboBox1.Items.Add("PreMeal")
				ComboBox1.Items.Add("PostMeal")
			End If
		End If
		' Makes the first, normal or not-chosen, entry the default choice.
		ComboBox1.SelectedIndex = 0
		' Runs over ColumnCount as set by the load, so every column from the file is centered and
		' locked, not only the five that get captions.
		sheet.ColumnHeader.Rows.Get(0).Height = 30
		For i = 0 To sheet.ColumnCount - 1
			sheet.Columns.Get(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
			sheet.Columns.Get(i).Locked = True
		Next

		' Setting RowCount to 0 clears every row loaded when the first cell was empty (for an empty
		' file, its blank row). The row loop is skipped, so no conversion runs.
		If empty_Data Then
			sheet.RowCount = 0
			Exit Sub
		End If

		' Each row is converted inside its own Try. A bad row stops only that row's remaining
		' steps, and the loop moves on to the next row.
		For i = 0 To sheet.RowCount - 1
			Try
				' The time column is converted first. If CDate cannot parse it under the current
				' culture, the whole row is left exactly as loaded, date included.
				sheet.Cells(i, 3).Text = Format(CDate(sheet.Cells(i, 3).Text), "HH:mm")
				' Writes an intermediate yyyy/MM/dd form. The step at the end of the row parses
				' this text again and replaces it with the culture's short date.
				sheet.Cells(i, 0).Text = Format(CDate(sheet.Cells(i, 0).Text), "yyyy/MM/dd")
				' IndexOf is case-sensitive here. Only text containing an uppercase A counts as
				' automatic, so a lowercase "a", an empty cell or any other text becomes the
				' manual label.
				If sheet.Cells(i, 4).Text.IndexOf("A") = -1 Then
					If pbs_Language = "Korean" Then
						sheet.Cells(i, 4).Text = "수동"
					ElseIf pbs_Language = "Spanish" Then
						sheet.Cells(i, 4).Text = "Manual"
					ElseIf pbs_Language = "Chinese" Then
						sheet.Cells(i, 4).Text = "手册"
					ElseIf pbs_Language = "Deutsch" Then
						sheet.Cells(i, 4).Text = "Handbuch"
					ElseIf pbs_Language = "French" Then
						sheet.Cells(i, 4).Text = "manuel"
					ElseIf pbs_Language = "Portuguese" Then
						sheet.Cells(i, 4).Text = "Manual"
					ElseIf pbs_Language = "Polish" Then
						sheet.Cells(i, 4).Text = "podręcznik"
					ElseIf pbs_Language = "Italian" Then
						sheet.Cells(i, 4).Text = "manuale"
					ElseIf pbs_Language = "Malaysian" Then
						sheet.Cells(i, 4).Text = "Manual"
					Else
						sheet.Cells(i, 4).Text = "Manual"
					End If
				Else
					If pbs_Language = "Korean" Then
						sheet.Cells(i, 4).Text = "자동"
					ElseIf pbs_Language = "Spanish" Then
						sheet.Cells(i, 4).Text = "Auto"
					ElseIf pbs_Language = "Chinese" Then
						sheet.Cells(i, 4).Text = "自动"
					ElseIf pbs_Language = "Deutsch" Then
						sheet.Cells(i, 4).Text = "Auto"
					ElseIf pbs_Language = "French" Then
						sheet.Cells(i, 4).Text = "Auto"
					ElseIf pbs_Language = "Portuguese" Then
						sheet.Cells(i, 4).Text = "carro"
					ElseIf pbs_Language = "Polish" Then
						sheet.Cells(i, 4).Text = "automatyczny"
					ElseIf pbs_Language = "Italian" Then
						sheet.Cells(i, 4).Text = "automatico"
					ElseIf pbs_Language = "Malaysian" Then
						sheet.Cells(i, 4).Text = "Auto"
					Else
						sheet.Cells(i, 4).Text = "Auto"
					End If
				End If
				' The flag is re-read for every row. If it is not numeric, CDbl throws on every
				' row, leaving the value and event columns raw and dates in yyyy/MM/dd form, while
				' time and input are already converted.
				If CDbl(pbs_Datas(4)) = 1 Then		'1 mmol/L, 0 mg/dL
					' Divides the stored reading by 18 and keeps two decimals. For example, 126
					' becomes 7.00 and 100 becomes 5.56.
					sheet.Cells(i, 1).Text = Format(CDbl(sheet.Cells(i, 1).Text) / 18, "0.00")
				Else
					' Rounds to a whole number, so a stored 123.6 becomes 124. A non-numeric value
					' throws, and the event and final date steps are skipped for that row.
					sheet.Cells(i, 1).Text = Format(CDbl(sheet.Cells(i, 1).Text), "0")
				End If

				' The model number is converted again for each row. A model other than 4000, 513
				' or 3000 leaves the event code as loaded, and the row still goes on to the date
				' step.
				If CInt(pbs_Datas(19)) = 4000 Then
					If pbs_Language = "Korean" Then
						' The cell text is compared with integer cases, so it is converted to a
						' number first. Non-numeric or empty text throws, which skips the rest of
						' this row, leaving its date in the yyyy/MM/dd form written above (the
						' short-date step at the end is skipped). Codes outside the cases show the
						' normal label.
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "보통"
							Case 1
								sheet.Cells(i, 2).Text = "식전"
							Case 2
								sheet.Cells(i, 2).Text = "식후"
							Case 3
								sheet.Cells(i, 2).Text = "주의"
							Case Else
								sheet.Cells(i, 2).Text = "보통"
						End Select
					ElseIf pbs_Language = "Spanish" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Antes de comer"
							Case 2
								sheet.Cells(i, 2).Text = "Después de comer"
							Case 3
								sheet.Cells(i, 2).Text = "Atención"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Chinese" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "正常"
							Case 1
								sheet.Cells(i, 2).Text = "餐前"
							Case 2
								sheet.Cells(i, 2).Text = "餐后"
							Case 3
								sheet.Cells(i, 2).Text = "注意"
							Case Else
								sheet.Cells(i, 2).Text = "正常"
						End Select
					ElseIf pbs_Language = "Deutsch" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Vor dem Essen"
							Case 2
								sheet.Cells(i, 2).Text = "Nach dem Essen"
							Case 3
								sheet.Cells(i, 2).Text = "Achtung"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "French" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Avant les repas"
							Case 2
								sheet.Cells(i, 2).Text = "Après les repas"
							Case 3
								sheet.Cells(i, 2).Text = "Attention"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Portuguese" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Antes da refeição"
							Case 2
								sheet.Cells(i, 2).Text = "Após a Refeição"
							Case 3
								sheet.Cells(i, 2).Text = "Atenção"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Polish" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "nie Wybrany"
							Case 1
								sheet.Cells(i, 2).Text = "Przed posiłkiem"
							Case 2
								sheet.Cells(i, 2).Text = "po posiłku"
							Case 3
								sheet.Cells(i, 2).Text = "Uwaga"
							Case Else
								sheet.Cells(i, 2).Text = "nie Wybrany"
						End Select
					ElseIf pbs_Language = "Italian" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Non Scelto"
							Case 1
								sheet.Cells(i, 2).Text = "Prima del pasto"
							Case 2
								sheet.Cells(i, 2).Text = "Dopo il pasto"
							Case 3
								sheet.Cells(i, 2).Text = "Attenzione"
							Case Else
								sheet.Cells(i, 2).Text = "Non Scelto"
						End Select
					ElseIf pbs_Language = "Malaysian" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Tidak Dipilih"
							Case 1
								sheet.Cells(i, 2).Text = "Sebelum makan"
							Case 2
								sheet.Cells(i, 2).Text = "Makan post"
							Case 3
								sheet.Cells(i, 2).Text = "Perhatian"
							Case Else
								sheet.Cells(i, 2).Text = "Tidak Dipilih"
						End Select
					Else
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Not Chosen"
							Case 1
								sheet.Cells(i, 2).Text = "PreMeal"
							Case 2
								sheet.Cells(i, 2).Text = "PostMeal"
							Case 3
								sheet.Cells(i, 2).Text = "Attn"
							Case Else
								sheet.Cells(i, 2).Text = "Not Chosen"
						End Select
					End If
				ElseIf CInt(pbs_Datas(19)) = 513 Then
					If pbs_Language = "Korean" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "보통"
							Case 2
								sheet.Cells(i, 2).Text = "식전"
							Case 1
								sheet.Cells(i, 2).Text = "식후"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "보통"
						End Select
					ElseIf pbs_Language = "Spanish" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 2
								sheet.Cells(i, 2).Text = "Antes de comer"
							Case 1
								sheet.Cells(i, 2).Text = "Después de comer"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Chinese" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "正常"
							Case 2
								sheet.Cells(i, 2).Text = "餐前"
							Case 1
								sheet.Cells(i, 2).Text = "餐后"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "正常"
						End Select
					ElseIf pbs_Language = "Deutsch" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 2
								sheet.Cells(i, 2).Text = "Vor dem Essen"
							Case 1
								sheet.Cells(i, 2).Text = "Nach dem Essen"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "French" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 2
								sheet.Cells(i, 2).Text = "Avant les repas"
							Case 1
								sheet.Cells(i, 2).Text = "Après les repas"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Portuguese" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 2
								sheet.Cells(i, 2).Text = "Antes da refeição"
							Case 1
								sheet.Cells(i, 2).Text = "Após a Refeição"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Polish" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "nie Wybrany"
							Case 2
								sheet.Cells(i, 2).Text = "Przed posiłkiem"
							Case 1
								sheet.Cells(i, 2).Text = "po posiłku"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "nie Wybrany"
						End Select
					ElseIf pbs_Language = "Italian" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Non Scelto"
							Case 2
								sheet.Cells(i, 2).Text = "Prima del pasto"
							Case 1
								sheet.Cells(i, 2).Text = "Dopo il pasto"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "Non Scelto"
						End Select
					ElseIf pbs_Language = "Malaysian" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Tidak Dipilih"
							Case 2
								sheet.Cells(i, 2).Text = "Sebelum makan"
							Case 1
								sheet.Cells(i, 2).Text = "Makan post"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "Tidak Dipilih"
						End Select
					Else
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Not Chosen"
							Case 2
								sheet.Cells(i, 2).Text = "PreMeal"
							Case 1
								sheet.Cells(i, 2).Text = "PostMeal"
							Case 3
								sheet.Cells(i, 2).Text = "C/S"
							Case Else
								sheet.Cells(i, 2).Text = "Not Chosen"
						End Select
					End If
				ElseIf CInt(pbs_Datas(19)) = 3000 Then
					If pbs_Language = "Korean" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "보통"
							Case 1
								sheet.Cells(i, 2).Text = "식후"
							Case 3
								sheet.Cells(i, 2).Text = "운동"
							Case 4
								sheet.Cells(i, 2).Text = "스트레스"
							Case 5
								sheet.Cells(i, 2).Text = "주의"
							Case 6
								sheet.Cells(i, 2).Text = "플라즈마"
							Case Else
								sheet.Cells(i, 2).Text = "보통"
						End Select
					ElseIf pbs_Language = "Spanish" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Después de comer"
							Case 3
								sheet.Cells(i, 2).Text = "Ejercicio físico"
							Case 4
								sheet.Cells(i, 2).Text = "estrés"
							Case 5
								sheet.Cells(i, 2).Text = "Atención"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Chinese" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "正常"
							Case 1
								sheet.Cells(i, 2).Text = "餐后"
							Case 3
								sheet.Cells(i, 2).Text = "运动"
							Case 4
								sheet.Cells(i, 2).Text = "压力"
							Case 5
								sheet.Cells(i, 2).Text = "注意"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "正常"
						End Select
					ElseIf pbs_Language = "Deutsch" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Nach dem Essen"
							Case 3
								sheet.Cells(i, 2).Text = "Bewegung"
							Case 4
								sheet.Cells(i, 2).Text = "Stress"
							Case 5
								sheet.Cells(i, 2).Text = "Achtung"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "French" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Après les repas"
							Case 3
								sheet.Cells(i, 2).Text = "Exercice physique"
							Case 4
								sheet.Cells(i, 2).Text = "Stress"
							Case 5
								sheet.Cells(i, 2).Text = "Attention"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Portuguese" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Normal"
							Case 1
								sheet.Cells(i, 2).Text = "Após a Refeição"
							Case 3
								sheet.Cells(i, 2).Text = "Exercício"
							Case 4
								sheet.Cells(i, 2).Text = "estresse"
							Case 5
								sheet.Cells(i, 2).Text = "Atenção"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "Normal"
						End Select
					ElseIf pbs_Language = "Polish" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "nie Wybrany"
							Case 1
								sheet.Cells(i, 2).Text = "po posiłku"
							Case 3
								sheet.Cells(i, 2).Text = "ćwiczenie"
							Case 4
								sheet.Cells(i, 2).Text = "stres"
							Case 5
								sheet.Cells(i, 2).Text = "Uwaga"
							Case 6
								sheet.Cells(i, 2).Text = "osocze"
							Case Else
								sheet.Cells(i, 2).Text = "nie Wybrany"
						End Select
					ElseIf pbs_Language = "Italian" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Non Scelto"
							Case 1
								sheet.Cells(i, 2).Text = "Dopo il pasto"
							Case 3
								sheet.Cells(i, 2).Text = "Attività fisica"
							Case 4
								sheet.Cells(i, 2).Text = "Stress"
							Case 5
								sheet.Cells(i, 2).Text = "Attenzione"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "Non Scelto"
						End Select
					ElseIf pbs_Language = "Malaysian" Then
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Tidak Dipilih"
							Case 1
								sheet.Cells(i, 2).Text = "Makan post"
							Case 3
								sheet.Cells(i, 2).Text = "Senaman"
							Case 4
								sheet.Cells(i, 2).Text = "Tekanan"
							Case 5
								sheet.Cells(i, 2).Text = "Perhatian"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "Tidak Dipilih"
						End Select
					Else
						Select Case sheet.Cells(i, 2).Text
							Case 0
								sheet.Cells(i, 2).Text = "Not Chosen"
							Case 1
								sheet.Cells(i, 2).Text = "PostMeal"
							Case 3
								sheet.Cells(i, 2).Text = "Exercise"
							Case 4
								sheet.Cells(i, 2).Text = "Stress"
							Case 5
								sheet.Cells(i, 2).Text = "Attn"
							Case 6
								sheet.Cells(i, 2).Text = "Plazma"
							Case Else
								sheet.Cells(i, 2).Text = "Not Chosen"
						End Select
					End If
				End If
				' Parses the yyyy/MM/dd text written earlier in this row. The year is taken by
				' formatting it as four digits and then converting it back to an integer.
				Dim year_str As String = Format(CDate(sheet.Cells(i, 0).Text), "yyyy")
				' Builds a new Date from that year, month and day with a fixed time of day. The
				' time part does not appear in the short-date text written next.
				Dim setDate As Date = New Date(CInt(year_str), CDate(sheet.Cells(i, 0).Text).Month, CDate(sheet.Cells(i, 0).Text).Day, 12, 14, 0)
				' The final date text follows the current culture's short-date pattern, so the
				' same file can show different date layouts on different machines.
				sheet.Cells(i, 0).Text = setDate.ToShortDateString
			Catch ex As Exception

			End Try
			' Repaints the form after every row, whether or not the row threw, so the grid visibly
			' updates while a long file is being converted.
			Me.Update()
		Next
		' Only clears the local reference; the sheet and its data stay on the spread control.
		sheet = Nothing
	End Sub

End Class
