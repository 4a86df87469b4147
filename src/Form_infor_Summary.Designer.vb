<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_infor_Summary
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
        Me.GBox_Table = New System.Windows.Forms.GroupBox()
        Me.RBtn_Table1 = New System.Windows.Forms.RadioButton()
        Me.RBtn_Table2 = New System.Windows.Forms.RadioButton()
        Me.RBtn_Table3 = New System.Windows.Forms.RadioButton()
        Me.GBox_Chart = New System.Windows.Forms.GroupBox()
        Me.RBtn_Chart1 = New System.Windows.Forms.RadioButton()
        Me.RBtn_Chart2 = New System.Windows.Forms.RadioButton()
        Me.RBtn_Chart3 = New System.Windows.Forms.RadioButton()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.GBox_Table.SuspendLayout()
        Me.GBox_Chart.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBox_Table
        '
        Me.GBox_Table.Controls.Add(Me.RBtn_Table3)
        Me.GBox_Table.Controls.Add(Me.RBtn_Table2)
        Me.GBox_Table.Controls.Add(Me.RBtn_Table1)
        Me.GBox_Table.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBox_Table.ForeColor = System.Drawing.Color.DimGray
        Me.GBox_Table.Location = New System.Drawing.Point(20, 20)
        Me.GBox_Table.Name = "GBox_Table"
        Me.GBox_Table.Size = New System.Drawing.Size(200, 140)
        Me.GBox_Table.TabIndex = 0
        Me.GBox_Table.TabStop = False
        Me.GBox_Table.Text = "Table"
        '
        'RBtn_Table1
        '
        Me.RBtn_Table1.AutoSize = True
        Me.RBtn_Table1.Checked = True
        Me.RBtn_Table1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn_Table1.ForeColor = System.Drawing.Color.Black
        Me.RBtn_Table1.Location = New System.Drawing.Point(20, 30)
        Me.RBtn_Table1.Name = "RBtn_Table1"
        Me.RBtn_Table1.Size = New System.Drawing.Size(100, 19)
        Me.RBtn_Table1.TabIndex = 0
        Me.RBtn_Table1.TabStop = True
        Me.RBtn_Table1.Text = "Meals"
        Me.RBtn_Table1.UseVisualStyleBackColor = True
        '
        'RBtn_Table2
        '
        Me.RBtn_Table2.AutoSize = True
        Me.RBtn_Table2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn_Table2.ForeColor = System.Drawing.Color.Black
        Me.RBtn_Table2.Location = New System.Drawing.Point(20, 65)
        Me.RBtn_Table2.Name = "RBtn_Table2"
        Me.RBtn_Table2.Size = New System.Drawing.Size(100, 19)
        Me.RBtn_Table2.TabIndex = 1
        Me.RBtn_Table2.Text = "Logbook"
        Me.RBtn_Table2.UseVisualStyleBackColor = True
        '
        'RBtn_Table3
        '
        Me.RBtn_Table3.AutoSize = True
        Me.RBtn_Table3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn_Table3.ForeColor = System.Drawing.Color.Black
        Me.RBtn_Table3.Location = New System.Drawing.Point(20, 100)
        Me.RBtn_Table3.Name = "RBtn_Table3"
        Me.RBtn_Table3.Size = New System.Drawing.Size(100, 19)
        Me.RBtn_Table3.TabIndex = 2
        Me.RBtn_Table3.Text = "Summary"
        Me.RBtn_Table3.UseVisualStyleBackColor = True
        '
        'GBox_Chart
        '
        Me.GBox_Chart.Controls.Add(Me.RBtn_Chart3)
        Me.GBox_Chart.Controls.Add(Me.RBtn_Chart2)
        Me.GBox_Chart.Controls.Add(Me.RBtn_Chart1)
        Me.GBox_Chart.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBox_Chart.ForeColor = System.Drawing.Color.DimGray
        Me.GBox_Chart.Location = New System.Drawing.Point(240, 20)
        Me.GBox_Chart.Name = "GBox_Chart"
        Me.GBox_Chart.Size = New System.Drawing.Size(200, 140)
        Me.GBox_Chart.TabIndex = 1
        Me.GBox_Chart.TabStop = False
        Me.GBox_Chart.Text = "Chart"
        '
        'RBtn_Chart1
        '
        Me.RBtn_Chart1.AutoSize = True
        Me.RBtn_Chart1.Checked = True
        Me.RBtn_Chart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn_Chart1.ForeColor = System.Drawing.Color.Black
        Me.RBtn_Chart1.Location = New System.Drawing.Point(20, 30)
        Me.RBtn_Chart1.Name = "RBtn_Chart1"
        Me.RBtn_Chart1.Size = New System.Drawing.Size(100, 19)
        Me.RBtn_Chart1.TabIndex = 0
        Me.RBtn_Chart1.TabStop = True
        Me.RBtn_Chart1.Text = "Trend"
        Me.RBtn_Chart1.UseVisualStyleBackColor = True
        '
        'RBtn_Chart2
        '
        Me.RBtn_Chart2.AutoSize = True
        Me.RBtn_Chart2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn_Chart2.ForeColor = System.Drawing.Color.Black
        Me.RBtn_Chart2.Location = New System.Drawing.Point(20, 65)
        Me.RBtn_Chart2.Name = "RBtn_Chart2"
        Me.RBtn_Chart2.Size = New System.Drawing.Size(100, 19)
        Me.RBtn_Chart2.TabIndex = 1
        Me.RBtn_Chart2.Text = "Target Range"
        Me.RBtn_Chart2.UseVisualStyleBackColor = True
        '
        'RBtn_Chart3
        '
        Me.RBtn_Chart3.AutoSize = True
        Me.RBtn_Chart3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn_Chart3.ForeColor = System.Drawing.Color.Black
        Me.RBtn_Chart3.Location = New System.Drawing.Point(20, 100)
        Me.RBtn_Chart3.Name = "RBtn_Chart3"
        Me.RBtn_Chart3.Size = New System.Drawing.Size(100, 19)
        Me.RBtn_Chart3.TabIndex = 2
        Me.RBtn_Chart3.Text = "Stats"
        Me.RBtn_Chart3.UseVisualStyleBackColor = True
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(330, 180)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(110, 32)
        Me.Btn_OK.TabIndex = 2
        Me.Btn_OK.Text = "&OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Form_infor_Summary
        '
        Me.AcceptButton = Me.Btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 230)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.GBox_Chart)
        Me.Controls.Add(Me.GBox_Table)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form_infor_Summary"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.TopMost = True
        Me.GBox_Table.ResumeLayout(False)
        Me.GBox_Table.PerformLayout()
        Me.GBox_Chart.ResumeLayout(False)
        Me.GBox_Chart.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBox_Table As System.Windows.Forms.GroupBox
    Friend WithEvents RBtn_Table1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn_Table2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn_Table3 As System.Windows.Forms.RadioButton
    Friend WithEvents GBox_Chart As System.Windows.Forms.GroupBox
    Friend WithEvents RBtn_Chart1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn_Chart2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn_Chart3 As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
