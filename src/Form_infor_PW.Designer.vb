<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_infor_PW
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
        Me.Lab_PW = New System.Windows.Forms.Label()
        Me.Tbox_PW = New System.Windows.Forms.TextBox()
        Me.Lab_Re_PW = New System.Windows.Forms.Label()
        Me.Tbox_Re_PW = New System.Windows.Forms.TextBox()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lab_PW
        '
        Me.Lab_PW.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_PW.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_PW.Location = New System.Drawing.Point(30, 40)
        Me.Lab_PW.Name = "Lab_PW"
        Me.Lab_PW.Size = New System.Drawing.Size(170, 40)
        Me.Lab_PW.TabIndex = 0
        Me.Lab_PW.Text = "●Password:"
        '
        'Tbox_PW
        '
        Me.Tbox_PW.Location = New System.Drawing.Point(210, 40)
        Me.Tbox_PW.Name = "Tbox_PW"
        Me.Tbox_PW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Tbox_PW.Size = New System.Drawing.Size(200, 21)
        Me.Tbox_PW.TabIndex = 1
        '
        'Lab_Re_PW
        '
        Me.Lab_Re_PW.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Re_PW.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Re_PW.Location = New System.Drawing.Point(30, 95)
        Me.Lab_Re_PW.Name = "Lab_Re_PW"
        Me.Lab_Re_PW.Size = New System.Drawing.Size(170, 40)
        Me.Lab_Re_PW.TabIndex = 2
        Me.Lab_Re_PW.Text = "●Re-enter:"
        '
        'Tbox_Re_PW
        '
        Me.Tbox_Re_PW.Location = New System.Drawing.Point(210, 95)
        Me.Tbox_Re_PW.Name = "Tbox_Re_PW"
        Me.Tbox_Re_PW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Tbox_Re_PW.Size = New System.Drawing.Size(200, 21)
        Me.Tbox_Re_PW.TabIndex = 3
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(300, 160)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(110, 32)
        Me.Btn_OK.TabIndex = 4
        Me.Btn_OK.Text = "&OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Form_infor_PW
        '
        Me.AcceptButton = Me.Btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(450, 215)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Tbox_Re_PW)
        Me.Controls.Add(Me.Lab_Re_PW)
        Me.Controls.Add(Me.Tbox_PW)
        Me.Controls.Add(Me.Lab_PW)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form_infor_PW"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lab_PW As System.Windows.Forms.Label
    Friend WithEvents Tbox_PW As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Re_PW As System.Windows.Forms.Label
    Friend WithEvents Tbox_Re_PW As System.Windows.Forms.TextBox
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
