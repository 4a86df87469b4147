''' <summary>
''' Shows and edits a member's five target values in the member's unit, while keeping them in mg/dL
''' in Form_infor's spreadsheet. Load only translates the captions; chg_mg_new must be called
''' separately to fill the five NumericUpDown controls and the unit labels from columns 12 to 16 of
''' the member row. OK converts the values back to whole mg/dL, writes them into every matching row
''' and returns to Form_infor. Both directions use the factor 18 between mg/dL and mmol/L.
''' </summary>
Public Class Form_infor_TGR

    Private Sub Form_infor_TGR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cnv_Eng_Korea()
    End Sub

    '*******************************************************
    '* Function Name:  chg_mg_new                          *
    '* Comments : puts the edited member's targets (columns 12-16 of the member's row in Form_infor's
    '*            member list, kept in mg/dL) on the page in the member's unit (column 4: 0 mg/dL, 1 mmol/L).
    '*******************************************************
    Public Sub chg_mg_new()
        ' The array order fixes the column mapping: control k reads and writes column 12 + k, so
        ' NUD_Bef_below_Meal uses column 12 and NUD_Hypo uses column 16.
        Dim vn_NUD() As NumericUpDown = {Me.NUD_Bef_below_Meal, Me.NUD_Bef_Above_Meal, Me.NUD_Aft2_below_Meal, Me.NUD_Aft2_Above_Meal, Me.NUD_Hypo}
        ' mg/dL stays in effect when no row matches or when column 4 holds anything other than
        ' "1".
        Dim vs_Unit As String = "mg/dL"
        With Form_infor.FpSpread1.ActiveSheet
            For i As Integer = 0 To .RowCount - 1
                If .Cells(i, 3).Text = pbs_Datas(3) Then
                    If .Cells(i, 4).Text = "1" Then
                        vs_Unit = "mmol/L"
                    End If
                    For k As Integer = 0 To 4
                        If vs_Unit = "mmol/L" Then
                            ' DecimalPlaces and Increment are set before Value, so each control
                            ' shows and steps in hundredths.
                            vn_NUD(k).DecimalPlaces = 2
                            vn_NUD(k).Increment = 0.01
                            ' Dividing by 18 converts mg/dL, rounded to two places. A stored 126
                            ' becomes 7.00, and 100 becomes 5.56 (from 5.5555…). The result must
                            ' lie within the control's Minimum and Maximum.
                            vn_NUD(k).Value = Format(.Cells(i, 12 + k).Text / 18.0, "0.00")
                        Else
                            vn_NUD(k).DecimalPlaces = 0
                            vn_NUD(k).Increment = 1
                            ' The column text is assigned directly, so it must be a number within
                            ' the control's range.
                            vn_NUD(k).Value = .Cells(i, 12 + k).Text
                        End If
                    Next
                    ' Only the first matching row is read, while Btn_OK_Click writes to every
                    ' match.
                    Exit For
                End If
            Next
        End With
        ' All six unit labels get the same unit, and that is mg/dL when no row matched.
        Me.Label2.Text = vs_Unit
        Me.Lab_Bef_Meal_below_unit.Text = vs_Unit
        Me.Lab_Bef_Meal_above_unit.Text = vs_Unit
        Me.Lab_Aft2_Meal_below_unit.Text = vs_Unit
        Me.Lab_Aft2_Meal_above_unit.Text = vs_Unit
        Me.Lab_Hypo_unit.Text = vs_Unit
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        ' Editing saves Form_infor's member row, so the targets go back into it in mg/dL.
        If pbb_Member_page_flag = True Then
            Dim vn_NUD() As NumericUpDown = {Me.NUD_Bef_below_Meal, Me.NUD_Bef_Above_Meal, Me.NUD_Aft2_below_Meal, Me.NUD_Aft2_Above_Meal, Me.NUD_Hypo}
            With Form_infor.FpSpread1.ActiveSheet
                For i As Integer = 0 To .RowCount - 1
                    If .Cells(i, 3).Text = pbs_Datas(3) Then
                        For k As Integer = 0 To 4
                            ' The unit is read again from column 4 of each row rather than taken
                            ' from the page's labels.
                            If .Cells(i, 4).Text = "1" Then
                                ' mmol/L values are multiplied by 18 and rounded to a whole
                                ' number. Rounding to 0.01 shifts a value by at most 0.09 mg/dL,
                                ' so whole-number targets come back unchanged: 100 becomes 5.56,
                                ' then 100.08, then "100".
                                .Cells(i, 12 + k).Text = Format(vn_NUD(k).Value * 18, "0")
                            Else
                                ' In mg/dL the control's value is formatted with no decimals.
                                .Cells(i, 12 + k).Text = Format(vn_NUD(k).Value, "0")
                            End If
                        Next
                    End If
                Next
            End With
        End If
        Form_infor.Show()
        Me.Hide()
    End Sub

    Public Sub Cnv_Eng_Korea()
        ' Only the title, the three section labels and the button are translated here. The unit
        ' labels are set by chg_mg_new.
        If pbs_Language = "Korean" Then
            Me.Text = "목표치"
            Me.Lab_Bef_Meal.Text = "●식전"
            Me.Lab_Aft2_Meal.Text = "●식후 2시간"
            Me.Lab_Hypo.Text = "●저혈당"
            Me.Btn_OK.Text = "확인(&O)"
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "Objetivo"
            Me.Lab_Bef_Meal.Text = "●Antes de comer"
            Me.Lab_Aft2_Meal.Text = "●2 horas después de comer"
            Me.Lab_Hypo.Text = "●Hipoglucemia"
            Me.Btn_OK.Text = "&Aceptar"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "目标范围"
            Me.Lab_Bef_Meal.Text = "●餐前"
            Me.Lab_Aft2_Meal.Text = "●餐后2小时"
            Me.Lab_Hypo.Text = "●低血糖"
            Me.Btn_OK.Text = "确定"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Ergebnisgrad der Zielvorgabe"
            Me.Lab_Bef_Meal.Text = "●Vor dem Essen"
            Me.Lab_Aft2_Meal.Text = "●2 Stunden nach dem Essen"
            Me.Lab_Hypo.Text = "●Unterzuckerung"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Objectif à atteindre"
            Me.Lab_Bef_Meal.Text = "●Avant le repas"
            Me.Lab_Aft2_Meal.Text = "●2 heures après le repas"
            Me.Lab_Hypo.Text = "●Hypoglycémie"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Realização da meta"
            Me.Lab_Bef_Meal.Text = "●Antes da refeição"
            Me.Lab_Aft2_Meal.Text = "●2 horas após a refeição"
            Me.Lab_Hypo.Text = "●Hipoglicemia"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "Zakres docelowy"
            Me.Lab_Bef_Meal.Text = "●Przed posiłkiem"
            Me.Lab_Aft2_Meal.Text = "●2 godziny po posiłku"
            Me.Lab_Hypo.Text = "●Hipoglikemia"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Intervallo obiettivo"
            Me.Lab_Bef_Meal.Text = "●Prima del pasto"
            Me.Lab_Aft2_Meal.Text = "●2 ore dopo il pasto"
            Me.Lab_Hypo.Text = "●Ipoglicemia"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Julat sasaran"
            Me.Lab_Bef_Meal.Text = "●Sebelum makan"
            Me.Lab_Aft2_Meal.Text = "●2 jam selepas makan"
            Me.Lab_Hypo.Text = "●Hipoglisemia"
            Me.Btn_OK.Text = "&OK"
        Else
            Me.Text = "Target Range"
            Me.Lab_Bef_Meal.Text = "●Before meal"
            Me.Lab_Aft2_Meal.Text = "●2 hours after meal"
            Me.Lab_Hypo.Text = "●Hypoglycemia"
            Me.Btn_OK.Text = "&OK"
        End If
    End Sub
End Class
