' Saves the manual-entry grid to a comma-separated data file and then puts the grid back into its
' on-screen form. Accept_Action makes two passes over the active sheet of FpSpread1, with the save
' between them. The first pass rewrites each row into stored codes. The second pass turns those
' codes back into labels. Both passes pick their tables from pbs_Language and from the mode number
' in pbs_Datas(19), so a label added in one place must also be added in the matching place in the
' other pass. Option Strict Off is what allows integers to be written into cell Text and ComboBox
' items to be assigned to Text without casts.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Partial Public Class Form_manual
    Inherits System.Windows.Forms.Form

#Region "ACCEPT"
	''' <summary>
	''' Turns the active sheet into its saved form, writes it to the data file, then turns columns 2
	''' and 4 back into labels in the current language and column 1 into the member's unit. Column
	''' 0 holds the date, column 1 the value that may be multiplied, column 2 the meal or event
	''' label and column 4 the automatic or manual mark. All work is done in place, row by row.
	''' Nothing here catches errors, so a failing conversion leaves the sheet partly converted and
	''' unsaved.
	''' </summary>
	Private Sub Accept_Action()
		' Both loops reuse this one row index. Each loop sets it afresh from 0, so no value
		' carries over between the passes.
		Dim malSheetrow As Integer
		' Every .Cells call below goes to the sheet that is active when the method starts. The
		' save call works on the same sheet, so the file matches what the first loop produced.
		With FpSpread1.ActiveSheet
			
			' A sheet with no rows skips this loop. SaveTextFileRange still runs with a row count
			' of 0, and the second loop does nothing.
			For malSheetrow = 0 To .RowCount - 1
                ' When pbs_Datas(4) is 1 the value is multiplied by 18 and kept to two decimal
                ' places, so 5.5 becomes 99.00. The cell itself is overwritten and is divided back
                ' after the save, so the grid shows mmol/L again.
                If pbs_Datas(4) = 1 Then
                    ' CDbl reads the cell text using the current culture. Empty or non-numeric
                    ' text throws here and leaves the earlier rows already multiplied. Format then
                    ' rounds to two places, for example 7.13 * 18 = 128.34.
                    .Cells(malSheetrow, 1).Text = Format(CDbl(.Cells(malSheetrow, 1).Text) * 18, "0.00")
                End If
				
				' The date text is parsed three times, once for each part. It is rebuilt as
				' year-month-day without zero padding, so a one-digit month or day stays one
				' digit. The second loop never touches column 0, so the grid keeps this form after
				' Accept.
				.Cells(malSheetrow, 0).Text = Year(CDate(.Cells(malSheetrow, 0).Text)) & "-" & Month(CDate(.Cells(malSheetrow, 0).Text)) & "-" & DateAndTime.Day(CDate(.Cells(malSheetrow, 0).Text))

                ' The mode is read again with CInt on every row. Text that cannot be converted
                ' throws. A value other than 4000, 513 or 3000 skips every event mapping, and
                ' column 2 is saved as it is.
                If CInt(pbs_Datas(19)) = 4000 Then

                    ' The array has five slots, but only indexes 0 to 3 are filled and matched.
                    ' The table is rebuilt for every row, which is harmless because it depends
                    ' only on pbs_Language.
                    Dim li_S As String() = New String(4) {}
                    ' The language is matched by exact string. Any value not listed here falls to
                    ' the English labels in the Else branch.
                    If pbs_Language = "Korean" Then
                        li_S(0) = "보통" '위 "Not Chosen"
                        li_S(1) = "식전" '전 "PreMeal"
                        li_S(2) = "식후" '후 "PostMeal"
                        li_S(3) = "주의"
                    ElseIf pbs_Language = "Spanish" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Antes de comer" '전 "PreMeal"
                        li_S(2) = "Después de comer" '후 "PostMeal"
                        li_S(3) = "Atención"
                    ElseIf pbs_Language = "Chinese" Then
                        li_S(0) = "正常" '위 "Not Chosen"
                        li_S(1) = "餐前" '전 "PreMeal"
                        li_S(2) = "餐后" '후 "PostMeal"
                        li_S(3) = "注意"
                    ElseIf pbs_Language = "Deutsch" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Vor dem Essen" '전 "PreMeal"
                        li_S(2) = "Nach dem Essen" '후 "PostMeal"
                        li_S(3) = "Achtung"
                    ElseIf pbs_Language = "French" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Avant les repas" '전 "PreMeal"
                        li_S(2) = "Après les repas" '후 "PostMeal"
                        li_S(3) = "Attention"
                    ElseIf pbs_Language = "Portuguese" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Antes da refeição" '전 "PreMeal"
                        li_S(2) = "Após a Refeição" '후 "PostMeal"
                        li_S(3) = "Atenção"
                    ElseIf pbs_Language = "Polish" Then
                        li_S(0) = "nie Wybrany" '위 "Not Chosen"
                        li_S(1) = "Przed posiłkiem" '전 "PreMeal"
                        li_S(2) = "po posiłku" '후 "PostMeal"
                        li_S(3) = "Uwaga"
                    ElseIf pbs_Language = "Italian" Then
                        li_S(0) = "Non Scelto" '위 "Not Chosen"
                        li_S(1) = "Prima del pasto" '전 "PreMeal"
                        li_S(2) = "Dopo il pasto" '후 "PostMeal"
                        li_S(3) = "Attenzione"
                    ElseIf pbs_Language = "Malaysian" Then
                        li_S(0) = "Tidak Dipilih" '위 "Not Chosen"
                        li_S(1) = "Sebelum makan" '전 "PreMeal"
                        li_S(2) = "Makan post" '후 "PostMeal"
                        li_S(3) = "Perhatian"
                    Else
                        ' These English labels are also the ones the second loop writes back for
                        ' an unlisted language, so the two passes agree.
                        li_S(0) = "Not Chosen" '위 "Not Chosen"
                        li_S(1) = "PreMeal" '전 "PreMeal"
                        li_S(2) = "PostMeal" '후 "PostMeal"
                        li_S(3) = "Attn"
                    End If

                    ' The cell text has to equal a label exactly. Cases are tried in order, and
                    ' the first match sets the code.
                    Select Case .Cells(malSheetrow, 2).Text
                        Case li_S(0)
                            ' Under Option Strict Off the integer becomes the string "0". The
                            ' second loop relies on this, because it matches the strings "0" to
                            ' "3".
                            .Cells(malSheetrow, 2).Text = 0
                        Case li_S(1)
                            .Cells(malSheetrow, 2).Text = 1
                        Case li_S(2)
                            .Cells(malSheetrow, 2).Text = 2
                        Case li_S(3)
                            .Cells(malSheetrow, 2).Text = 3
                        ' Text that matches no label for the current language, including an empty
                        ' cell, is stored as code 0. It therefore comes back as the not-chosen
                        ' label after the save.
                        Case Else
                            .Cells(malSheetrow, 2).Text = 0
                    End Select

                ElseIf CInt(pbs_Datas(19)) = 513 Then


                    ' The 513 table differs from the 4000 table only in slot 3, which is "C/S" in
                    ' every language.
                    Dim li_S As String() = New String(4) {}
                    If pbs_Language = "Korean" Then
                        li_S(0) = "보통" '위 "Not Chosen"
                        li_S(1) = "식전" '전 "PreMeal"
                        li_S(2) = "식후" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "Spanish" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Antes de comer" '전 "PreMeal"
                        li_S(2) = "Después de comer" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "Chinese" Then
                        li_S(0) = "正常" '위 "Not Chosen"
                        li_S(1) = "餐前" '전 "PreMeal"
                        li_S(2) = "餐后" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "Deutsch" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Vor dem Essen" '전 "PreMeal"
                        li_S(2) = "Nach dem Essen" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "French" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Avant les repas" '전 "PreMeal"
                        li_S(2) = "Après les repas" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "Portuguese" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Antes da refeição" '전 "PreMeal"
                        li_S(2) = "Após a Refeição" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "Polish" Then
                        li_S(0) = "nie Wybrany" '위 "Not Chosen"
                        li_S(1) = "Przed posiłkiem" '전 "PreMeal"
                        li_S(2) = "po posiłku" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "Italian" Then
                        li_S(0) = "Non Scelto" '위 "Not Chosen"
                        li_S(1) = "Prima del pasto" '전 "PreMeal"
                        li_S(2) = "Dopo il pasto" '후 "PostMeal"
                        li_S(3) = "C/S"
                    ElseIf pbs_Language = "Malaysian" Then
                        li_S(0) = "Tidak Dipilih" '위 "Not Chosen"
                        li_S(1) = "Sebelum makan" '전 "PreMeal"
                        li_S(2) = "Makan post" '후 "PostMeal"
                        li_S(3) = "C/S"
                    Else
                        li_S(0) = "Not Chosen" '위 "Not Chosen"
                        li_S(1) = "PreMeal" '전 "PreMeal"
                        li_S(2) = "PostMeal" '후 "PostMeal"
                        li_S(3) = "C/S"
                    End If

                    ' In this mode the codes for pre-meal and post-meal are the reverse of the
                    ' 4000 mode. A pre-meal label is saved as 2 and a post-meal label as 1. The
                    ' second loop undoes this by picking ComboBox1 items in the same crossed
                    ' order.
                    Select Case .Cells(malSheetrow, 2).Text
                        Case li_S(0)
                            .Cells(malSheetrow, 2).Text = 0

                        Case li_S(1)
                            ' Example: the English "PreMeal" is stored as 2 here, while the same
                            ' label is stored as 1 under 4000.
                            .Cells(malSheetrow, 2).Text = 2

                        Case li_S(2)
                            .Cells(malSheetrow, 2).Text = 1
                        Case li_S(3)
                            ' "C/S" is stored as 3 whatever the language, because li_S(3) is the
                            ' same text in every branch above.
                            .Cells(malSheetrow, 2).Text = 3
                        Case Else
                            .Cells(malSheetrow, 2).Text = 0
                    End Select

                ElseIf CInt(pbs_Datas(19)) = 3000 Then

                    ' Six labels are filled, in slots 0 to 5. The codes they map to skip 2, so
                    ' this mode only ever writes 0, 1, 3, 4, 5 or 6.
                    Dim li_S As String() = New String(6) {}
                    ' Here slot 1 is the post-meal label and there is no pre-meal entry. A
                    ' pre-meal label from another mode therefore falls to Case Else and is stored
                    ' as 0.
                    If pbs_Language = "Korean" Then
                        li_S(0) = "보통" '위 "Not Chosen"
                        li_S(1) = "식후"
                        li_S(2) = "운동"
                        li_S(3) = "스트레스"
                        li_S(4) = "주의"
                        li_S(5) = "플라즈마"
                    ElseIf pbs_Language = "Spanish" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Después de comer"
                        li_S(2) = "Ejercicio físico"
                        li_S(3) = "estrés"
                        li_S(4) = "Atención"
                        li_S(5) = "Plazma"
                    ElseIf pbs_Language = "Chinese" Then
                        li_S(0) = "正常" '위 "Not Chosen"
                        li_S(1) = "餐后"
                        li_S(2) = "运动"
                        li_S(3) = "压力"
                        li_S(4) = "注意"
                        li_S(5) = "Plazma"
                    ElseIf pbs_Language = "Deutsch" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Nach dem Essen"
                        li_S(2) = "Bewegung"
                        li_S(3) = "Stress"
                        li_S(4) = "Achtung"
                        li_S(5) = "Plazma"
                    ElseIf pbs_Language = "French" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Après les repas"
                        li_S(2) = "Exercice physique"
                        li_S(3) = "Stress"
                        li_S(4) = "Attention"
                        li_S(5) = "Plazma"
                    ElseIf pbs_Language = "Portuguese" Then
                        li_S(0) = "Normal" '위 "Not Chosen"
                        li_S(1) = "Após a Refeição"
                        li_S(2) = "Exercício"
                        li_S(3) = "estresse"
                        li_S(4) = "Atenção"
                        li_S(5) = "Plazma"
                    ElseIf pbs_Language = "Polish" Then
                        li_S(0) = "nie Wybrany" '위 "Not Chosen"
                        li_S(1) = "po posiłku"
                        li_S(2) = "ćwiczenie"
                        li_S(3) = "stres"
                        li_S(4) = "Uwaga"
                        li_S(5) = "osocze"
                    ElseIf pbs_Language = "Italian" Then
                        li_S(0) = "Non Scelto" '위 "Not Chosen"
                        li_S(1) = "Dopo il pasto"
                        li_S(2) = "Attività fisica"
                        li_S(3) = "Stress"
                        li_S(4) = "Attenzione"
                        li_S(5) = "Plazma"
                    ElseIf pbs_Language = "Malaysian" Then
                        li_S(0) = "Tidak Dipilih" '위 "Not Chosen"
                        li_S(1) = "Makan post"
                        li_S(2) = "Senaman"
                        li_S(3) = "Tekanan"
                        li_S(4) = "Perhatian"
                        li_S(5) = "Plazma"
                    Else
                        ' Slot 5 has the same text in most languages, but Korean and Polish have
                        ' their own. The second loop writes back the same per-language text for
                        ' code 6.
                        li_S(0) = "Not Chosen" '위 "Not Chosen"
                        li_S(1) = "PostMeal"
                        li_S(2) = "Exercise"
                        li_S(3) = "Stress"
                        li_S(4) = "Attn"
                        li_S(5) = "Plazma"
                    End If

                    ' The slot index and the code differ from slot 2 onward. Slot 2 gives 3, slot
                    ' 3 gives 4, slot 4 gives 5 and slot 5 gives 6. For example, "Exercise" is
                    ' saved as 3.
                    Select Case .Cells(malSheetrow, 2).Text
                        Case li_S(0)
                            .Cells(malSheetrow, 2).Text = 0
                        Case li_S(1)
                            .Cells(malSheetrow, 2).Text = 1
                        Case li_S(2)
                            .Cells(malSheetrow, 2).Text = 3
                        Case li_S(3)
                            .Cells(malSheetrow, 2).Text = 4
                        Case li_S(4)
                            .Cells(malSheetrow, 2).Text = 5
                        Case li_S(5)
                            ' Code 6 comes only from the slot-5 label. The second loop maps "6"
                            ' back to that same label.
                            .Cells(malSheetrow, 2).Text = 6
                        Case Else
                            .Cells(malSheetrow, 2).Text = 0
                    End Select
                End If

                ' This table is for the automatic/manual column and applies in every mode. Slot 2
                ' of the three-slot array is never used.
                Dim li_S2 As String()
                li_S2 = New String(2) {}
                ' Several languages use the same texts as English. An "Auto" or "Manual" cell
                ' therefore matches no matter which of those languages is set.
                If pbs_Language = "Korean" Then
                    li_S2(0) = "자동"
                    li_S2(1) = "수동"
                ElseIf pbs_Language = "Spanish" Then
                    li_S2(0) = "Auto"
                    li_S2(1) = "Manual"
                ElseIf pbs_Language = "Chinese" Then
                    li_S2(0) = "自动"
                    li_S2(1) = "手册"
                ElseIf pbs_Language = "Deutsch" Then
                    li_S2(0) = "Auto"
                    li_S2(1) = "Handbuch"
                ElseIf pbs_Language = "French" Then
                    li_S2(0) = "Auto"
                    li_S2(1) = "manuel"
                ElseIf pbs_Language = "Portuguese" Then
                    li_S2(0) = "carro"
                    li_S2(1) = "Manual"
                ElseIf pbs_Language = "Polish" Then
                    li_S2(0) = "automatyczny"
                    li_S2(1) = "podręcznik"
                ElseIf pbs_Language = "Italian" Then
                    li_S2(0) = "automatico"
                    li_S2(1) = "manuale"
                ElseIf pbs_Language = "Malaysian" Then
                    li_S2(0) = "Auto"
                    li_S2(1) = "Manual"
                Else
                    li_S2(0) = "Auto"
                    li_S2(1) = "Manual"
                End If

                ' There is no Case Else here. Text that matches neither label is saved unchanged.
                ' The second loop then decides by whether that text contains "A".
                Select Case .Cells(malSheetrow, 4).Text
                    Case li_S2(0)
                        .Cells(malSheetrow, 4).Text = "A"
                    Case li_S2(1)
                        ' Only "A" and "M" go to the file for matched cells. The rest of the
                        ' program reads these single letters back from the saved file.
                        .Cells(malSheetrow, 4).Text = "M"
                End Select
			Next 
			
			
			' The whole sheet is written, rows and columns from 0, with no headers. The file goes
			' to the Data folder under pbs_StartPath and is named after pbs_Datas(3) with a .dba
			' extension. It uses a comma separator and UTF-8. It must run after the first loop and
			' before the second, because the file has to hold the codes, not the labels.
			.SaveTextFileRange(0, 0, .RowCount, .ColumnCount, pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba", TextFileFlags.None, Model.IncludeHeaders.None, "", ",", "", System.Text.Encoding.UTF8)
			
			' The second pass puts the labels back for display only. Nothing after it saves again,
			' so the file keeps the coded form.
			For malSheetrow = 0 To .RowCount - 1
                If pbs_Datas(4) = 1 Then
                    ' Dividing the saved value again only restores the number to two decimals. For
                    ' example, 5.555 becomes 99.99 in the file and shows as 5.56 afterwards, not
                    ' 5.555.
                    .Cells(malSheetrow, 1).Text = Format(CDbl(.Cells(malSheetrow, 1).Text) / 18, "0.00")
                End If

				' IndexOf is case-sensitive. Any text holding an uppercase "A" becomes the
				' automatic label, and anything else, including an empty cell or "M", becomes the
				' manual label. An unmatched label that contains "A" is therefore shown as
				' automatic.
				If  .Cells(malSheetrow, 4).Text.IndexOf("A") = -1 Then
                    ' The manual texts here have to equal slot 1 of li_S2 for the same language.
                    ' If they do, a second Accept matches the cell again and stores "M".
                    If pbs_Language = "Korean" Then
                        .Cells(malSheetrow, 4).Text = "수동"
                    ElseIf pbs_Language = "Spanish" Then
                        .Cells(malSheetrow, 4).Text = "Manual"
                    ElseIf pbs_Language = "Chinese" Then
                        .Cells(malSheetrow, 4).Text = "手册"
                    ElseIf pbs_Language = "Deutsch" Then
                        .Cells(malSheetrow, 4).Text = "Handbuch"
                    ElseIf pbs_Language = "French" Then
                        .Cells(malSheetrow, 4).Text = "manuel"
                    ElseIf pbs_Language = "Portuguese" Then
                        .Cells(malSheetrow, 4).Text = "Manual"
                    ElseIf pbs_Language = "Polish" Then
                        .Cells(malSheetrow, 4).Text = "podręcznik"
                    ElseIf pbs_Language = "Italian" Then
                        .Cells(malSheetrow, 4).Text = "manuale"
                    ElseIf pbs_Language = "Malaysian" Then
                        .Cells(malSheetrow, 4).Text = "Manual"
                    Else
                        .Cells(malSheetrow, 4).Text = "Manual"
                    End If
                Else
                    ' The automatic texts here have to equal slot 0 of li_S2, so a repeated Accept
                    ' on the same grid saves "A" again.
                    If pbs_Language = "Korean" Then
                        .Cells(malSheetrow, 4).Text = "자동"
                    ElseIf pbs_Language = "Spanish" Then
                        .Cells(malSheetrow, 4).Text = "Auto"
                    ElseIf pbs_Language = "Chinese" Then
                        .Cells(malSheetrow, 4).Text = "自动"
                    ElseIf pbs_Language = "Deutsch" Then
                        .Cells(malSheetrow, 4).Text = "Auto"
                    ElseIf pbs_Language = "French" Then
                        .Cells(malSheetrow, 4).Text = "Auto"
                    ElseIf pbs_Language = "Portuguese" Then
                        .Cells(malSheetrow, 4).Text = "carro"
                    ElseIf pbs_Language = "Polish" Then
                        .Cells(malSheetrow, 4).Text = "automatyczny"
                    ElseIf pbs_Language = "Italian" Then
                        .Cells(malSheetrow, 4).Text = "automatico"
                    ElseIf pbs_Language = "Malaysian" Then
                        .Cells(malSheetrow, 4).Text = "Auto"
                    Else
                        .Cells(malSheetrow, 4).Text = "Auto"
                    End If
                End If

                ' Labels are written back for 4000, 3000 and 513. Under any other value of
                ' pbs_Datas(19), column 2 keeps the text that went into the file.
                If CInt(pbs_Datas(19)) = 4000 Then
                    ' Each language maps the codes 0 to 3 back to the same texts the first loop
                    ' matched. This keeps the grid in a form that can be accepted again without
                    ' losing the event.
                    If pbs_Language = "Korean" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "보통"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "식전"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "식후"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "주의"
                            ' A code outside 0 to 3 shows as the not-chosen label. The file still
                            ' holds that code, so the grid and the file can differ for such a row.
                            Case Else
                                .Cells(malSheetrow, 2).Text = "보통"
                        End Select
                    ElseIf pbs_Language = "Spanish" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Antes de comer"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "Después de comer"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Atención"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "Chinese" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "正常"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "餐前"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "餐后"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "注意"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "正常"
                        End Select
                    ElseIf pbs_Language = "Deutsch" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Vor dem Essen"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "Nach dem Essen"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Achtung"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "French" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Avant les repas"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "Après les repas"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Attention"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "Portuguese" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Antes da refeição"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "Após a Refeição"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Atenção"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "Polish" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "nie Wybrany"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Przed posiłkiem"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "po posiłku"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Uwaga"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "nie Wybrany"
                        End Select
                    ElseIf pbs_Language = "Italian" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Non Scelto"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Prima del pasto"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "Dopo il pasto"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Attenzione"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Non Scelto"
                        End Select
                    ElseIf pbs_Language = "Malaysian" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Tidak Dipilih"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Sebelum makan"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "Makan post"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Perhatian"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Tidak Dipilih"
                        End Select
                    Else
                        ' The English fallback has to stay in step with the Else branch of the
                        ' first 4000 table. Otherwise labels shown here would not be recognised on
                        ' the next Accept.
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Not Chosen"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "PreMeal"
                            Case "2"
                                .Cells(malSheetrow, 2).Text = "PostMeal"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Attn"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Not Chosen"
                        End Select
                    End If
                ElseIf CInt(pbs_Datas(19)) = 3000 Then

                    ' There is no case for "2" because the 3000 mapping never produces it. Any
                    ' such value in the cell shows as not chosen.
                    If pbs_Language = "Korean" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "보통"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "식후"
                            ' Code 3 is the exercise label, matching slot 2 of the first 3000
                            ' table, where the slot index and the code differ.
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "운동"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "스트레스"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "주의"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "플라즈마"
                            ' Unknown codes show as the not-chosen label. On the next Accept that
                            ' label is stored as 0.
                            Case Else
                                .Cells(malSheetrow, 2).Text = "보통"
                        End Select
                    ElseIf pbs_Language = "Spanish" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Después de comer"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Ejercicio físico"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "estrés"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Atención"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "Chinese" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "正常"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "餐后"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "运动"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "压力"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "注意"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "正常"
                        End Select
                    ElseIf pbs_Language = "Deutsch" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Nach dem Essen"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Bewegung"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "Stress"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Achtung"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "French" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Après les repas"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Exercice physique"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "Stress"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Attention"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "Portuguese" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Normal"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Após a Refeição"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Exercício"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "estresse"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Atenção"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Normal"
                        End Select
                    ElseIf pbs_Language = "Polish" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "nie Wybrany"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "po posiłku"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "ćwiczenie"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "stres"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Uwaga"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "osocze"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "nie Wybrany"
                        End Select
                    ElseIf pbs_Language = "Italian" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Non Scelto"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Dopo il pasto"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Attività fisica"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "Stress"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Attenzione"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Non Scelto"
                        End Select
                    ElseIf pbs_Language = "Malaysian" Then
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Tidak Dipilih"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "Makan post"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Senaman"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "Tekanan"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Perhatian"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Tidak Dipilih"
                        End Select
                    Else
                        Select Case .Cells(malSheetrow, 2).Text
                            Case "0"
                                .Cells(malSheetrow, 2).Text = "Not Chosen"
                            Case "1"
                                .Cells(malSheetrow, 2).Text = "PostMeal"
                            Case "3"
                                .Cells(malSheetrow, 2).Text = "Exercise"
                            Case "4"
                                .Cells(malSheetrow, 2).Text = "Stress"
                            Case "5"
                                .Cells(malSheetrow, 2).Text = "Attn"
                            Case "6"
                                .Cells(malSheetrow, 2).Text = "Plazma"
                            Case Else
                                .Cells(malSheetrow, 2).Text = "Not Chosen"
                        End Select
                    End If
                ElseIf CInt(pbs_Datas(19)) = 513 Then
                    ' The event list holds the 513 labels as Show_Data shows them: not chosen,
                    ' pre-meal (code 2), post-meal (code 1). Code 3 is "C/S" in every language.
                    Select Case .Cells(malSheetrow, 2).Text
                        ' ComboBox1 has to hold at least three items, and in the order the 513
                        ' table uses. Otherwise Items(2) throws, or a label is written that the
                        ' first loop cannot match.
                        Case "1"
                            ' Code 1 was stored from the post-meal label, so it is shown with item
                            ' 2. This undoes the crossed mapping of the first loop.
                            .Cells(malSheetrow, 2).Text = ComboBox1.Items(2)
                        Case "2"
                            .Cells(malSheetrow, 2).Text = ComboBox1.Items(1)
                        Case "3"
                            ' "C/S" is written directly rather than taken from ComboBox1, because
                            ' it is the same text in every language.
                            .Cells(malSheetrow, 2).Text = "C/S"
                        Case Else
                            ' Code 0 and any unknown code show as item 0. The next Accept stores
                            ' item 0 as 0 only if it equals the not-chosen label of the current
                            ' language.
                            .Cells(malSheetrow, 2).Text = ComboBox1.Items(0)
                    End Select
                End If
			Next 
			
		End With

	End Sub
#End Region

End Class
