<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_infor_Meal
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lab_Time_cnt = New System.Windows.Forms.Label()
        Me.NUD_Time_cnt = New System.Windows.Forms.NumericUpDown()
        Me.TBox_Period1 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TBox_Period2 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.TBox_Period3 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.TBox_Period4 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.TBox_Period5 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.Btn_OK = New System.Windows.Forms.Button()
        CType(Me.NUD_Time_cnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lab_Time_cnt
        '
        Me.Lab_Time_cnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Time_cnt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Time_cnt.Location = New System.Drawing.Point(30, 25)
        Me.Lab_Time_cnt.Name = "Lab_Time_cnt"
        Me.Lab_Time_cnt.Size = New System.Drawing.Size(220, 30)
        Me.Lab_Time_cnt.TabIndex = 0
        Me.Lab_Time_cnt.Text = "●Meals a day:"
        '
        'NUD_Time_cnt
        '
        Me.NUD_Time_cnt.Location = New System.Drawing.Point(260, 25)
        Me.NUD_Time_cnt.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NUD_Time_cnt.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NUD_Time_cnt.Name = "NUD_Time_cnt"
        Me.NUD_Time_cnt.ReadOnly = True
        Me.NUD_Time_cnt.Size = New System.Drawing.Size(120, 21)
        Me.NUD_Time_cnt.TabIndex = 1
        Me.NUD_Time_cnt.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'TBox_Period1
        '
        Me.TBox_Period1.Enabled = True
        Me.TBox_Period1.Location = New System.Drawing.Point(30, 75)
        Me.TBox_Period1.Name = "TBox_Period1"
        Me.TBox_Period1.Size = New System.Drawing.Size(220, 21)
        Me.TBox_Period1.TabIndex = 2
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.Enabled = True
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(260, 75)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(120, 21)
        Me.DateTimePicker1.TabIndex = 3
        Me.DateTimePicker1.Value = New Date(2015, 10, 1, 9, 0, 0, 0)
        '
        'TBox_Period2
        '
        Me.TBox_Period2.Enabled = True
        Me.TBox_Period2.Location = New System.Drawing.Point(30, 115)
        Me.TBox_Period2.Name = "TBox_Period2"
        Me.TBox_Period2.Size = New System.Drawing.Size(220, 21)
        Me.TBox_Period2.TabIndex = 4
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "HH:mm"
        Me.DateTimePicker2.Enabled = True
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(260, 115)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(120, 21)
        Me.DateTimePicker2.TabIndex = 5
        Me.DateTimePicker2.Value = New Date(2015, 10, 1, 12, 0, 0, 0)
        '
        'TBox_Period3
        '
        Me.TBox_Period3.Enabled = True
        Me.TBox_Period3.Location = New System.Drawing.Point(30, 155)
        Me.TBox_Period3.Name = "TBox_Period3"
        Me.TBox_Period3.Size = New System.Drawing.Size(220, 21)
        Me.TBox_Period3.TabIndex = 6
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "HH:mm"
        Me.DateTimePicker3.Enabled = True
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(260, 155)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(120, 21)
        Me.DateTimePicker3.TabIndex = 7
        Me.DateTimePicker3.Value = New Date(2015, 10, 1, 18, 0, 0, 0)
        '
        'TBox_Period4
        '
        Me.TBox_Period4.Enabled = False
        Me.TBox_Period4.Location = New System.Drawing.Point(30, 195)
        Me.TBox_Period4.Name = "TBox_Period4"
        Me.TBox_Period4.Size = New System.Drawing.Size(220, 21)
        Me.TBox_Period4.TabIndex = 8
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "HH:mm"
        Me.DateTimePicker4.Enabled = False
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(260, 195)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.ShowUpDown = True
        Me.DateTimePicker4.Size = New System.Drawing.Size(120, 21)
        Me.DateTimePicker4.TabIndex = 9
        Me.DateTimePicker4.Value = New Date(2015, 10, 1, 21, 0, 0, 0)
        '
        'TBox_Period5
        '
        Me.TBox_Period5.Enabled = False
        Me.TBox_Period5.Location = New System.Drawing.Point(30, 235)
        Me.TBox_Period5.Name = "TBox_Period5"
        Me.TBox_Period5.Size = New System.Drawing.Size(220, 21)
        Me.TBox_Period5.TabIndex = 10
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "HH:mm"
        Me.DateTimePicker5.Enabled = False
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker5.Location = New System.Drawing.Point(260, 235)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.ShowUpDown = True
        Me.DateTimePicker5.Size = New System.Drawing.Size(120, 21)
        Me.DateTimePicker5.TabIndex = 11
        Me.DateTimePicker5.Value = New Date(2015, 10, 1, 23, 0, 0, 0)
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(270, 290)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(110, 32)
        Me.Btn_OK.TabIndex = 12
        Me.Btn_OK.Text = "&OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Form_infor_Meal
        '
        Me.AcceptButton = Me.Btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(420, 345)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.DateTimePicker5)
        Me.Controls.Add(Me.TBox_Period5)
        Me.Controls.Add(Me.DateTimePicker4)
        Me.Controls.Add(Me.TBox_Period4)
        Me.Controls.Add(Me.DateTimePicker3)
        Me.Controls.Add(Me.TBox_Period3)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.TBox_Period2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TBox_Period1)
        Me.Controls.Add(Me.NUD_Time_cnt)
        Me.Controls.Add(Me.Lab_Time_cnt)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form_infor_Meal"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meal Time"
        Me.TopMost = True
        CType(Me.NUD_Time_cnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lab_Time_cnt As System.Windows.Forms.Label
    Friend WithEvents NUD_Time_cnt As System.Windows.Forms.NumericUpDown
    Friend WithEvents TBox_Period1 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TBox_Period2 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TBox_Period3 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TBox_Period4 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TBox_Period5 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
