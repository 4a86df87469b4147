<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_report_Logbooks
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label_bt1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Cmb_Date_Inter = New System.Windows.Forms.ComboBox
        Me.DTP_Lower = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.DTP_Upper = New System.Windows.Forms.DateTimePicker
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label1 = New System.Windows.Forms.Label
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_bt1
        '
        Me.Label_bt1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label_bt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_bt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_bt1.ForeColor = System.Drawing.Color.White
        Me.Label_bt1.Location = New System.Drawing.Point(30, 20)
        Me.Label_bt1.Name = "Label_bt1"
        Me.Label_bt1.Size = New System.Drawing.Size(110, 40)
        Me.Label_bt1.TabIndex = 0
        Me.Label_bt1.Text = "Table"
        Me.Label_bt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(387, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Period"
        '
        'Cmb_Date_Inter
        '
        Me.Cmb_Date_Inter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Date_Inter.FormattingEnabled = True
        Me.Cmb_Date_Inter.Location = New System.Drawing.Point(457, 30)
        Me.Cmb_Date_Inter.Name = "Cmb_Date_Inter"
        Me.Cmb_Date_Inter.Size = New System.Drawing.Size(135, 23)
        Me.Cmb_Date_Inter.TabIndex = 2
        '
        'DTP_Lower
        '
        Me.DTP_Lower.Location = New System.Drawing.Point(597, 30)
        Me.DTP_Lower.Name = "DTP_Lower"
        Me.DTP_Lower.Size = New System.Drawing.Size(211, 21)
        Me.DTP_Lower.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(814, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 18)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "~"
        '
        'DTP_Upper
        '
        Me.DTP_Upper.Location = New System.Drawing.Point(838, 30)
        Me.DTP_Upper.Name = "DTP_Upper"
        Me.DTP_Upper.Size = New System.Drawing.Size(210, 21)
        Me.DTP_Upper.TabIndex = 5
        '
        'FpSpread1
        '
        Me.FpSpread1.Location = New System.Drawing.Point(30, 70)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Size = New System.Drawing.Size(1018, 490)
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.TabIndex = 6
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.ColumnCount = 6
        Me.FpSpread1_Sheet1.RowCount = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(30, 568)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Statistics"
        '
        'FpSpread2
        '
        Me.FpSpread2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FpSpread2.Location = New System.Drawing.Point(30, 592)
        Me.FpSpread2.Name = "FpSpread2"
        Me.FpSpread2.Size = New System.Drawing.Size(1018, 130)
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.FpSpread2.TabIndex = 8
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ColumnCount = 6
        Me.SheetView1.RowCount = 5
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 500
        '
        'Form_report_Logbooks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1072, 740)
        Me.Controls.Add(Me.FpSpread2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.DTP_Upper)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DTP_Lower)
        Me.Controls.Add(Me.Cmb_Date_Inter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_bt1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_report_Logbooks"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Logbook"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_bt1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
