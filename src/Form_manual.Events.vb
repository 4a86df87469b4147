' Lets the user keep a list of readings in a grid, newest first, after Show_Data fills it when the
' form loads. The Add, Edit and Delete buttons change only the grid rows; OK passes them on
' through Accept_Action and returns OK, and Cancel closes without calling it. A timer closes the
' window once pvi_cnt_Step reaches 1, and the buttons swap their image while the pointer is over
' them.
Option Strict Off
Option Explicit On
Partial Public Class Form_manual
	Inherits System.Windows.Forms.Form
	
	Private Sub Label1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Add.MouseEnter, Btn_Edit.MouseEnter, Btn_Delete.MouseEnter, Btn_OK.MouseEnter, Btn_Cancel.MouseEnter
		' Late binding under Option Strict Off, so each handled button must have an ImageIndex;
		' image 1 is the hover look and image 0 the resting one.
		sender.ImageIndex = 1
	End Sub
	
	Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Add.MouseLeave, Btn_Edit.MouseLeave, Btn_Delete.MouseLeave, Btn_OK.MouseLeave, Btn_Cancel.MouseLeave
		sender.ImageIndex = 0
	End Sub

	Private Sub Form_manual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Timer1.Start()
		Call Show_Data()
	End Sub

	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' A meter found by the main window (step 1) closes this window, as it closes its siblings.
		If pvi_cnt_Step = 1 Then Me.Close()
	End Sub

	Private Sub Btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Add.Click
		Dim i As Integer
		' Rows stay newest first: the new reading goes above the first older row.
		With FpSpread1.ActiveSheet
			For i = 0 To .RowCount - 1
				' Exit For stops at the first older row; when no row is older, i ends at RowCount
				' and the reading is appended. Rows at 10:00 and 08:00 with a new 09:00 give i =
				' 1.
				If CDate(.Cells(i, 0).Text & " " & .Cells(i, 3).Text) < DateTimePicker1.Value.Date + DateTimePicker2.Value.TimeOfDay Then Exit For
			Next
			.AddRows(i, 1)
			' The row is written as Show_Data shows one; the value is entered in mg/dL, as Label5 says.
			.Cells(i, 0).Text = DateTimePicker1.Value.ToShortDateString
			If CDbl(pbs_Datas(4)) = 1 Then		'1 mmol/L, 0 mg/dL
				' With mmol/L chosen, 180 mg/dL is shown as "10.00".
				.Cells(i, 1).Text = Format(NumericUpDown1.Value / 18, "0.00")
			Else
				.Cells(i, 1).Text = Format(NumericUpDown1.Value, "0")
			End If
			.Cells(i, 2).Text = ComboBox1.Text
			.Cells(i, 3).Text = Format(DateTimePicker2.Value, "HH:mm")
			If pbs_Language = "Korean" Then
				.Cells(i, 4).Text = "수동"
			ElseIf pbs_Language = "Chinese" Then
				.Cells(i, 4).Text = "手册"
			ElseIf pbs_Language = "Deutsch" Then
				.Cells(i, 4).Text = "Handbuch"
			ElseIf pbs_Language = "French" Then
				.Cells(i, 4).Text = "manuel"
			ElseIf pbs_Language = "Polish" Then
				.Cells(i, 4).Text = "podręcznik"
			ElseIf pbs_Language = "Italian" Then
				.Cells(i, 4).Text = "manuale"
			Else
				.Cells(i, 4).Text = "Manual"
			End If
		End With
	End Sub

	Private Sub Btn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Edit.Click
		' The selected reading is replaced: deleted, then added again where its new date puts it.
		If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 And FpSpread1.ActiveSheet.ActiveRowIndex < FpSpread1.ActiveSheet.RowCount Then
			' Delete runs first, and the added row takes the pickers' current values, not the old
			' row's.
			Call Btn_Delete_Click(sender, e)
			Call Btn_Add_Click(sender, e)
		End If
	End Sub

	Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click
		' When no row is active, nothing is removed.
		If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 And FpSpread1.ActiveSheet.ActiveRowIndex < FpSpread1.ActiveSheet.RowCount Then
			FpSpread1.ActiveSheet.RemoveRows(FpSpread1.ActiveSheet.ActiveRowIndex, 1)
		End If
	End Sub

	Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
		' Accept_Action runs before the OK result is set and the form closes.
		Call Accept_Action()
		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

	Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
End Class
