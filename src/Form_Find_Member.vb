''' <summary>
''' The member search behind Report: lists the members of User_DB.dba, finds one by name, and on OK
''' loads that member into pbs_Datas and its readings into pbs_gluc_T_data.
''' </summary>
Public Class Form_Find_Member

    ' User_DB.dba rows, one a member: 0 name, 1 gender, 2 birth, 3 device/file id, ... 20 fields.
    Private pvs_Members As New List(Of String())

    ''' <summary>
    ''' Loading fills pvs_Members and Lst_Member in the same order, so a list index is also an index
    ''' into pvs_Members. Btn_Find_Click and Btn_OK_Click both rely on this, and clearing both first
    ''' keeps them aligned if the form loads again.
    ''' </summary>
    Private Sub Form_Find_Member_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Called before the list fills, this also hides Lab_Result, so the not-found text starts
        ' hidden.
        Cnv_Eng_Korea()
        Lst_Member.Items.Clear()
        pvs_Members.Clear()
        Try
            ' The file is read as UTF-8 comma-delimited text from the Data folder under
            ' pbs_StartPath. If the file is missing or cannot be read, the outer Catch leaves the
            ' list empty and shows no message.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(pbs_StartPath & "\Data\User_DB.dba", System.Text.Encoding.UTF8)
                MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                While Not MyReader.EndOfData
                    Try
                        ' A line the parser cannot split raises MalformedLineException, caught
                        ' below. That line is skipped and reading goes on with the next one.
                        Dim currentRow As String() = MyReader.ReadFields()
                        ' Rows with fewer than four fields hold no member.
                        If currentRow.Length >= 4 Then
                            pvs_Members.Add(currentRow)
                            ' Each entry shows field 0, then field 2 in parentheses.
                            Lst_Member.Items.Add(currentRow(0) & "  (" & currentRow(2) & ")")
                        End If
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    End Try
                End While
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Btn_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Find.Click
        ' Selects the first member whose name is the one typed; a name not there selects nothing.
        Lst_Member.SelectedIndex = -1
        For i As Integer = 0 To pvs_Members.Count - 1
            ' The match is exact and case-sensitive, and only the typed text is trimmed. A stored
            ' name with spaces around it never matches.
            If pvs_Members(i)(0).Equals(Tbx_Name.Text.Trim()) Then
                Lst_Member.SelectedIndex = i
                Exit For
            End If
        Next
        ' The not-found text shows only when no row matched, and a later successful search hides
        ' it again.
        If Lst_Member.SelectedIndex = -1 Then
            Lab_Result.Visible = True
        Else
            Lab_Result.Visible = False
        End If
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        ' With no member found or chosen, OK does nothing.
        If Lst_Member.SelectedIndex = -1 Then
            Exit Sub
        End If
        Dim currentRow As String() = pvs_Members(Lst_Member.SelectedIndex)
        ' pbs_Datas always gets entries 0 to 19. A shorter row leaves the rest as empty strings,
        ' and fields past 19 are dropped.
        For i As Integer = 0 To 19
            If i < currentRow.Length Then
                pbs_Datas(i) = currentRow(i)
            Else
                pbs_Datas(i) = ""
            End If
        Next
        ' ReDim without Preserve discards the readings of any member loaded before. It gives a
        ' fresh 5001 by 11 array for show_Glucose_Data to fill.
        ReDim pbs_gluc_T_data(5000, 10)
        ' The readings file is named by field 3 of the chosen row and sits in the same Data
        ' folder.
        Call show_Glucose_Data(pbs_StartPath & "\Data\" & pbs_Datas(3) & ".dba")
        ' This is reached only after the member and readings are loaded. On a modal form it closes
        ' the dialog and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cnv_Eng_Korea()
        Lab_Result.Visible = False
        ' Any pbs_Language value not matched below gets the English texts in the Else branch. An
        ' ampersand in a caption marks the letter used as its Alt access key.
        If pbs_Language = "Korean" Then
            Me.Text = "회원 찾기"
            Lab_Name.Text = "이름:"
            Btn_Find.Text = "찾기(&F)"
            Btn_OK.Text = "확인(&O)"
            Btn_Cancel.Text = "취소(&C)"
            Lab_Result.Text = "찾는 회원이 없습니다."
        ElseIf pbs_Language = "Spanish" Then
            Me.Text = "Buscar miembro"
            Lab_Name.Text = "Nombre:"
            Btn_Find.Text = "&Buscar"
            Btn_OK.Text = "&Aceptar"
            Btn_Cancel.Text = "&Cancelar"
            Lab_Result.Text = "Miembro no encontrado"
        ElseIf pbs_Language = "Chinese" Then
            Me.Text = "查找会员"
            Lab_Name.Text = "姓名:"
            Btn_Find.Text = "查找(&F)"
            Btn_OK.Text = "确定(&O)"
            Btn_Cancel.Text = "取消(&C)"
            Lab_Result.Text = "未找到会员"
        ElseIf pbs_Language = "Deutsch" Then
            Me.Text = "Mitglied suchen"
            Lab_Name.Text = "Name:"
            Btn_Find.Text = "&Suchen"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Abbrechen"
            Lab_Result.Text = "Kein Mitglied gefunden"
        ElseIf pbs_Language = "French" Then
            Me.Text = "Rechercher un membre"
            Lab_Name.Text = "Nom:"
            Btn_Find.Text = "&Rechercher"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Annuler"
            Lab_Result.Text = "Aucun membre trouvé"
        ElseIf pbs_Language = "Portuguese" Then
            Me.Text = "Procurar membro"
            Lab_Name.Text = "Nome:"
            Btn_Find.Text = "&Procurar"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Cancelar"
            Lab_Result.Text = "Membro não encontrado"
        ElseIf pbs_Language = "Polish" Then
            Me.Text = "Znajdź członka"
            Lab_Name.Text = "Imię:"
            Btn_Find.Text = "&Szukaj"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Anuluj"
            Lab_Result.Text = "Nie znaleziono członka"
        ElseIf pbs_Language = "Italian" Then
            Me.Text = "Cerca membro"
            Lab_Name.Text = "Nome:"
            Btn_Find.Text = "&Cerca"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Annulla"
            Lab_Result.Text = "Membro non trovato"
        ElseIf pbs_Language = "Malaysian" Then
            Me.Text = "Cari ahli"
            Lab_Name.Text = "Nama:"
            Btn_Find.Text = "&Cari"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Batal"
            Lab_Result.Text = "Ahli tidak dijumpai"
        Else
            Me.Text = "Find Member"
            Lab_Name.Text = "Name:"
            Btn_Find.Text = "&Find"
            Btn_OK.Text = "&OK"
            Btn_Cancel.Text = "&Cancel"
            Lab_Result.Text = "No member found"
        End If
    End Sub

End Class
