''' <summary>
''' The memo of one logbook reading: the text of the file pbs_spread_Memo under the data folder.
''' OK saves it and hands it back in pbs_spread_M_Str.
''' </summary>
Public Class Form_memo

    ''' <summary>
    ''' Sets the title and button captions for each listed language; any other value of pbs_Language
    ''' leaves the captions as they are.
    ''' </summary>
    Private Sub Form_memo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If pbs_Language = "Korean" Then
            Me.Text = "메모" : Btn_OK.Text = "확인" : Btn_Cancel.Text = "취소"
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "Nota" : Btn_OK.Text = "Aceptar" : Btn_Cancel.Text = "Cancelar"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "备忘录" : Btn_OK.Text = "确定" : Btn_Cancel.Text = "取消"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Notiz" : Btn_OK.Text = "OK" : Btn_Cancel.Text = "Abbrechen"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Mémo" : Btn_OK.Text = "OK" : Btn_Cancel.Text = "Annulez"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Memorando" : Btn_OK.Text = "OK" : Btn_Cancel.Text = "Cancelar"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "notatka" : Btn_OK.Text = "OK" : Btn_Cancel.Text = "Anuluj"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Promemoria" : Btn_OK.Text = "OK" : Btn_Cancel.Text = "Annulla"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Memo" : Btn_OK.Text = "OK" : Btn_Cancel.Text = "Batal"
        End If

        ' The caller sets pbs_spread_Memo before opening the dialog; if no file has that name yet,
        ' the box stays as it is.
        If My.Computer.FileSystem.FileExists(pbs_StartPath & "\Data\" & pbs_spread_Memo) Then
            TBox_Memo.Text = My.Computer.FileSystem.ReadAllText(pbs_StartPath & "\Data\" & pbs_spread_Memo, System.Text.Encoding.UTF8)
        End If
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_OK.Click
        ' Append is False, so the file is replaced or created, and an empty memo still writes an
        ' empty file.
        My.Computer.FileSystem.WriteAllText(pbs_StartPath & "\Data\" & pbs_spread_Memo, TBox_Memo.Text, False, System.Text.Encoding.UTF8)
        pbs_spread_M_Str = TBox_Memo.Text
        ' This makes ShowDialog return OK, which is the only case where the caller writes
        ' pbs_spread_M_Str into the memo cell.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
