''' <summary>
''' Points the program's user folder at a new temporary folder and makes its data files.
''' </summary>
Public Module TestData

    ''' <summary>
    ''' A fresh pbs_StartPath whose Data folder holds only an empty member list (User_DB.dba), in English; returns it.
    ''' </summary>
    Public Function NewStartPath() As String
        pbs_Language = "English"
        pbs_StartPath = Path.Combine(Path.GetTempPath(), "linkdr20-" & Guid.NewGuid().ToString("N"))
        Create_User_Data_Directory()
        Create_User_Data_file()
        Return pbs_StartPath
    End Function

    ''' <summary>
    ''' Writes a member's readings file (lines "date,result,event,time,A|M", newest first).
    ''' </summary>
    Public Sub WriteReadings(ByVal fileId As String, ByVal ParamArray lines() As String)
        File.WriteAllText(pbs_StartPath & "\Data\" & fileId & ".dba", String.Join(vbCrLf, lines) & vbCrLf)
    End Sub

    ''' <summary>
    ''' Runs the action, closing each message box that it opens.
    ''' </summary>
    Public Sub AnsweringMessages(ByVal action As Action)
        Dim closer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    For Each form As Form In Application.OpenForms
                                        If form.GetType().Name.Contains("MessageBox") Then form.Close() : Exit For
                                    Next
                                End Sub
        action()
        closer.Dispose()
    End Sub

End Module
