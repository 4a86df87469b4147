<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_main))
        Me.Lab_usb_bt = New System.Windows.Forms.Label()
        Me.Lab_Report_bt = New System.Windows.Forms.Label()
        Me.Lab_admin_bt = New System.Windows.Forms.Label()
        Me.Lab_help_bt = New System.Windows.Forms.Label()
        Me.Lab_exit_bt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lab_Logo = New System.Windows.Forms.Label()
        Me.Tm_Auto_Detector = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BKGW1 = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'Lab_usb_bt
        '
        Me.Lab_usb_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_usb_bt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_usb_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_usb_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_usb_bt.Image = Global.LinkDr20.My.Resources.Resources.usb_on
        Me.Lab_usb_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_usb_bt.Location = New System.Drawing.Point(45, 200)
        Me.Lab_usb_bt.Name = "Lab_usb_bt"
        Me.Lab_usb_bt.Size = New System.Drawing.Size(110, 99)
        Me.Lab_usb_bt.TabIndex = 0
        Me.Lab_usb_bt.Text = "Download"
        Me.Lab_usb_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Lab_Report_bt
        '
        Me.Lab_Report_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Report_bt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_Report_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Report_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Report_bt.Image = Global.LinkDr20.My.Resources.Resources.report
        Me.Lab_Report_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_Report_bt.Location = New System.Drawing.Point(185, 200)
        Me.Lab_Report_bt.Name = "Lab_Report_bt"
        Me.Lab_Report_bt.Size = New System.Drawing.Size(110, 99)
        Me.Lab_Report_bt.TabIndex = 1
        Me.Lab_Report_bt.Text = "Report"
        Me.Lab_Report_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Lab_admin_bt
        '
        Me.Lab_admin_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_admin_bt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_admin_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_admin_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_admin_bt.Image = Global.LinkDr20.My.Resources.Resources.manager
        Me.Lab_admin_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_admin_bt.Location = New System.Drawing.Point(325, 200)
        Me.Lab_admin_bt.Name = "Lab_admin_bt"
        Me.Lab_admin_bt.Size = New System.Drawing.Size(110, 99)
        Me.Lab_admin_bt.TabIndex = 2
        Me.Lab_admin_bt.Text = "Admin"
        Me.Lab_admin_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Lab_help_bt
        '
        Me.Lab_help_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_help_bt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_help_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_help_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_help_bt.Image = Global.LinkDr20.My.Resources.Resources.help
        Me.Lab_help_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_help_bt.Location = New System.Drawing.Point(465, 200)
        Me.Lab_help_bt.Name = "Lab_help_bt"
        Me.Lab_help_bt.Size = New System.Drawing.Size(110, 99)
        Me.Lab_help_bt.TabIndex = 3
        Me.Lab_help_bt.Text = "Help"
        Me.Lab_help_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Lab_exit_bt
        '
        Me.Lab_exit_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_exit_bt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lab_exit_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_exit_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_exit_bt.Image = Global.LinkDr20.My.Resources.Resources.close
        Me.Lab_exit_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_exit_bt.Location = New System.Drawing.Point(605, 200)
        Me.Lab_exit_bt.Name = "Lab_exit_bt"
        Me.Lab_exit_bt.Size = New System.Drawing.Size(110, 99)
        Me.Lab_exit_bt.TabIndex = 4
        Me.Lab_exit_bt.Text = "Exit"
        Me.Lab_exit_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(45, 320)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(670, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(40, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 25)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Diabetes Management Software"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(42, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 36)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "The most convenient and systematic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "quality control solution"
        '
        'lab_Logo
        '
        Me.lab_Logo.BackColor = System.Drawing.Color.Transparent
        Me.lab_Logo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_Logo.ForeColor = System.Drawing.Color.Gray
        Me.lab_Logo.Location = New System.Drawing.Point(45, 380)
        Me.lab_Logo.Name = "lab_Logo"
        Me.lab_Logo.Size = New System.Drawing.Size(670, 18)
        Me.lab_Logo.TabIndex = 8
        Me.lab_Logo.Text = "2010. Velnonia. Co., Ltd  All Rights Reserved"
        Me.lab_Logo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tm_Auto_Detector
        '
        Me.Tm_Auto_Detector.Interval = 1000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "LinkDr 2.0"
        Me.NotifyIcon1.Visible = True
        '
        'Form_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(760, 410)
        Me.Controls.Add(Me.lab_Logo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lab_exit_bt)
        Me.Controls.Add(Me.Lab_help_bt)
        Me.Controls.Add(Me.Lab_admin_bt)
        Me.Controls.Add(Me.Lab_Report_bt)
        Me.Controls.Add(Me.Lab_usb_bt)
        Me.Name = "Form_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LinkDr 2.0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
