<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_infor_TGR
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lab_Bef_Meal = New System.Windows.Forms.Label()
        Me.NUD_Bef_below_Meal = New System.Windows.Forms.NumericUpDown()
        Me.Lab_Bef_Meal_below_unit = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUD_Bef_Above_Meal = New System.Windows.Forms.NumericUpDown()
        Me.Lab_Bef_Meal_above_unit = New System.Windows.Forms.Label()
        Me.Lab_Aft2_Meal = New System.Windows.Forms.Label()
        Me.NUD_Aft2_below_Meal = New System.Windows.Forms.NumericUpDown()
        Me.Lab_Aft2_Meal_below_unit = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUD_Aft2_Above_Meal = New System.Windows.Forms.NumericUpDown()
        Me.Lab_Aft2_Meal_above_unit = New System.Windows.Forms.Label()
        Me.Lab_Hypo = New System.Windows.Forms.Label()
        Me.NUD_Hypo = New System.Windows.Forms.NumericUpDown()
        Me.Lab_Hypo_unit = New System.Windows.Forms.Label()
        Me.Btn_OK = New System.Windows.Forms.Button()
        CType(Me.NUD_Bef_below_Meal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Bef_Above_Meal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Aft2_below_Meal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Aft2_Above_Meal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_Hypo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(450, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "mg/dL"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lab_Bef_Meal
        '
        Me.Lab_Bef_Meal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Bef_Meal.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Bef_Meal.Location = New System.Drawing.Point(20, 55)
        Me.Lab_Bef_Meal.Name = "Lab_Bef_Meal"
        Me.Lab_Bef_Meal.Size = New System.Drawing.Size(200, 40)
        Me.Lab_Bef_Meal.TabIndex = 1
        Me.Lab_Bef_Meal.Text = "●Before meal"
        '
        'NUD_Bef_below_Meal
        '
        Me.NUD_Bef_below_Meal.Location = New System.Drawing.Point(230, 55)
        Me.NUD_Bef_below_Meal.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.NUD_Bef_below_Meal.Name = "NUD_Bef_below_Meal"
        Me.NUD_Bef_below_Meal.Size = New System.Drawing.Size(80, 21)
        Me.NUD_Bef_below_Meal.TabIndex = 2
        Me.NUD_Bef_below_Meal.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Lab_Bef_Meal_below_unit
        '
        Me.Lab_Bef_Meal_below_unit.Location = New System.Drawing.Point(315, 58)
        Me.Lab_Bef_Meal_below_unit.Name = "Lab_Bef_Meal_below_unit"
        Me.Lab_Bef_Meal_below_unit.Size = New System.Drawing.Size(60, 20)
        Me.Lab_Bef_Meal_below_unit.TabIndex = 3
        Me.Lab_Bef_Meal_below_unit.Text = "mg/dL"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(375, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "~"
        '
        'NUD_Bef_Above_Meal
        '
        Me.NUD_Bef_Above_Meal.Location = New System.Drawing.Point(400, 55)
        Me.NUD_Bef_Above_Meal.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.NUD_Bef_Above_Meal.Name = "NUD_Bef_Above_Meal"
        Me.NUD_Bef_Above_Meal.Size = New System.Drawing.Size(80, 21)
        Me.NUD_Bef_Above_Meal.TabIndex = 5
        Me.NUD_Bef_Above_Meal.Value = New Decimal(New Integer() {130, 0, 0, 0})
        '
        'Lab_Bef_Meal_above_unit
        '
        Me.Lab_Bef_Meal_above_unit.Location = New System.Drawing.Point(485, 58)
        Me.Lab_Bef_Meal_above_unit.Name = "Lab_Bef_Meal_above_unit"
        Me.Lab_Bef_Meal_above_unit.Size = New System.Drawing.Size(60, 20)
        Me.Lab_Bef_Meal_above_unit.TabIndex = 6
        Me.Lab_Bef_Meal_above_unit.Text = "mg/dL"
        '
        'Lab_Aft2_Meal
        '
        Me.Lab_Aft2_Meal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Aft2_Meal.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Aft2_Meal.Location = New System.Drawing.Point(20, 105)
        Me.Lab_Aft2_Meal.Name = "Lab_Aft2_Meal"
        Me.Lab_Aft2_Meal.Size = New System.Drawing.Size(200, 40)
        Me.Lab_Aft2_Meal.TabIndex = 7
        Me.Lab_Aft2_Meal.Text = "●2 hours after meal"
        '
        'NUD_Aft2_below_Meal
        '
        Me.NUD_Aft2_below_Meal.Location = New System.Drawing.Point(230, 105)
        Me.NUD_Aft2_below_Meal.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.NUD_Aft2_below_Meal.Name = "NUD_Aft2_below_Meal"
        Me.NUD_Aft2_below_Meal.Size = New System.Drawing.Size(80, 21)
        Me.NUD_Aft2_below_Meal.TabIndex = 8
        Me.NUD_Aft2_below_Meal.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Lab_Aft2_Meal_below_unit
        '
        Me.Lab_Aft2_Meal_below_unit.Location = New System.Drawing.Point(315, 108)
        Me.Lab_Aft2_Meal_below_unit.Name = "Lab_Aft2_Meal_below_unit"
        Me.Lab_Aft2_Meal_below_unit.Size = New System.Drawing.Size(60, 20)
        Me.Lab_Aft2_Meal_below_unit.TabIndex = 9
        Me.Lab_Aft2_Meal_below_unit.Text = "mg/dL"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(375, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "~"
        '
        'NUD_Aft2_Above_Meal
        '
        Me.NUD_Aft2_Above_Meal.Location = New System.Drawing.Point(400, 105)
        Me.NUD_Aft2_Above_Meal.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.NUD_Aft2_Above_Meal.Name = "NUD_Aft2_Above_Meal"
        Me.NUD_Aft2_Above_Meal.Size = New System.Drawing.Size(80, 21)
        Me.NUD_Aft2_Above_Meal.TabIndex = 11
        Me.NUD_Aft2_Above_Meal.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'Lab_Aft2_Meal_above_unit
        '
        Me.Lab_Aft2_Meal_above_unit.Location = New System.Drawing.Point(485, 108)
        Me.Lab_Aft2_Meal_above_unit.Name = "Lab_Aft2_Meal_above_unit"
        Me.Lab_Aft2_Meal_above_unit.Size = New System.Drawing.Size(60, 20)
        Me.Lab_Aft2_Meal_above_unit.TabIndex = 12
        Me.Lab_Aft2_Meal_above_unit.Text = "mg/dL"
        '
        'Lab_Hypo
        '
        Me.Lab_Hypo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Hypo.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Hypo.Location = New System.Drawing.Point(20, 155)
        Me.Lab_Hypo.Name = "Lab_Hypo"
        Me.Lab_Hypo.Size = New System.Drawing.Size(200, 40)
        Me.Lab_Hypo.TabIndex = 13
        Me.Lab_Hypo.Text = "●Hypoglycemia"
        '
        'NUD_Hypo
        '
        Me.NUD_Hypo.Location = New System.Drawing.Point(230, 155)
        Me.NUD_Hypo.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.NUD_Hypo.Name = "NUD_Hypo"
        Me.NUD_Hypo.Size = New System.Drawing.Size(80, 21)
        Me.NUD_Hypo.TabIndex = 14
        Me.NUD_Hypo.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'Lab_Hypo_unit
        '
        Me.Lab_Hypo_unit.Location = New System.Drawing.Point(315, 158)
        Me.Lab_Hypo_unit.Name = "Lab_Hypo_unit"
        Me.Lab_Hypo_unit.Size = New System.Drawing.Size(60, 20)
        Me.Lab_Hypo_unit.TabIndex = 15
        Me.Lab_Hypo_unit.Text = "mg/dL"
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(440, 210)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(110, 32)
        Me.Btn_OK.TabIndex = 16
        Me.Btn_OK.Text = "&OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Form_infor_TGR
        '
        Me.AcceptButton = Me.Btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(580, 265)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Lab_Hypo_unit)
        Me.Controls.Add(Me.NUD_Hypo)
        Me.Controls.Add(Me.Lab_Hypo)
        Me.Controls.Add(Me.Lab_Aft2_Meal_above_unit)
        Me.Controls.Add(Me.NUD_Aft2_Above_Meal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lab_Aft2_Meal_below_unit)
        Me.Controls.Add(Me.NUD_Aft2_below_Meal)
        Me.Controls.Add(Me.Lab_Aft2_Meal)
        Me.Controls.Add(Me.Lab_Bef_Meal_above_unit)
        Me.Controls.Add(Me.NUD_Bef_Above_Meal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Lab_Bef_Meal_below_unit)
        Me.Controls.Add(Me.NUD_Bef_below_Meal)
        Me.Controls.Add(Me.Lab_Bef_Meal)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form_infor_TGR"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Target Range"
        Me.TopMost = True
        CType(Me.NUD_Bef_below_Meal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Bef_Above_Meal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Aft2_below_Meal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Aft2_Above_Meal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_Hypo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lab_Bef_Meal As System.Windows.Forms.Label
    Friend WithEvents NUD_Bef_below_Meal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lab_Bef_Meal_below_unit As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUD_Bef_Above_Meal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lab_Bef_Meal_above_unit As System.Windows.Forms.Label
    Friend WithEvents Lab_Aft2_Meal As System.Windows.Forms.Label
    Friend WithEvents NUD_Aft2_below_Meal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lab_Aft2_Meal_below_unit As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUD_Aft2_Above_Meal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lab_Aft2_Meal_above_unit As System.Windows.Forms.Label
    Friend WithEvents Lab_Hypo As System.Windows.Forms.Label
    Friend WithEvents NUD_Hypo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lab_Hypo_unit As System.Windows.Forms.Label
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
