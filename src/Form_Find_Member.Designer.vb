<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Find_Member
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lab_Name = New System.Windows.Forms.Label()
        Me.Tbx_Name = New System.Windows.Forms.TextBox()
        Me.Btn_Find = New System.Windows.Forms.Button()
        Me.Lst_Member = New System.Windows.Forms.ListBox()
        Me.Lab_Result = New System.Windows.Forms.Label()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lab_Name
        '
        Me.Lab_Name.AutoSize = True
        Me.Lab_Name.Location = New System.Drawing.Point(12, 15)
        Me.Lab_Name.Name = "Lab_Name"
        Me.Lab_Name.Size = New System.Drawing.Size(38, 13)
        Me.Lab_Name.TabIndex = 0
        Me.Lab_Name.Text = "Name:"
        '
        'Tbx_Name
        '
        Me.Tbx_Name.Location = New System.Drawing.Point(90, 12)
        Me.Tbx_Name.Name = "Tbx_Name"
        Me.Tbx_Name.Size = New System.Drawing.Size(180, 20)
        Me.Tbx_Name.TabIndex = 1
        '
        'Btn_Find
        '
        Me.Btn_Find.Location = New System.Drawing.Point(280, 10)
        Me.Btn_Find.Name = "Btn_Find"
        Me.Btn_Find.Size = New System.Drawing.Size(82, 24)
        Me.Btn_Find.TabIndex = 2
        Me.Btn_Find.Text = "&Find"
        Me.Btn_Find.UseVisualStyleBackColor = True
        '
        'Lst_Member
        '
        Me.Lst_Member.FormattingEnabled = True
        Me.Lst_Member.Location = New System.Drawing.Point(12, 42)
        Me.Lst_Member.Name = "Lst_Member"
        Me.Lst_Member.Size = New System.Drawing.Size(350, 160)
        Me.Lst_Member.TabIndex = 3
        '
        'Lab_Result
        '
        Me.Lab_Result.ForeColor = System.Drawing.Color.Red
        Me.Lab_Result.Location = New System.Drawing.Point(12, 212)
        Me.Lab_Result.Name = "Lab_Result"
        Me.Lab_Result.Size = New System.Drawing.Size(170, 24)
        Me.Lab_Result.TabIndex = 4
        Me.Lab_Result.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(190, 212)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(82, 24)
        Me.Btn_OK.TabIndex = 5
        Me.Btn_OK.Text = "&OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Cancel.Location = New System.Drawing.Point(280, 212)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(82, 24)
        Me.Btn_Cancel.TabIndex = 6
        Me.Btn_Cancel.Text = "&Cancel"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Form_Find_Member
        '
        Me.AcceptButton = Me.Btn_Find
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn_Cancel
        Me.ClientSize = New System.Drawing.Size(374, 248)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Lab_Result)
        Me.Controls.Add(Me.Lst_Member)
        Me.Controls.Add(Me.Btn_Find)
        Me.Controls.Add(Me.Tbx_Name)
        Me.Controls.Add(Me.Lab_Name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Find_Member"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Find Member"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lab_Name As System.Windows.Forms.Label
    Friend WithEvents Tbx_Name As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Find As System.Windows.Forms.Button
    Friend WithEvents Lst_Member As System.Windows.Forms.ListBox
    Friend WithEvents Lab_Result As System.Windows.Forms.Label
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
End Class
