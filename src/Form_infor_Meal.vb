''' <summary>
''' Edits a member's meal periods: how many there are a day, and each one's name and time. The
''' window finds its controls by name (TBox_PeriodN and DateTimePickerN, N from 1), so each period's
''' number must match its controls. On load it fills them from pbs_Datas when pbb_Member_page_flag
''' is set, and NUD_Time_cnt's changes enable rows 4 and 5 to suit the count. OK writes the periods
''' back into the member's row of Form_infor's sheet, then shows Form_infor and hides this window.
''' </summary>
Public Class Form_infor_Meal

    Private Sub Form_infor_Meal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cnv_Eng_Korea()
        ' A new member's periods are set by Form_infor (init_Time_Period_Location); an edited
        ' member's come from the record: 9 count, 10 names by "/", 11 times by "_".
        If pbb_Member_page_flag = True Then
            ' Setting Value raises ValueChanged, which enables rows 4 and 5 before the loop fills
            ' them. The count must lie within the control's range, and the stored names and times
            ' need at least that many entries. For example, a count of 3 with names "A/B" fails on
            ' the third.
            Me.NUD_Time_cnt.Value = pbs_Datas(9)
            Dim vs_Name() As String = pbs_Datas(10).Split("/")
            Dim vs_Time() As String = pbs_Datas(11).Split("_")
            For i As Integer = 1 To Me.NUD_Time_cnt.Value
                Me.Controls("TBox_Period" & i).Text = vs_Name(i - 1)
                ' The picker gets today's date plus the stored time text, turned into a Date. Only
                ' its time counts, since OK keeps just "HH:mm".
                CType(Me.Controls("DateTimePicker" & i), DateTimePicker).Value = DateTime.Now.ToShortDateString & " " & vs_Time(i - 1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rows 1 to 3 are never changed here. For example, a count of 4 enables row 4 and disables row
    ''' 5.
    ''' </summary>
    Private Sub NUD_Time_cnt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD_Time_cnt.ValueChanged
        Me.TBox_Period4.Enabled = Me.NUD_Time_cnt.Value >= 4
        Me.DateTimePicker4.Enabled = Me.NUD_Time_cnt.Value >= 4
        Me.TBox_Period5.Enabled = Me.NUD_Time_cnt.Value = 5
        Me.DateTimePicker5.Enabled = Me.NUD_Time_cnt.Value = 5
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        ' Editing saves Form_infor's member row, so the periods go into that row in the form
        ' Form_infor saves a new member's.
        If pbb_Member_page_flag = True Then
            ' For example, a count of 3 with Breakfast, Lunch and Dinner at 07:00, 12:00 and 19:00
            ' gives "Breakfast/Lunch/Dinner" and "07:00_12:00_19:00".
            Dim vs_Name As String = Me.TBox_Period1.Text
            Dim vs_Time As String = Format(Me.DateTimePicker1.Value, "HH:mm")
            For i As Integer = 2 To Me.NUD_Time_cnt.Value
                vs_Name = vs_Name & "/" & Me.Controls("TBox_Period" & i).Text
                vs_Time = vs_Time & "_" & Format(CType(Me.Controls("DateTimePicker" & i), DateTimePicker).Value, "HH:mm")
            Next
            With Form_infor.FpSpread1.ActiveSheet
                ' Every row whose column 3 matches the member key is updated. With no match the
                ' sheet stays as it was.
                For i As Integer = 0 To .RowCount - 1
                    If .Cells(i, 3).Text = pbs_Datas(3) Then
                        .Cells(i, 9).Text = Me.NUD_Time_cnt.Text
                        .Cells(i, 10).Text = vs_Name
                        .Cells(i, 11).Text = vs_Time
                    End If
                Next
            End With
        End If
        Form_infor.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Sets the title, label and button for pbs_Language. Any value not matched gets the English
    ''' texts.
    ''' </summary>
    Public Sub Cnv_Eng_Korea()
        If pbs_Language = "Korean" Then
            Me.Text = "식사시간"
            Me.Lab_Time_cnt.Text = "●식사 횟수:"
            Me.Btn_OK.Text = "확인(&O)"
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "La hora de comer"
            Me.Lab_Time_cnt.Text = "●Comidas al día:"
            Me.Btn_OK.Text = "&Aceptar"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "进餐"
            Me.Lab_Time_cnt.Text = "●每日餐数:"
            Me.Btn_OK.Text = "确定"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Essenszeit"
            Me.Lab_Time_cnt.Text = "●Mahlzeiten pro Tag:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Repas"
            Me.Lab_Time_cnt.Text = "●Repas par jour:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Refeições"
            Me.Lab_Time_cnt.Text = "●Refeições por dia:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "Pory posiłków"
            Me.Lab_Time_cnt.Text = "●Posiłki dziennie:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Orari dei pasti"
            Me.Lab_Time_cnt.Text = "●Pasti al giorno:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Waktu makan"
            Me.Lab_Time_cnt.Text = "●Makan sehari:"
            Me.Btn_OK.Text = "&OK"
        Else
            Me.Text = "Meal Time"
            Me.Lab_Time_cnt.Text = "●Meals a day:"
            Me.Btn_OK.Text = "&OK"
        End If
    End Sub
End Class
