''' <summary>
''' Lets the member's password and its re-entry be viewed and edited, then writes them into
''' Form_infor's spreadsheet. On load the captions follow pbs_Language, and when
''' pbb_Member_page_flag is set the two boxes are filled from pbs_Datas fields 7 and 8. OK copies
''' the boxes into columns 7 and 8 of the member row, then shows Form_infor and hides this form.
''' </summary>
Public Class Form_infor_PW

    Private Sub Form_infor_PW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Captions are set first, so the page is translated even when no member is being edited.
        Cnv_Eng_Korea()
        If pbb_Member_page_flag = True Then
            ' Load runs when the form instance is first shown. Because OK only hides the form, a
            ' later showing keeps the boxes' current text instead of reloading it.
            Me.Tbox_PW.Text = pbs_Datas(7)
            Me.Tbox_Re_PW.Text = pbs_Datas(8)
        End If
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        ' Editing saves Form_infor's member row, so the page's values go into that row.
        If pbb_Member_page_flag = True Then
            With Form_infor.FpSpread1.ActiveSheet
                ' The loop does not stop at the first match, so every row whose column 3 equals
                ' pbs_Datas(3) gets the new values. With no match nothing is written, and the form
                ' still returns to Form_infor.
                For i As Integer = 0 To .RowCount - 1
                    If .Cells(i, 3).Text = pbs_Datas(3) Then
                        .Cells(i, 7).Text = Me.Tbox_PW.Text
                        .Cells(i, 8).Text = Me.Tbox_Re_PW.Text
                    End If
                Next
            End With
        End If
        Form_infor.Show()
        Me.Hide()
    End Sub

    Public Sub Cnv_Eng_Korea()
        ' Any language not named in these branches gets the English captions in the final Else.
        ' The letter after & in each button caption becomes its keyboard shortcut.
        If pbs_Language = "Korean" Then
            Me.Text = "비밀번호"
            Me.Lab_PW.Text = "●비밀번호:"
            Me.Lab_Re_PW.Text = "●비밀번호 확인:"
            Me.Btn_OK.Text = "확인(&O)"
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "Contraseña"
            Me.Lab_PW.Text = "●Contraseña:"
            Me.Lab_Re_PW.Text = "●Repetir:"
            Me.Btn_OK.Text = "&Aceptar"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "密码"
            Me.Lab_PW.Text = "●密码:"
            Me.Lab_Re_PW.Text = "●确认密码:"
            Me.Btn_OK.Text = "确定"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Geheimnummer"
            Me.Lab_PW.Text = "●Geheimnummer:"
            Me.Lab_Re_PW.Text = "●Wiederholen:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Mot de passe"
            Me.Lab_PW.Text = "●Mot de passe:"
            Me.Lab_Re_PW.Text = "●Confirmer:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Senha"
            Me.Lab_PW.Text = "●Senha:"
            Me.Lab_Re_PW.Text = "●Confirmar:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "Hasło"
            Me.Lab_PW.Text = "●Hasło:"
            Me.Lab_Re_PW.Text = "●Powtórz hasło:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Password"
            Me.Lab_PW.Text = "●Password:"
            Me.Lab_Re_PW.Text = "●Conferma:"
            Me.Btn_OK.Text = "&OK"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Kata laluan"
            Me.Lab_PW.Text = "●Kata laluan:"
            Me.Lab_Re_PW.Text = "●Sahkan:"
            Me.Btn_OK.Text = "&OK"
        Else
            Me.Text = "Password"
            Me.Lab_PW.Text = "●Password:"
            Me.Lab_Re_PW.Text = "●Re-enter:"
            Me.Btn_OK.Text = "&OK"
        End If
    End Sub
End Class
