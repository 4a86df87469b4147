<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_infor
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_infor))
        Me.TabPage1 = New System.Windows.Forms.Label()
        Me.ImageList_basic = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage2 = New System.Windows.Forms.Label()
        Me.ImageList_pw = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage3 = New System.Windows.Forms.Label()
        Me.ImageList_meal = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage4 = New System.Windows.Forms.Label()
        Me.ImageList_tg = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage5 = New System.Windows.Forms.Label()
        Me.ImageList_summ = New System.Windows.Forms.ImageList(Me.components)
        Me.Tbx_Name = New System.Windows.Forms.TextBox()
        Me.Lab_Birth = New System.Windows.Forms.Label()
        Me.DTP_Birth = New System.Windows.Forms.DateTimePicker()
        Me.Lab_Name = New System.Windows.Forms.Label()
        Me.Lab_Gender = New System.Windows.Forms.Label()
        Me.Cmb_Gender = New System.Windows.Forms.ComboBox()
        Me.Lab_Unit = New System.Windows.Forms.Label()
        Me.RBtn_mg = New System.Windows.Forms.RadioButton()
        Me.RBtn_mmol = New System.Windows.Forms.RadioButton()
        Me.Cmb_Date_Inter = New System.Windows.Forms.ComboBox()
        Me.Lab_Visit = New System.Windows.Forms.Label()
        Me.Btn_Accept = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Btn_cancel = New System.Windows.Forms.Label()
        Me.Lab_Name_Warning = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage1.ImageIndex = 1
        Me.TabPage1.ImageList = Me.ImageList_basic
        Me.TabPage1.Location = New System.Drawing.Point(30, 181)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(110, 99)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic"
        Me.TabPage1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_basic
        '
        Me.ImageList_basic.ImageStream = CType(resources.GetObject("ImageList_basic.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_basic.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_basic.Images.SetKeyName(0, "adminBasic.png")
        Me.ImageList_basic.Images.SetKeyName(1, "adminBasic_1.png")
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage2.ImageIndex = 0
        Me.TabPage2.ImageList = Me.ImageList_pw
        Me.TabPage2.Location = New System.Drawing.Point(153, 186)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(110, 97)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Password"
        Me.TabPage2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_pw
        '
        Me.ImageList_pw.ImageStream = CType(resources.GetObject("ImageList_pw.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_pw.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_pw.Images.SetKeyName(0, "비밀번호.png")
        Me.ImageList_pw.Images.SetKeyName(1, "비밀번호1.png")
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage3.ImageIndex = 0
        Me.TabPage3.ImageList = Me.ImageList_meal
        Me.TabPage3.Location = New System.Drawing.Point(277, 181)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(110, 101)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Meal Time"
        Me.TabPage3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_meal
        '
        Me.ImageList_meal.ImageStream = CType(resources.GetObject("ImageList_meal.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_meal.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_meal.Images.SetKeyName(0, "식사시간.png")
        Me.ImageList_meal.Images.SetKeyName(1, "식사시간1.png")
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage4.ImageIndex = 0
        Me.TabPage4.ImageList = Me.ImageList_tg
        Me.TabPage4.Location = New System.Drawing.Point(406, 178)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(110, 104)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Target Range"
        Me.TabPage4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_tg
        '
        Me.ImageList_tg.ImageStream = CType(resources.GetObject("ImageList_tg.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_tg.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_tg.Images.SetKeyName(0, "목표치.png")
        Me.ImageList_tg.Images.SetKeyName(1, "목표치1.png")
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage5.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage5.ImageIndex = 0
        Me.TabPage5.ImageList = Me.ImageList_summ
        Me.TabPage5.Location = New System.Drawing.Point(524, 175)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(110, 108)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Summary"
        Me.TabPage5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_summ
        '
        Me.ImageList_summ.ImageStream = CType(resources.GetObject("ImageList_summ.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_summ.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_summ.Images.SetKeyName(0, "보고서.png")
        Me.ImageList_summ.Images.SetKeyName(1, "보고서1.png")
        '
        'Tbx_Name
        '
        Me.Tbx_Name.Location = New System.Drawing.Point(236, 383)
        Me.Tbx_Name.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tbx_Name.Name = "Tbx_Name"
        Me.Tbx_Name.Size = New System.Drawing.Size(221, 21)
        Me.Tbx_Name.TabIndex = 6
        '
        'Lab_Birth
        '
        Me.Lab_Birth.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Birth.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Birth.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Birth.Location = New System.Drawing.Point(91, 469)
        Me.Lab_Birth.Name = "Lab_Birth"
        Me.Lab_Birth.Size = New System.Drawing.Size(135, 40)
        Me.Lab_Birth.TabIndex = 7
        Me.Lab_Birth.Text = "● Birthday"
        '
        'DTP_Birth
        '
        Me.DTP_Birth.Location = New System.Drawing.Point(236, 468)
        Me.DTP_Birth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DTP_Birth.Name = "DTP_Birth"
        Me.DTP_Birth.Size = New System.Drawing.Size(221, 21)
        Me.DTP_Birth.TabIndex = 8
        Me.DTP_Birth.Value = New Date(1970, 1, 1, 0, 0, 0, 0)
        '
        'Lab_Name
        '
        Me.Lab_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Name.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Name.Location = New System.Drawing.Point(91, 384)
        Me.Lab_Name.Name = "Lab_Name"
        Me.Lab_Name.Size = New System.Drawing.Size(135, 40)
        Me.Lab_Name.TabIndex = 5
        Me.Lab_Name.Text = "● Name"
        '
        'Lab_Gender
        '
        Me.Lab_Gender.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Gender.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Gender.Location = New System.Drawing.Point(533, 384)
        Me.Lab_Gender.Name = "Lab_Gender"
        Me.Lab_Gender.Size = New System.Drawing.Size(71, 43)
        Me.Lab_Gender.TabIndex = 9
        Me.Lab_Gender.Text = "● Sex"
        '
        'Cmb_Gender
        '
        Me.Cmb_Gender.Items.AddRange(New Object() {"male", "female"})
        Me.Cmb_Gender.Location = New System.Drawing.Point(616, 382)
        Me.Cmb_Gender.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cmb_Gender.Name = "Cmb_Gender"
        Me.Cmb_Gender.Size = New System.Drawing.Size(209, 23)
        Me.Cmb_Gender.TabIndex = 10
        '
        'Lab_Unit
        '
        Me.Lab_Unit.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Unit.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Unit.Location = New System.Drawing.Point(533, 471)
        Me.Lab_Unit.Name = "Lab_Unit"
        Me.Lab_Unit.Size = New System.Drawing.Size(73, 43)
        Me.Lab_Unit.TabIndex = 11
        Me.Lab_Unit.Text = "● Unit"
        '
        'RBtn_mg
        '
        Me.RBtn_mg.AutoSize = True
        Me.RBtn_mg.BackColor = System.Drawing.Color.Transparent
        Me.RBtn_mg.Checked = True
        Me.RBtn_mg.Location = New System.Drawing.Point(616, 471)
        Me.RBtn_mg.Name = "RBtn_mg"
        Me.RBtn_mg.Size = New System.Drawing.Size(60, 19)
        Me.RBtn_mg.TabIndex = 12
        Me.RBtn_mg.TabStop = True
        Me.RBtn_mg.Text = "mg/dL"
        Me.RBtn_mg.UseVisualStyleBackColor = False
        '
        'RBtn_mmol
        '
        Me.RBtn_mmol.AutoSize = True
        Me.RBtn_mmol.BackColor = System.Drawing.Color.Transparent
        Me.RBtn_mmol.Location = New System.Drawing.Point(758, 471)
        Me.RBtn_mmol.Name = "RBtn_mmol"
        Me.RBtn_mmol.Size = New System.Drawing.Size(67, 19)
        Me.RBtn_mmol.TabIndex = 13
        Me.RBtn_mmol.Text = "mmol/L"
        Me.RBtn_mmol.UseVisualStyleBackColor = False
        '
        'Cmb_Date_Inter
        '
        Me.Cmb_Date_Inter.ForeColor = System.Drawing.Color.Black
        Me.Cmb_Date_Inter.Location = New System.Drawing.Point(236, 553)
        Me.Cmb_Date_Inter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cmb_Date_Inter.Name = "Cmb_Date_Inter"
        Me.Cmb_Date_Inter.Size = New System.Drawing.Size(221, 23)
        Me.Cmb_Date_Inter.TabIndex = 15
        '
        'Lab_Visit
        '
        Me.Lab_Visit.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Visit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Visit.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Visit.Location = New System.Drawing.Point(91, 555)
        Me.Lab_Visit.Name = "Lab_Visit"
        Me.Lab_Visit.Size = New System.Drawing.Size(135, 40)
        Me.Lab_Visit.TabIndex = 14
        Me.Lab_Visit.Text = "● Date range"
        '
        'Btn_Accept
        '
        Me.Btn_Accept.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Accept.ForeColor = System.Drawing.Color.DimGray
        Me.Btn_Accept.ImageIndex = 0
        Me.Btn_Accept.ImageList = Me.ImageList2
        Me.Btn_Accept.Location = New System.Drawing.Point(708, 666)
        Me.Btn_Accept.Name = "Btn_Accept"
        Me.Btn_Accept.Size = New System.Drawing.Size(154, 52)
        Me.Btn_Accept.TabIndex = 16
        Me.Btn_Accept.Text = "&Save"
        Me.Btn_Accept.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "확인버튼.png")
        Me.ImageList2.Images.SetKeyName(1, "확인버튼2.png")
        '
        'Btn_cancel
        '
        Me.Btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.Btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_cancel.ForeColor = System.Drawing.Color.DimGray
        Me.Btn_cancel.ImageIndex = 0
        Me.Btn_cancel.ImageList = Me.ImageList2
        Me.Btn_cancel.Location = New System.Drawing.Point(868, 666)
        Me.Btn_cancel.Name = "Btn_cancel"
        Me.Btn_cancel.Size = New System.Drawing.Size(150, 52)
        Me.Btn_cancel.TabIndex = 17
        Me.Btn_cancel.Text = "&Cancel"
        Me.Btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lab_Name_Warning
        '
        Me.Lab_Name_Warning.AutoSize = True
        Me.Lab_Name_Warning.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Name_Warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Name_Warning.ForeColor = System.Drawing.Color.Red
        Me.Lab_Name_Warning.Location = New System.Drawing.Point(238, 419)
        Me.Lab_Name_Warning.Name = "Lab_Name_Warning"
        Me.Lab_Name_Warning.Size = New System.Drawing.Size(172, 18)
        Me.Lab_Name_Warning.TabIndex = 28
        Me.Lab_Name_Warning.Text = "Do not use "","" symbol"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(23, 285)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(121, 7)
        Me.Label14.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(645, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(392, 50)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "The most convenient and systematic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "quality control solution"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(359, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(365, 33)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Diabetes Management Software"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1"
        Me.FpSpread1.Location = New System.Drawing.Point(649, 507)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(303, 131)
        Me.FpSpread1.TabIndex = 32
        Me.FpSpread1.Visible = False
        Me.FpSpread1.SetActiveViewport(0, -1, -1)
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread1_Sheet1.RowCount = 0
        Me.FpSpread1_Sheet1.ActiveColumnIndex = -1
        Me.FpSpread1_Sheet1.ActiveRowIndex = -1
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Timer1
        '
        '
        'Form_infor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1080, 766)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Lab_Name_Warning)
        Me.Controls.Add(Me.Btn_cancel)
        Me.Controls.Add(Me.Btn_Accept)
        Me.Controls.Add(Me.Cmb_Date_Inter)
        Me.Controls.Add(Me.Lab_Visit)
        Me.Controls.Add(Me.RBtn_mmol)
        Me.Controls.Add(Me.RBtn_mg)
        Me.Controls.Add(Me.Lab_Unit)
        Me.Controls.Add(Me.Cmb_Gender)
        Me.Controls.Add(Me.Lab_Gender)
        Me.Controls.Add(Me.DTP_Birth)
        Me.Controls.Add(Me.Lab_Birth)
        Me.Controls.Add(Me.Tbx_Name)
        Me.Controls.Add(Me.Lab_Name)
        Me.Controls.Add(Me.TabPage5)
        Me.Controls.Add(Me.TabPage4)
        Me.Controls.Add(Me.TabPage3)
        Me.Controls.Add(Me.TabPage2)
        Me.Controls.Add(Me.TabPage1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(1088, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form_infor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information"
        Me.TopMost = True
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.Label
    Friend WithEvents Tbx_Name As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Birth As System.Windows.Forms.Label
    Friend WithEvents DTP_Birth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lab_Name As System.Windows.Forms.Label
    Friend WithEvents Lab_Gender As System.Windows.Forms.Label
    Friend WithEvents Cmb_Gender As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_Unit As System.Windows.Forms.Label
    Friend WithEvents RBtn_mg As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn_mmol As System.Windows.Forms.RadioButton
    Friend WithEvents Cmb_Date_Inter As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_Visit As System.Windows.Forms.Label
    Friend WithEvents Btn_Accept As System.Windows.Forms.Label
    Friend WithEvents Btn_cancel As System.Windows.Forms.Label
    Friend WithEvents Lab_Name_Warning As System.Windows.Forms.Label
    Friend WithEvents ImageList_pw As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_meal As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_tg As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_summ As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ImageList_basic As System.Windows.Forms.ImageList
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
