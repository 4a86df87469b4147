''' <summary>
''' The window behind Admin: the interface language that Chk_Lanuage reads at the next start.
''' While it is open pbb_admin_flag(0) pauses the meter detection of Tm_Auto_Detector_Tick.
''' </summary>
Public Class Form_admin

    ''' <summary>
    ''' The flag is set first, and only the FormClosed handler clears it, so OK, Cancel and the
    ''' window's close box all resume detection. If pbs_Language is not among Cmb_Language's items,
    ''' assigning SelectedItem leaves the index at -1, and the first item is chosen instead.
    ''' </summary>
    Private Sub Form_admin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbb_admin_flag(0) = True
        Cnv_Eng_Korea()
        Cmb_Language.SelectedItem = pbs_Language
        If Cmb_Language.SelectedIndex = -1 Then
            Cmb_Language.SelectedIndex = 0
        End If
    End Sub

    Private Sub Form_admin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        pbb_admin_flag(0) = False
    End Sub

    ''' <summary>
    ''' SaveSetting stores the chosen text in the LinkDr20 Setting section of the per-user Visual
    ''' Basic settings in the registry. pbs_Language itself is not changed here, so open windows
    ''' keep their current texts.
    ''' </summary>
    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        SaveSetting("LinkDr20", "Setting", "Language", Cmb_Language.Text)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving, so the stored language keeps its earlier value.
    ''' </summary>
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the title, label and button texts for pbs_Language, and any value not matched uses the
    ''' English texts. The ampersand marks the Alt mnemonic letter, which the Korean and Chinese
    ''' texts put in parentheses.
    ''' </summary>
    Private Sub Cnv_Eng_Korea()
        If pbs_Language = "Korean" Then
            Me.Text = "관리자"
            Lab_Language.Text = "언어:"
            Btn_OK.Text = "확인(&O)"
            Btn_Cancel.Text = "취소(&C)"
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "Admin"
            Lab_Language.Text = "Idioma:"
            Btn_OK.Text = "&Aceptar"
            Btn_Cancel.Text = "&Cancelar"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "管理员"
            Lab_Language.Text = "语言:"
            Btn_OK.Text = "确定(&O)"
            Btn_Cancel.Text = "取消(&C)"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Verwalter"
            Lab_Language.Text = "Sprache:"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Abbrechen"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Admin"
            Lab_Language.Text = "Langue:"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Annuler"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Admin"
            Lab_Language.Text = "Idioma:"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Cancelar"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "Administrator"
            Lab_Language.Text = "Język:"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Anuluj"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Ammin"
            Lab_Language.Text = "Lingua:"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Annulla"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Pentadbir"
            Lab_Language.Text = "Bahasa:"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Batal"
        Else
            Me.Text = "Admin"
            Lab_Language.Text = "Language:"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Cancel"
        End If
    End Sub

End Class
