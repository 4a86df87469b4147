''' <summary>
''' Collects a member's profile, or edits an existing one, and stores it as one comma-separated row
''' of the Data\User_DB.dba file. On Load the file is created if needed and read into FpSpread1,
''' which serves for both row counting and editing. The controls are then filled from pbs_Datas when
''' pbb_Member_page_flag is set, or given defaults together with the meal-time and target-range
''' forms. One click handler serves the tabs and both buttons. Tabs show a sibling form and hide
''' this one; Save either rewrites the matching row or builds pbs_Datas from all the forms and
''' appends a new record; Cancel closes everything. pvb_ok_flag carries the Save/Cancel outcome into
''' FormClosed, which turns it into the next pvi_cnt_Step, and Timer1 closes the form once that step
''' becomes 1.
''' </summary>
Public Class Form_infor
    ''' <summary>
    ''' True only after the Save branch of the click handler. It starts False, so closing through
    ''' the title bar or Timer1 is treated like Cancel.
    ''' </summary>
    Private pvb_ok_flag As Boolean

    Private Sub Form_infor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Me.Close is called after pvb_ok_flag is set, and FormClosed runs inside that call, so
        ' the flag here always reflects the button that closed the form.
        If pvb_ok_flag = True Then
            ' An edited member resets both the page flag and the step to 0, whereas a new
            ' registration advances to step 4.
            If pbb_Member_page_flag = True Then
                pbb_Member_page_flag = False
                pvi_cnt_Step = 0
            ElseIf pvi_cnt_Step <> 0 Then
                ' A registration that failed (New_Member_Show) has set step 0 and stays there.
                pvi_cnt_Step = 4
            End If
        Else
            ' On any close other than Save, step 2 first goes through Form_main.Exit_progres;
            ' every step then falls back to 0.
            If pvi_cnt_Step = 2 Then Form_main.Exit_progres()
            pvi_cnt_Step = 0
        End If
    End Sub

    Private Sub Form_infor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The lists are filled anew, so the choices made in Load are put back.
        Dim gender As Integer = Cmb_Gender.SelectedIndex, interval As Integer = Cmb_Date_Inter.SelectedIndex
        ' Besides refilling both lists, this also clears Lab_Name_Warning and rebuilds the
        ' captions in the current pbs_Language.
        Cnv_Eng_Korea()
        Cmb_Gender.SelectedIndex = gender
        Cmb_Date_Inter.SelectedIndex = interval
    End Sub

    ''' <summary>
    ''' sender is Object and is late-bound, so the ImageIndex property of whichever tab page or
    ''' button raised the event is set at run time; 1 is the image shown while the pointer is over
    ''' the control.
    ''' </summary>
    Private Sub Label1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.MouseEnter, TabPage3.MouseEnter, TabPage4.MouseEnter, TabPage5.MouseEnter, Btn_Accept.MouseEnter, Btn_cancel.MouseEnter

        sender.ImageIndex = 1
    End Sub

    ''' <summary>
    ''' Puts back image 0 when the pointer leaves, pairing with the MouseEnter handler above.
    ''' </summary>
    Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.MouseLeave, TabPage3.MouseLeave, TabPage4.MouseLeave, TabPage5.MouseLeave, Btn_Accept.MouseLeave, Btn_cancel.MouseLeave

        sender.ImageIndex = 0
    End Sub

    Private Sub Form_infor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Started before anything else so Timer1_Tick can watch pvi_cnt_Step for the whole life of
        ' the form.
        Timer1.Start()

        If My.Computer.FileSystem.DirectoryExists(pbs_StartPath & "\Data") = True Then
        Else
            My.Computer.FileSystem.CreateDirectory(pbs_StartPath & "\Data")
        End If
        ' Appending an empty string creates a zero-length file when none exists, so the
        ' LoadTextFile call below always finds a file; an existing file is left as it is.
        If My.Computer.FileSystem.FileExists(pbs_StartPath & "\Data\User_DB.dba") = True Then
        Else
            My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", "", True, System.Text.Encoding.UTF8)
        End If
        Cnv_Eng_Korea()

        With Me.FpSpread1.ActiveSheet
            ' Rows are split on vbLf and cells on commas, so column i of each row holds field i of
            ' the record written by New_Member_Show, with column 3 the device ID.
            .LoadTextFile(pbs_StartPath & "\Data\User_DB.dba", FarPoint.Win.Spread.TextFileFlags.ForceCellDelimiter, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbLf, ",", "", System.Text.Encoding.UTF8)
        End With
        ' An empty device-ID cell in row 0 means no member is stored yet, so the count starts at
        ' 1. Otherwise it is the row count plus one in hex; for example, RowCount 10 gives Hex(11)
        ' = "B".
        If Me.FpSpread1.ActiveSheet.Cells(0, 3).Text = "" Then
            pvs_member_cnt = Hex(1)

        Else
            pvs_member_cnt = Hex(Me.FpSpread1.ActiveSheet.RowCount + 1)
        End If

        ' Edit mode copies the stored record into the controls and clears pbb_chk_Conn_Div_Flag.
        ' New mode selects the first gender and the second interval, sets the flag, and loads
        ' defaults into the meal and target forms.
        If pbb_Member_page_flag = True Then
            Call set_Value_into_Object()
            pbb_chk_Conn_Div_Flag = False
        Else
            Me.Cmb_Gender.SelectedIndex = 0
            Me.Cmb_Date_Inter.SelectedIndex = 1
            pbb_chk_Conn_Div_Flag = True
            init_Time_Period_Location()
            init_Target_Rage_Location()
        End If
    End Sub

    ''' <summary>
    ''' Each picker value is built as a string of today's short date plus a time, then converted
    ''' back to a Date. The five meals therefore default to 09:00, 12:00, 18:00, 21:00 and 23:00
    ''' today.
    ''' </summary>
    Private Sub init_Time_Period_Location()
        With Form_infor_Meal
            .DateTimePicker1.Value = DateTime.Now.ToShortDateString & " 09:00"
            .DateTimePicker2.Value = DateTime.Now.ToShortDateString & " 12:00"
            .DateTimePicker3.Value = DateTime.Now.ToShortDateString & " 18:00"
            .DateTimePicker4.Value = DateTime.Now.ToShortDateString & " 21:00"
            .DateTimePicker5.Value = DateTime.Now.ToShortDateString & " 23:00"
            ' Any language value not listed falls through to the English names; this fallback is
            ' shared with every language switch in this form.
            If pbs_Language = "Korean" Then
                .TBox_Period1.Text = "아침식사"
                .TBox_Period2.Text = "점심식사"
                .TBox_Period3.Text = "저녁식사"
                .TBox_Period4.Text = "식사 1"
                .TBox_Period5.Text = "식사 2"
            ElseIf pbs_Language = "Spanish" Then
                .TBox_Period1.Text = "Desayuno"
                .TBox_Period2.Text = "Almuerzo"
                .TBox_Period3.Text = "Cena"
                .TBox_Period4.Text = "comida 1"
                .TBox_Period5.Text = "comida 2"
            ElseIf pbs_Language = "Chinese" Then
                .TBox_Period1.Text = "早餐"
                .TBox_Period2.Text = "午餐"
                .TBox_Period3.Text = "晚宴"
                .TBox_Period4.Text = "饭餐 1"
                .TBox_Period5.Text = "饭餐 2"
            ElseIf pbs_Language = "Deutsch" Then
                .TBox_Period1.Text = "Frühstück"
                .TBox_Period2.Text = "Mittagessen"
                .TBox_Period3.Text = "Abendessen"
                .TBox_Period4.Text = "Mahlzeit 1"
                .TBox_Period5.Text = "Mahlzeit 2"
            ElseIf pbs_Language = "French" Then
                .TBox_Period1.Text = "Petit déjeuner"
                .TBox_Period2.Text = "Déjeuner"
                .TBox_Period3.Text = "Dîner"
                .TBox_Period4.Text = "Repas 1"
                .TBox_Period5.Text = "Repas 2"
            ElseIf pbs_Language = "Portuguese" Then
                .TBox_Period1.Text = "Café da manhã"
                .TBox_Period2.Text = "Almoço"
                .TBox_Period3.Text = "Jantar"
                .TBox_Period4.Text = "Refeição 1"
                .TBox_Period5.Text = "Refeição 2"
            Else
                .TBox_Period1.Text = "Breakfast"
                .TBox_Period2.Text = "Lunch"
                .TBox_Period3.Text = "Dinner"
                .TBox_Period4.Text = "Meal 1"
                .TBox_Period5.Text = "Meal 2"
            End If
        End With
    End Sub

    ''' <summary>
    ''' The defaults follow whichever unit radio button on this form is checked. If neither is
    ''' checked, no control on Form_infor_TGR changes and only the refresh runs.
    ''' </summary>
    Private Sub init_Target_Rage_Location()
        With Form_infor_TGR
            If Me.RBtn_mg.Checked = True Then
                .NUD_Bef_below_Meal.Increment = 1
                .NUD_Bef_Above_Meal.Increment = 1
                .NUD_Aft2_below_Meal.Increment = 1
                .NUD_Aft2_Above_Meal.Increment = 1

                .NUD_Bef_below_Meal.DecimalPlaces = 0
                .NUD_Bef_Above_Meal.DecimalPlaces = 0
                .NUD_Aft2_below_Meal.DecimalPlaces = 0
                .NUD_Aft2_Above_Meal.DecimalPlaces = 0
                .NUD_Hypo.DecimalPlaces = 0
                .NUD_Hypo.Increment = 1
                'maximum minimum
                .NUD_Aft2_Above_Meal.Maximum = 900
                .NUD_Bef_Above_Meal.Maximum = 900

                .NUD_Bef_Above_Meal.Minimum = 0
                .NUD_Aft2_Above_Meal.Minimum = 0

                ' The mg/dL defaults are 80–130 before a meal, 80–180 two hours after, and 70 for
                ' the hypo limit.
                .NUD_Bef_Above_Meal.Value = 130
                .NUD_Aft2_Above_Meal.Value = 180

                .NUD_Bef_below_Meal.Maximum = 900
                .NUD_Aft2_below_Meal.Maximum = 900
                .NUD_Bef_below_Meal.Minimum = 0
                .NUD_Aft2_below_Meal.Minimum = 0
                .NUD_Bef_below_Meal.Value = 80
                .NUD_Aft2_below_Meal.Value = 80

                .NUD_Hypo.Maximum = 900
                .NUD_Hypo.Minimum = 0
                .NUD_Hypo.Value = 70

                .Lab_Bef_Meal_below_unit.Text = "mg/dL"
                .Lab_Bef_Meal_above_unit.Text = "mg/dL"

                .Lab_Aft2_Meal_below_unit.Text = "mg/dL"
                .Lab_Aft2_Meal_above_unit.Text = "mg/dL"
                .Label2.Text = "mg/dL"

                .Lab_Hypo_unit.Text = "mg/dL"

            ElseIf Me.RBtn_mmol.Checked = True Then
                .Label2.Text = "mmol/L"
                .Lab_Hypo_unit.Text = "mmol/L"
                .Lab_Bef_Meal_below_unit.Text = "mmol/L"
                .Lab_Bef_Meal_above_unit.Text = "mmol/L"
                .Lab_Aft2_Meal_below_unit.Text = "mmol/L"
                .Lab_Aft2_Meal_above_unit.Text = "mmol/L"

                .NUD_Bef_below_Meal.DecimalPlaces = 2
                .NUD_Bef_Above_Meal.DecimalPlaces = 2
                .NUD_Aft2_below_Meal.DecimalPlaces = 2
                .NUD_Aft2_Above_Meal.DecimalPlaces = 2
                .NUD_Hypo.DecimalPlaces = 2

                .NUD_Bef_below_Meal.Increment = 0.01
                .NUD_Bef_Above_Meal.Increment = 0.01
                .NUD_Aft2_below_Meal.Increment = 0.01
                .NUD_Aft2_Above_Meal.Increment = 0.01
                .NUD_Hypo.Increment = 0.01

                .NUD_Hypo.Maximum = 900
                .NUD_Hypo.Minimum = 0
                .NUD_Bef_below_Meal.Maximum = 900
                .NUD_Bef_Above_Meal.Maximum = 900
                .NUD_Aft2_below_Meal.Maximum = 900
                .NUD_Aft2_Above_Meal.Maximum = 900

                .NUD_Bef_below_Meal.Minimum = 0
                .NUD_Bef_Above_Meal.Minimum = 0
                .NUD_Aft2_below_Meal.Minimum = 0
                .NUD_Aft2_Above_Meal.Minimum = 0



                ' The mmol/L defaults are the mg/dL ones divided by 18 and rounded to two places,
                ' for example 70/18 = 3.888… → "3.89" and 130/18 → "7.22". The formatted string is
                ' converted to Decimal on assignment, which matches DecimalPlaces 2.
                .NUD_Hypo.Value = Format(70 / 18.0, "0.00")
                .NUD_Bef_below_Meal.Value = Format(80 / 18.0, "0.00")
                .NUD_Bef_Above_Meal.Value = Format(130 / 18.0, "0.00")
                .NUD_Aft2_below_Meal.Value = Format(80 / 18.0, "0.00")
                .NUD_Aft2_Above_Meal.Value = Format(180 / 18.0, "0.00")
            End If
            ' Me is this form, not Form_infor_TGR, even inside the With block.
            Me.Refresh()
        End With

    End Sub

    ''' <summary>
    ''' Reads the record layout used by Set_Object_variable_of_MemberPage: 0 name, 1 gender index, 2
    ''' birth date, 4 unit flag and 5 interval index. The string fields are converted implicitly to
    ''' the integer properties.
    ''' </summary>
    Private Sub set_Value_into_Object()

        Me.Tbx_Name.Text = pbs_Datas(0)
        Me.Cmb_Gender.SelectedIndex = pbs_Datas(1)

        ' The year comes from the first four characters and the month and day from parsing the
        ' whole string, with the time fixed at 12:14:00. For example, "1975-3-9" gives 9 March
        ' 1975.
        Me.DTP_Birth.Value = New DateTime(pbs_Datas(2).Substring(0, 4), CDate(pbs_Datas(2)).Month, CDate(pbs_Datas(2)).Day, 12, 14, 0)
        ' A unit value other than 0 or 1 leaves both radio buttons as they were.
        If pbs_Datas(4) = 0 Then
            Me.RBtn_mg.Checked = True
        ElseIf pbs_Datas(4) = 1 Then
            Me.RBtn_mmol.Checked = True
        End If
        Me.Cmb_Date_Inter.SelectedIndex = pbs_Datas(5)



    End Sub

    ''' <summary>
    ''' Called from Load and again from Shown. It clears and refills both combo lists, which drops
    ''' their selections.
    ''' </summary>
    Public Sub Cnv_Eng_Korea()
        Me.Lab_Name_Warning.Text = ""
        If pbs_Language = "Korean" Then
            Me.Text = "정보"
            Me.TabPage1.Text = "기본"
            Me.TabPage2.Text = "비밀번호"
            Me.TabPage3.Text = "식사시간"
            Me.TabPage4.Text = "목표치"
            Me.TabPage5.Text = "보고서"

            Me.Lab_Name.Text = "●이름:"
            Me.Lab_Gender.Text = "●성별:"
            Me.Lab_Birth.Text = "●생일"
            Me.Lab_Unit.Text = "●단위"
            Me.Lab_Visit.Text = "●방문 주기"
            ' Only the positions of these items are stored (pbs_Datas(5) and (1)), so every
            ' language must keep the same order: the four week/month ranges, then all; the last is
            ' index 5.
            Me.Cmb_Date_Inter.Items.Clear()
            Me.Cmb_Date_Inter.Items.Add("최근 1주")
            Me.Cmb_Date_Inter.Items.Add("최근 2주")
            Me.Cmb_Date_Inter.Items.Add("최근 1개월")
            Me.Cmb_Date_Inter.Items.Add("최근 2개월")
            Me.Cmb_Date_Inter.Items.Add("최근 3개월")
            Me.Cmb_Date_Inter.Items.Add("전체")
            Me.Cmb_Gender.Items.Clear()
            Me.Cmb_Gender.Items.Add("남자")
            Me.Cmb_Gender.Items.Add("여자")
            ' The & in a button caption marks the Alt-key mnemonic letter.
            Me.Btn_Accept.Text = "저장(&S)"
            Me.Btn_cancel.Text = "취소(&C)"


        ElseIf pbs_Language = "Spanish" Then

            Me.Text = "información"
            Me.TabPage1.Text = "Básico"
            Me.TabPage2.Text = "Contraseña"
            Me.TabPage3.Text = "La hora de comer"
            Me.TabPage4.Text = "Objetivo"
            Me.TabPage5.Text = "Reporte"

            Me.Lab_Name.Text = "●Nombre:"
            Me.Lab_Gender.Text = "●Sexo:"
            Me.Lab_Birth.Text = "●Fecha de nacimiento"
            Me.Lab_Unit.Text = "●Unidad"
            Me.Lab_Visit.Text = "●Fecha de intervalo"
            Me.Cmb_Date_Inter.Items.Clear()
            Me.Cmb_Date_Inter.Items.Add("Ultima semana")
            Me.Cmb_Date_Inter.Items.Add("Ultimas 2 semanas")
            Me.Cmb_Date_Inter.Items.Add("Ultimo mes")
            Me.Cmb_Date_Inter.Items.Add("Ultimos 2 meses")
            Me.Cmb_Date_Inter.Items.Add("Ultimos 3 meses")
            Me.Cmb_Date_Inter.Items.Add("todos")
            Me.Cmb_Gender.Items.Clear()
            Me.Cmb_Gender.Items.Add("Hombre")
            Me.Cmb_Gender.Items.Add("Mujer")
            Me.Btn_Accept.Text = "&ahorrar"
            Me.Btn_cancel.Text = "&Cancelar"

        ElseIf pbs_Language = "Chinese" Then

            Me.Text = "信息"
            Me.TabPage1.Text = "基本"
            Me.TabPage2.Text = "密码"
            Me.TabPage3.Text = "进餐"
            Me.TabPage4.Text = "目标范围"
            Me.TabPage5.Text = "报告"

            Me.Lab_Name.Text = "●姓名:"
            Me.Lab_Gender.Text = "●性别:"
            Me.Lab_Birth.Text = "●生日"
            Me.Lab_Unit.Text = "●单位"
            Me.Lab_Visit.Text = "●日期间隔"
            Me.Cmb_Date_Inter.Items.Clear()
            Me.Cmb_Date_Inter.Items.Add("近1周")
            Me.Cmb_Date_Inter.Items.Add("近2周")
            Me.Cmb_Date_Inter.Items.Add("近1个月")
            Me.Cmb_Date_Inter.Items.Add("近2个月")
            Me.Cmb_Date_Inter.Items.Add("近3个月")
            Me.Cmb_Date_Inter.Items.Add("所有")
            Me.Cmb_Gender.Items.Clear()
            Me.Cmb_Gender.Items.Add("男")
            Me.Cmb_Gender.Items.Add("女")
            Me.Btn_Accept.Text = "保存"
            Me.Btn_cancel.Text = "取消"


        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Information"
            Me.TabPage1.Text = "Grund"
            Me.TabPage2.Text = "Geheimnummer"
            Me.TabPage3.Text = "Essenszeit"
            Me.TabPage4.Text = "Ergebnisgrad der Zielvorgabe "
            Me.TabPage5.Text = "Bericht"

            Me.Lab_Name.Text = "●Name:"
            Me.Lab_Gender.Text = "●Geschlecht:"
            Me.Lab_Birth.Text = "●Geburtsdatum"
            Me.Lab_Unit.Text = "●Einheit"
            Me.Lab_Visit.Text = "●Datum Intervall"

            Me.Cmb_Date_Inter.Items.Clear()

            Me.Cmb_Date_Inter.Items.Add("letzten 1 Woche")
            Me.Cmb_Date_Inter.Items.Add("letzten 2 Wochen")
            Me.Cmb_Date_Inter.Items.Add("letzten 1 Monat")
            Me.Cmb_Date_Inter.Items.Add("letzten 2 Monat")
            Me.Cmb_Date_Inter.Items.Add("letzten 3 Monat")
            Me.Cmb_Date_Inter.Items.Add("alle")
            Me.Cmb_Gender.Items.Clear()
            Me.Cmb_Gender.Items.Add("männlich")
            Me.Cmb_Gender.Items.Add("weiblich")
            Me.Btn_Accept.Text = "&sparen"
            Me.Btn_cancel.Text = " &Stornierung"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Informations"
            Me.TabPage1.Text = "Basic"
            Me.TabPage2.Text = "Mot de passe"
            Me.TabPage3.Text = "Repas"
            Me.TabPage4.Text = "Objectif à atteindre"
            Me.TabPage5.Text = "Rapportez"

            Me.Lab_Name.Text = "●Nom:"
            Me.Lab_Gender.Text = "●Sexe:"
            Me.Lab_Birth.Text = "●Date de naissance"
            Me.Lab_Unit.Text = "●Unité"
            Me.Lab_Visit.Text = "●Intervalle de date"

            Me.Cmb_Date_Inter.Items.Clear()
            Me.Cmb_Date_Inter.Items.Add("1 dernière semaine ")
            Me.Cmb_Date_Inter.Items.Add("2 dernières semaines")
            Me.Cmb_Date_Inter.Items.Add("1 dernière mois")
            Me.Cmb_Date_Inter.Items.Add("2 dernières  mois")
            Me.Cmb_Date_Inter.Items.Add("3 dernières  mois")
            Me.Cmb_Date_Inter.Items.Add("Tous les")
            Me.Cmb_Gender.Items.Clear()
            Me.Cmb_Gender.Items.Add("Homme")
            Me.Cmb_Gender.Items.Add("Femme")
            Me.Btn_Accept.Text = "&Enregistrer"
            Me.Btn_cancel.Text = " &Annulez"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "informações"
            Me.TabPage1.Text = "Básico"
            Me.TabPage2.Text = "Senha"
            Me.TabPage3.Text = "mealtime"
            Me.TabPage4.Text = "Realização da meta"
            Me.TabPage5.Text = "Relatório"

            Me.Lab_Name.Text = "●Nome:"
            Me.Lab_Gender.Text = "●Sexo:"
            Me.Lab_Birth.Text = "●Aniversário"
            Me.Lab_Unit.Text = "●Unidade"
            Me.Lab_Visit.Text = "●Intervalo de data"

            Me.Cmb_Date_Inter.Items.Clear()
            Me.Cmb_Date_Inter.Items.Add("Última semana ")
            Me.Cmb_Date_Inter.Items.Add("Últimas 2 semanas")
            Me.Cmb_Date_Inter.Items.Add("Mês passado")
            Me.Cmb_Date_Inter.Items.Add("últimos 2 meses")
            Me.Cmb_Date_Inter.Items.Add("últimos 3 meses")
            Me.Cmb_Date_Inter.Items.Add("todos")
            Me.Cmb_Gender.Items.Clear()
            Me.Cmb_Gender.Items.Add("Masculino")
            Me.Cmb_Gender.Items.Add("Feminino")
            Me.Btn_Accept.Text = "&salvar"
            Me.Btn_cancel.Text = " &Cancelar"

        Else
            Me.Text = "Information"
            Me.TabPage1.Text = "Basic"
            Me.TabPage2.Text = "Password"
            Me.TabPage3.Text = "Meal Time"
            Me.TabPage4.Text = "Target Range"
            Me.TabPage5.Text = "Report"

            Me.Lab_Name.Text = "●Name:"
            Me.Lab_Gender.Text = "●Sex:"
            Me.Lab_Birth.Text = "●Birthday"
            Me.Lab_Unit.Text = "●Unit"
            Me.Lab_Visit.Text = "●Date Range"
            Me.Cmb_Date_Inter.Items.Clear()
            Me.Cmb_Date_Inter.Items.Add("Last 1 Week")
            Me.Cmb_Date_Inter.Items.Add("Last 2 Weeks")
            Me.Cmb_Date_Inter.Items.Add("Last 1 Month")
            Me.Cmb_Date_Inter.Items.Add("Last 2 Months")
            Me.Cmb_Date_Inter.Items.Add("Last 3 Months")
            Me.Cmb_Date_Inter.Items.Add("ALL")
            Me.Cmb_Gender.Items.Clear()
            Me.Cmb_Gender.Items.Add("male")
            Me.Cmb_Gender.Items.Add("female")
            Me.Btn_Accept.Text = "&Save"
            Me.Btn_cancel.Text = " &Cancel"
        End If

        ' The regular font is assigned first so that a non-Korean language never keeps the bold
        ' Korean font from an earlier call.
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Any exception in this block is discarded, leaving the fonts and texts assigned before
        ' it.
        Try
            If pbs_Language = "Korean" Then

                Label4.Font = New System.Drawing.Font("HY헤드라인M", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                Label5.Font = New System.Drawing.Font("HY헤드라인M", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                Label4.Text = "당뇨 관리 소프트웨어"
                Label5.Text = "간편하고, 체계적인" & vbCrLf & "정도 관리 솔루션"
            ElseIf pbs_Language = "Spanish" Then
                Label4.Text = "Diabetes Software de Gestión"
                Label5.Text = "El más conveniente y sistemática" & vbCrLf & "solución de control de calidad"

            ElseIf pbs_Language = "Chinese" Then
                Label4.Text = "糖尿病管理软件"
                Label5.Text = "最方便的和系统的" & vbCrLf & "质量控制的解决方案"

            ElseIf pbs_Language = "Deutsch" Then
                Label4.Text = "Diabetes Management Software"
                Label5.Text = "Die bequemste und systematischen" & vbCrLf & "Lösung der Qualitätskontrolle"
            ElseIf pbs_Language = "French" Then
                Label4.Text = "Logiciel de gestion du diabète"
                Label5.Text = "Le plus pratique et systématique" & vbCrLf & "solution de contrôle de la qualité"
            ElseIf pbs_Language = "Portuguese" Then
                Label4.Text = "Diabetes software de gestão"
                Label5.Text = "O mais conveniente e sistemática" & vbCrLf & "solução de controle de qualidade"
            Else
                Label4.Text = "Diabetes Management Software"
                Label5.Text = "The most convenient and systematic" & vbCrLf & " quality control solution"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click, TabPage3.Click, TabPage4.Click, TabPage5.Click, Btn_Accept.Click, Btn_cancel.Click
        ' Focus always lands on the gender list first, whichever tab or button was clicked.
        Me.Cmb_Gender.Focus()
        ' Only Save checks the name; Cancel and the tabs go on whatever it holds.
        If sender IsNot Btn_Accept OrElse Me.Chk_Name_Error = False Then
            ' In edit mode every click first writes gender, birth date, unit and interval into the
            ' matching grid row. This is held in memory only; the file is rewritten only by Save.
            If pbb_Member_page_flag = True Then
                Call infor_temp_data()
                Call Form_infor_TGR.chg_mg_new()
            End If

            ' A tab only hides this form and shows the sibling form, so this form and its field
            ' values stay alive for a later Save.
            If sender Is TabPage2 Then
                Form_infor_PW.Show()
                Me.Hide()
            ElseIf sender Is TabPage3 Then
                Form_infor_Meal.Show()
                Me.Hide()
            ElseIf sender Is TabPage4 Then
                Form_infor_TGR.Show()
                Me.Hide()
            ElseIf sender Is TabPage5 Then
                Form_infor_Summary.Show()
                Me.Hide()
            ElseIf sender Is Btn_Accept Then
                ' Edit mode rewrites the existing row and then reloads Form_meals; new mode builds
                ' a whole record and appends it.
                If pbb_Member_page_flag = True Then

                    Call Edit_objectvariable_of_MemberPage()

                    Form_meals.Main_Load()
                Else
                    Call save_infor()

                End If

                ' The flag must be set before Me.Close, because FormClosed reads it during that
                ' call.
                pvb_ok_flag = True
                Call Total_Close()
                Me.Close()
            ElseIf sender Is Btn_cancel Then

                ' The page flag is cleared before closing; with pvb_ok_flag False, FormClosed
                ' resets pvi_cnt_Step to 0, or calls Form_main.Exit_progres first when the step is
                ' 2.
                pbb_Member_page_flag = False
                Me.Total_Close()
                pvb_ok_flag = False
                Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Order matters: pbs_Datas, including the new device ID in field 3, must be complete before
    ''' New_Member_Show reads and writes it.
    ''' </summary>
    Sub save_infor()
        Call Set_Object_variable_of_MemberPage()
        Call New_Member_Show()
    End Sub

    Private Sub New_Member_Show()

        ' When set_Gluco_Device_ID returns True, nothing is written and the step is forced to 0.
        pbs_Devcie_ID = pbs_Datas(3)
        If Form_main.set_Gluco_Device_ID() = True Then
            pvi_cnt_Step = 0
            Exit Sub
        Else
            Dim vs_temp As String
            vs_temp = pbs_Datas(0)
            ' Fields 0 to 19 are joined with commas, giving 20 columns. A comma inside any field
            ' would shift every later column on reload, which is why Chk_Name_Error refuses commas
            ' in the name.
            For i = 1 To 19
                vs_temp = vs_temp & "," & pbs_Datas(i)
            Next

            vs_temp = vs_temp & vbCrLf
            Try
                ' The record is appended with CRLF. A second append of empty text creates an empty
                ' per-member file named after the device ID, if it is missing.
                My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\User_DB.dba", vs_temp, True, System.Text.Encoding.UTF8)
                My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba", "", True, System.Text.Encoding.UTF8)

            Catch ex As Exception
                ' Any file error is shown, and step 0 keeps FormClosed from advancing to step 4.
                MsgBox(ex.Message)
                pvi_cnt_Step = 0
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Gathers fields 0–19 of pbs_Datas from this form and from Form_infor_PW, Form_infor_Meal,
    ''' Form_infor_TGR and Form_infor_Summary. Fields whose source has no usable value keep whatever
    ''' pbs_Datas already held.
    ''' </summary>
    Private Sub Set_Object_variable_of_MemberPage()

        pbs_Datas(0) = Me.Tbx_Name.Text
        If Cmb_Gender.SelectedIndex = -1 Then
            pbs_Datas(1) = 0
        Else
            pbs_Datas(1) = Me.Cmb_Gender.SelectedIndex
        End If

        ' The birth date is stored unpadded as year-month-day, for example "1975-3-9", which is
        ' the form set_Value_into_Object parses.
        pbs_Datas(2) = DTP_Birth.Value.Year & "-" & DTP_Birth.Value.Month & "-" & DTP_Birth.Value.Day

        Dim vs_S_NO As String
        Dim vs_S_NO_0 As String = ""
        ' Recomputes the member number the same way Load does, from the grid as currently loaded.
        If Me.FpSpread1.ActiveSheet.Cells(0, 3).Text = "" Then
            vs_S_NO = Hex(1)

        Else
            vs_S_NO = Hex(FpSpread1.ActiveSheet.RowCount + 1)
        End If
        pvs_member_cnt = vs_S_NO

        Dim vs_ss As String
        vs_ss = Format(DateTime.Now, "ss")
        ' Left-pads the hex number with zeros to four characters. "B" gets three zeros to become
        ' "000B"; the loop runs 4 − length times, and not at all once the number has four or more
        ' digits.
        For i As Integer = 0 To 4 - vs_S_NO.Length - 1
            vs_S_NO_0 = vs_S_NO_0 + "0"
        Next
        vs_S_NO = vs_S_NO_0 & vs_S_NO

        ' The ID is reused when pbb_DvID_Cng_Flag is set. Otherwise a new one is built from a
        ' model letter (P for model "3000", T for any other), the current second, the padded
        ' number and pbs_UserID; at second 07 with number 000B this gives "P07000B" followed by
        ' pbs_UserID.
        If pbb_DvID_Cng_Flag = True Then
            pbs_Datas(3) = pbs_Devcie_ID
        Else
            If pbs_AGM_Model = "3000" Then
                pbs_Datas(3) = "P" & vs_ss & vs_S_NO
            Else
                pbs_Datas(3) = "T" & vs_ss & vs_S_NO
            End If
            pbs_Datas(3) = (pbs_Datas(3)) & pbs_UserID
        End If
        If Me.RBtn_mg.Checked = True Then
            pbs_Datas(4) = 0
        ElseIf Me.RBtn_mmol.Checked = True Then
            pbs_Datas(4) = 1
        End If

        ' With no interval selected, 1 is stored, the same default Load selects for a new member.
        If Me.Cmb_Date_Inter.SelectedIndex = -1 Then
            pbs_Datas(5) = 1
        Else
            pbs_Datas(5) = Me.Cmb_Date_Inter.SelectedIndex
        End If
        '--[6]
        pbs_Datas(6) = ""
        '--[7]
        pbs_Datas(7) = Form_infor_PW.Tbox_PW.Text 'pw      
        '--[8]
        pbs_Datas(8) = Form_infor_PW.Tbox_Re_PW.Text 'pw      
        '--[9]
        With Form_infor_Meal

            pbs_Datas(9) = .NUD_Time_cnt.Text
            ' Only meal counts 3, 4 or 5 store names and times; any other count leaves fields 10
            ' and 11 unchanged. Names are joined with "/" and 24-hour times with "_", for example
            ' "09:00_12:00_18:00".
            Select Case .NUD_Time_cnt.Value
                Case 3
                    '--[10]
                    pbs_Datas(10) = .TBox_Period1.Text & "/" & .TBox_Period2.Text & "/" & .TBox_Period3.Text
                    '--[11]
                    pbs_Datas(11) = Format(.DateTimePicker1.Value, "HH:mm") & "_" & Format(.DateTimePicker2.Value, "HH:mm") & "_" & Format(.DateTimePicker3.Value, "HH:mm")

                Case 4
                    '--[10]
                    pbs_Datas(10) = .TBox_Period1.Text & "/" & .TBox_Period2.Text & "/" & .TBox_Period3.Text & "/" & .TBox_Period4.Text
                    '--[11]
                    pbs_Datas(11) = Format(.DateTimePicker1.Value, "HH:mm") & "_" & Format(.DateTimePicker2.Value, "HH:mm") & "_" & Format(.DateTimePicker3.Value, "HH:mm") & "_" & Format(.DateTimePicker4.Value, "HH:mm")

                Case 5
                    '--[10]
                    pbs_Datas(10) = .TBox_Period1.Text & "/" & .TBox_Period2.Text & "/" & .TBox_Period3.Text & "/" & .TBox_Period4.Text & "/" & .TBox_Period5.Text
                    '--[11]
                    pbs_Datas(11) = Format(.DateTimePicker1.Value, "HH:mm") & "_" & Format(.DateTimePicker2.Value, "HH:mm") & "_" & Format(.DateTimePicker3.Value, "HH:mm") & "_" & Format(.DateTimePicker4.Value, "HH:mm") & "_" & Format(.DateTimePicker5.Value, "HH:mm")
            End Select
        End With

        With Form_infor_TGR
            ' The Decimal values become text in whichever unit is selected at save time; fields
            ' 12–16 hold the lower and upper before-meal limits, then the two after-meal limits,
            ' then the hypo limit.
            pbs_Datas(12) = .NUD_Bef_below_Meal.Value
            pbs_Datas(13) = .NUD_Bef_Above_Meal.Value
            pbs_Datas(14) = .NUD_Aft2_below_Meal.Value
            pbs_Datas(15) = .NUD_Aft2_Above_Meal.Value
            pbs_Datas(16) = .NUD_Hypo.Value       'Hypo
        End With
        With Form_infor_Summary
            '--[17]
            pbs_Datas(17) = .pvi_select_Table 'table: 0 meals, 1 logbook, 2 summary
            '--[18]
            pbs_Datas(18) = Hex(.pvi_select_Chart) 'chart: 0 trend, 1 target range, 2 statistics
            ' An empty model is given 3000, so field 19 and later reads of pbs_AGM_Model hold
            ' "3000".
            If pbs_AGM_Model = "" Then
                pbs_AGM_Model = 3000
            End If
            pbs_Datas(19) = pbs_AGM_Model
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the name is rejected, so the caller saves only on False. A rejected name
    ''' is cleared and a warning in the current language is shown.
    ''' </summary>
    Function Chk_Name_Error() As Boolean

        Lab_Name_Warning.Text = ""
        With Tbx_Name
            ' The comma test runs before the empty test, so a name containing a comma gets the
            ' comma warning rather than the empty-name warning.
            If .Text.IndexOf(",") = -1 Then

            Else
                If pbs_Language = "Korean" Then
                    Lab_Name_Warning.Text = " "",""는 사용 할수 없습니다."
                ElseIf pbs_Language = "Spanish" Then
                    Lab_Name_Warning.Text = "No puede usar  "","")."
                ElseIf pbs_Language = "Chinese" Then
                    Lab_Name_Warning.Text = "不可使用 "","")."
                ElseIf pbs_Language = "Deutsch" Then
                    Lab_Name_Warning.Text = " "","" kann nicht Verwendet werden."
                ElseIf pbs_Language = "French" Then
                    Lab_Name_Warning.Text = "Ne pas utiliser les symboles"",""."
                ElseIf pbs_Language = "Portuguese" Then
                    Lab_Name_Warning.Text = "Não use "",""."
                Else
                    Lab_Name_Warning.Text = "  Do not use  "","" Symbol ."
                End If
                .Text = ""
                .Focus()

                Return True
            End If

            ' An empty name moves focus back to the name box, shows the empty-name warning and
            ' returns True.
            If .Text = "" Then
                Me.Tbx_Name.Focus()
                If pbs_Language = "Korean" Then
                    Lab_Name_Warning.Text = "이름을 입력 하세요."
                ElseIf pbs_Language = "Spanish" Then
                    Lab_Name_Warning.Text = "Ingrese su nombre."
                ElseIf pbs_Language = "Chinese" Then
                    Lab_Name_Warning.Text = "请输入姓名."
                ElseIf pbs_Language = "Deutsch" Then
                    Lab_Name_Warning.Text = "Ihren Namen einzugeben."
                ElseIf pbs_Language = "French" Then
                    Lab_Name_Warning.Text = "Saisissez votre nom."
                ElseIf pbs_Language = "Portuguese" Then
                    Lab_Name_Warning.Text = "Introduzir seu nome."
                Else
                    Lab_Name_Warning.Text = "Enter Your Name."
                End If
                .Text = ""
                Return True
            End If

            If .Text.IndexOf(",") = -1 Then

            Else
                If pbs_Language = "Korean" Then
                    Lab_Name_Warning.Text = " "",""는 사용 할수 없습니다."
                ElseIf pbs_Language = "Spanish" Then
                    Lab_Name_Warning.Text = "No puede usar  "",""."
                ElseIf pbs_Language = "Chinese" Then
                    Lab_Name_Warning.Text = "不可使用 "",""."
                ElseIf pbs_Language = "Deutsch" Then
                    Lab_Name_Warning.Text = " "","" kann nicht Verwendet werden."
                ElseIf pbs_Language = "French" Then
                    Lab_Name_Warning.Text = "Ne pas utiliser les symboles"",""."
                ElseIf pbs_Language = "Portuguese" Then
                    Lab_Name_Warning.Text = "Não use "",""."
                Else
                    Lab_Name_Warning.Text = "  Do not use  "","" Symbol ."
                End If
                .Text = ""

                Return True
            End If
        End With

        Return False
    End Function

    ''' <summary>
    ''' Closes the four sibling forms, discarding any exception. A closed default form instance is
    ''' disposed, and the next use of its name creates a new one with designer defaults.
    ''' </summary>
    Private Sub Total_Close()
        Try
            Form_infor_PW.Close()
            Form_infor_Meal.Close()
            Form_infor_TGR.Close()
            Form_infor_Summary.Close()

        Catch ex As Exception

        End Try
        Exit Sub

    End Sub

    Private Sub Edit_objectvariable_of_MemberPage()

        Save_infor_data()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Looks up the row whose column 3 equals pbs_Datas(3). If none matches, vi_row stays 0 and the
    ''' first row is the one changed.
    ''' </summary>
    Sub Save_infor_data()
        Dim vi_row As Integer
        With Me.FpSpread1.ActiveSheet

            For i As Integer = 0 To .RowCount - 1
                If .Cells(i, 3).Text = pbs_Datas(3) Then
                    vi_row = i
                    Exit For
                End If
            Next
            ' Only the name is set here; the other edited columns were already placed in the grid
            ' by infor_temp_data earlier in the same click.
            .Cells(vi_row, 0).Text = Me.Tbx_Name.Text        '--[0]
            ' The whole sheet, every row and column, is written back over the file, not just the
            ' changed row.
            .SaveTextFileRange(0, 0, .RowCount, .ColumnCount, pbs_StartPath & "\Data\User_DB.dba", FarPoint.Win.Spread.TextFileFlags.None, FarPoint.Win.Spread.Model.IncludeHeaders.None, "", ",", "", System.Text.Encoding.UTF8)

            ' Columns 0 to 20 are copied back so the global record matches what was just saved.
            For i As Integer = 0 To 20
                pbs_Datas(i) = .Cells(vi_row, i).Text
            Next

        End With


    End Sub

    ''' <summary>
    ''' Uses the same device-ID lookup as Save_infor_data, with the same row-0 fallback. When a
    ''' combo has no selection, the previous pbs_Datas value is kept instead of −1.
    ''' </summary>
    Private Sub infor_temp_data()
        Dim vi_row As Integer
        With Me.FpSpread1.ActiveSheet

            For i As Integer = 0 To .RowCount - 1
                If .Cells(i, 3).Text = pbs_Datas(3) Then
                    vi_row = i
                    Exit For
                End If
            Next
            If Me.Cmb_Gender.SelectedIndex = -1 Then
                .Cells(vi_row, 1).Text = pbs_Datas(1)
            Else
                .Cells(vi_row, 1).Text = Me.Cmb_Gender.SelectedIndex
            End If

            ' Uses the same unpadded year-month-day form as new records, so both paths store birth
            ' dates alike.
            .Cells(vi_row, 2).Text = DTP_Birth.Value.Year & "-" & DTP_Birth.Value.Month & "-" & DTP_Birth.Value.Day

            If Me.RBtn_mg.Checked = True Then
                .Cells(vi_row, 4).Text = 0
            ElseIf Me.RBtn_mmol.Checked = True Then
                .Cells(vi_row, 4).Text = 1
            End If

            If Me.Cmb_Date_Inter.SelectedIndex = -1 Then
                .Cells(vi_row, 5).Text = pbs_Datas(5)
            Else
                .Cells(vi_row, 5).Text = Me.Cmb_Date_Inter.SelectedIndex
            End If
        End With
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Other code signals the form to close by setting step 1. Closing this way leaves
        ' pvb_ok_flag as it is, so FormClosed treats it like any non-Save close unless Save
        ' already ran.
        If pvi_cnt_Step = 1 Then

            Me.Close()
        End If

    End Sub
End Class
