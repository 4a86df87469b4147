<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Line_chart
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
        Me.components = New System.ComponentModel.Container
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer15 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer16 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Line_chart))
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin
        Me.Lab_table = New System.Windows.Forms.Label
        Me.ImageList_Table = New System.Windows.Forms.ImageList(Me.components)
        Me.Label_chart = New System.Windows.Forms.Label
        Me.ImageList_graph = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Pinter = New System.Windows.Forms.Label
        Me.ImageList_menu = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_infor = New System.Windows.Forms.Label
        Me.ImageList_menu1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_manual = New System.Windows.Forms.Label
        Me.ImageList_menu2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Summ = New System.Windows.Forms.Label
        Me.ImageList_menu3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_admin_bt = New System.Windows.Forms.Label
        Me.ImageList_admin = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Report_bt = New System.Windows.Forms.Label
        Me.ImageList_report = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_help_bt = New System.Windows.Forms.Label
        Me.ImageList_help = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_exit_bt = New System.Windows.Forms.Label
        Me.ImageList_exit = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Name = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button5 = New System.Windows.Forms.Label
        Me.Label_select = New System.Windows.Forms.Label
        Me.DTP_Upper = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.DTP_Lower = New System.Windows.Forms.DateTimePicker
        Me.Cmb_Date_Inter = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_Sub_Title = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ChkB_3D = New System.Windows.Forms.CheckBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView
        Me.Button4 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer1.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer1.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer2.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer2.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer3.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer3.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer4.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer4.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer4.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer5
        '
        EnhancedRowHeaderRenderer5.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.Name = "EnhancedRowHeaderRenderer5"
        EnhancedRowHeaderRenderer5.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer5.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer5.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer6
        '
        EnhancedRowHeaderRenderer6.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer6.Name = "EnhancedRowHeaderRenderer6"
        EnhancedRowHeaderRenderer6.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer6.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer6.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer6.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer7
        '
        EnhancedRowHeaderRenderer7.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.Name = "EnhancedRowHeaderRenderer7"
        EnhancedRowHeaderRenderer7.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer7.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer7.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer8
        '
        EnhancedRowHeaderRenderer8.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.Name = "EnhancedRowHeaderRenderer8"
        EnhancedRowHeaderRenderer8.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer8.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer8.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer9
        '
        EnhancedRowHeaderRenderer9.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer9.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer9.Name = "EnhancedRowHeaderRenderer9"
        EnhancedRowHeaderRenderer9.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer9.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer9.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer9.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer10
        '
        EnhancedRowHeaderRenderer10.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.Name = "EnhancedRowHeaderRenderer10"
        EnhancedRowHeaderRenderer10.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer10.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer10.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer11
        '
        EnhancedRowHeaderRenderer11.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer11.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer11.Name = "EnhancedRowHeaderRenderer11"
        EnhancedRowHeaderRenderer11.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer11.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer11.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer11.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer12
        '
        EnhancedRowHeaderRenderer12.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.Name = "EnhancedRowHeaderRenderer12"
        EnhancedRowHeaderRenderer12.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer12.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer12.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer13
        '
        EnhancedRowHeaderRenderer13.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer13.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer13.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer13.Name = "EnhancedRowHeaderRenderer13"
        EnhancedRowHeaderRenderer13.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer13.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer13.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer13.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer14
        '
        EnhancedRowHeaderRenderer14.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.Name = "EnhancedRowHeaderRenderer14"
        EnhancedRowHeaderRenderer14.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer14.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer14.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer15
        '
        EnhancedRowHeaderRenderer15.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer15.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer15.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer15.Name = "EnhancedRowHeaderRenderer15"
        EnhancedRowHeaderRenderer15.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer15.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer15.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer15.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer16
        '
        EnhancedRowHeaderRenderer16.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.Name = "EnhancedRowHeaderRenderer16"
        EnhancedRowHeaderRenderer16.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer16.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer16.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer17
        '
        EnhancedRowHeaderRenderer17.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer17.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer17.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer17.Name = "EnhancedRowHeaderRenderer17"
        EnhancedRowHeaderRenderer17.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer17.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer17.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer17.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer1
        '
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer1"
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer2
        '
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer2"
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer18
        '
        EnhancedRowHeaderRenderer18.Name = "EnhancedRowHeaderRenderer18"
        EnhancedRowHeaderRenderer18.TextRotationAngle = 0.0R
        '
        'Lab_table
        '
        Me.Lab_table.BackColor = System.Drawing.Color.Transparent
        Me.Lab_table.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_table.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_table.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_table.ImageIndex = 1
        Me.Lab_table.ImageList = Me.ImageList_Table
        Me.Lab_table.Location = New System.Drawing.Point(33, 134)
        Me.Lab_table.Name = "Lab_table"
        Me.Lab_table.Size = New System.Drawing.Size(85, 85)
        Me.Lab_table.TabIndex = 1
        Me.Lab_table.Text = "Table"
        Me.Lab_table.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_Table
        '
        Me.ImageList_Table.ImageStream = CType(resources.GetObject("ImageList_Table.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Table.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Table.Images.SetKeyName(0, "table1.png")
        Me.ImageList_Table.Images.SetKeyName(1, "table2.png")
        '
        'Label_chart
        '
        Me.Label_chart.BackColor = System.Drawing.Color.Transparent
        Me.Label_chart.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_chart.ForeColor = System.Drawing.Color.DimGray
        Me.Label_chart.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_chart.ImageIndex = 0
        Me.Label_chart.ImageList = Me.ImageList_graph
        Me.Label_chart.Location = New System.Drawing.Point(154, 129)
        Me.Label_chart.Name = "Label_chart"
        Me.Label_chart.Size = New System.Drawing.Size(90, 90)
        Me.Label_chart.TabIndex = 2
        Me.Label_chart.Text = "Chart"
        Me.Label_chart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_graph
        '
        Me.ImageList_graph.ImageStream = CType(resources.GetObject("ImageList_graph.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_graph.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_graph.Images.SetKeyName(0, "graph1.png")
        Me.ImageList_graph.Images.SetKeyName(1, "graph2.png")
        '
        'Lab_Pinter
        '
        Me.Lab_Pinter.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Pinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Pinter.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Pinter.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_Pinter.ImageIndex = 1
        Me.Lab_Pinter.ImageList = Me.ImageList_menu
        Me.Lab_Pinter.Location = New System.Drawing.Point(619, 110)
        Me.Lab_Pinter.Name = "Lab_Pinter"
        Me.Lab_Pinter.Size = New System.Drawing.Size(99, 114)
        Me.Lab_Pinter.TabIndex = 3
        Me.Lab_Pinter.Text = "Print"
        Me.Lab_Pinter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_menu
        '
        Me.ImageList_menu.ImageStream = CType(resources.GetObject("ImageList_menu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu.Images.SetKeyName(0, "print2.png")
        Me.ImageList_menu.Images.SetKeyName(1, "print.png")
        '
        'Lab_infor
        '
        Me.Lab_infor.BackColor = System.Drawing.Color.Transparent
        Me.Lab_infor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_infor.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_infor.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_infor.ImageIndex = 1
        Me.Lab_infor.ImageList = Me.ImageList_menu1
        Me.Lab_infor.Location = New System.Drawing.Point(718, 110)
        Me.Lab_infor.Name = "Lab_infor"
        Me.Lab_infor.Size = New System.Drawing.Size(104, 114)
        Me.Lab_infor.TabIndex = 4
        Me.Lab_infor.Text = "Information"
        Me.Lab_infor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_menu1
        '
        Me.ImageList_menu1.ImageStream = CType(resources.GetObject("ImageList_menu1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu1.Images.SetKeyName(0, "infor1.png")
        Me.ImageList_menu1.Images.SetKeyName(1, "infor.png")
        '
        'Lab_manual
        '
        Me.Lab_manual.BackColor = System.Drawing.Color.Transparent
        Me.Lab_manual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_manual.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_manual.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_manual.ImageIndex = 1
        Me.Lab_manual.ImageList = Me.ImageList_menu2
        Me.Lab_manual.Location = New System.Drawing.Point(822, 110)
        Me.Lab_manual.Name = "Lab_manual"
        Me.Lab_manual.Size = New System.Drawing.Size(104, 114)
        Me.Lab_manual.TabIndex = 5
        Me.Lab_manual.Text = "Manual"
        Me.Lab_manual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_menu2
        '
        Me.ImageList_menu2.ImageStream = CType(resources.GetObject("ImageList_menu2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu2.Images.SetKeyName(0, "inp1.png")
        Me.ImageList_menu2.Images.SetKeyName(1, "inp.png")
        '
        'Lab_Summ
        '
        Me.Lab_Summ.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Summ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Summ.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Summ.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_Summ.ImageIndex = 1
        Me.Lab_Summ.ImageList = Me.ImageList_menu3
        Me.Lab_Summ.Location = New System.Drawing.Point(926, 110)
        Me.Lab_Summ.Name = "Lab_Summ"
        Me.Lab_Summ.Size = New System.Drawing.Size(114, 114)
        Me.Lab_Summ.TabIndex = 6
        Me.Lab_Summ.Text = "Summary"
        Me.Lab_Summ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_menu3
        '
        Me.ImageList_menu3.ImageStream = CType(resources.GetObject("ImageList_menu3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu3.Images.SetKeyName(0, "summ1.png")
        Me.ImageList_menu3.Images.SetKeyName(1, "summ.png")
        '
        'Lab_admin_bt
        '
        Me.Lab_admin_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_admin_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_admin_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_admin_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_admin_bt.ImageIndex = 1
        Me.Lab_admin_bt.ImageList = Me.ImageList_admin
        Me.Lab_admin_bt.Location = New System.Drawing.Point(334, 655)
        Me.Lab_admin_bt.Name = "Lab_admin_bt"
        Me.Lab_admin_bt.Size = New System.Drawing.Size(79, 85)
        Me.Lab_admin_bt.TabIndex = 9
        Me.Lab_admin_bt.Text = "Admin"
        Me.Lab_admin_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_admin
        '
        Me.ImageList_admin.ImageStream = CType(resources.GetObject("ImageList_admin.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_admin.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_admin.Images.SetKeyName(0, "admin1.png")
        Me.ImageList_admin.Images.SetKeyName(1, "admin.png")
        '
        'Lab_Report_bt
        '
        Me.Lab_Report_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Report_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Report_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Report_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_Report_bt.ImageIndex = 1
        Me.Lab_Report_bt.ImageList = Me.ImageList_report
        Me.Lab_Report_bt.Location = New System.Drawing.Point(446, 651)
        Me.Lab_Report_bt.Name = "Lab_Report_bt"
        Me.Lab_Report_bt.Size = New System.Drawing.Size(87, 88)
        Me.Lab_Report_bt.TabIndex = 10
        Me.Lab_Report_bt.Text = "Report"
        Me.Lab_Report_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_report
        '
        Me.ImageList_report.ImageStream = CType(resources.GetObject("ImageList_report.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_report.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_report.Images.SetKeyName(0, "report1.png")
        Me.ImageList_report.Images.SetKeyName(1, "report.png")
        '
        'Lab_help_bt
        '
        Me.Lab_help_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_help_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_help_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_help_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_help_bt.ImageIndex = 1
        Me.Lab_help_bt.ImageList = Me.ImageList_help
        Me.Lab_help_bt.Location = New System.Drawing.Point(553, 651)
        Me.Lab_help_bt.Name = "Lab_help_bt"
        Me.Lab_help_bt.Size = New System.Drawing.Size(87, 88)
        Me.Lab_help_bt.TabIndex = 11
        Me.Lab_help_bt.Text = "Help"
        Me.Lab_help_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList_help
        '
        Me.ImageList_help.ImageStream = CType(resources.GetObject("ImageList_help.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_help.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_help.Images.SetKeyName(0, "help1.png")
        Me.ImageList_help.Images.SetKeyName(1, "help.png")
        '
        'Lab_exit_bt
        '
        Me.Lab_exit_bt.BackColor = System.Drawing.Color.Transparent
        Me.Lab_exit_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_exit_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_exit_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_exit_bt.ImageIndex = 1
        Me.Lab_exit_bt.ImageList = Me.ImageList_exit
        Me.Lab_exit_bt.Location = New System.Drawing.Point(646, 655)
        Me.Lab_exit_bt.Name = "Lab_exit_bt"
        Me.Lab_exit_bt.Size = New System.Drawing.Size(87, 88)
        Me.Lab_exit_bt.TabIndex = 12
        Me.Lab_exit_bt.Text = "Exit"
        Me.Lab_exit_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_exit_bt.Visible = False
        '
        'ImageList_exit
        '
        Me.ImageList_exit.ImageStream = CType(resources.GetObject("ImageList_exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_exit.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_exit.Images.SetKeyName(0, "exit1.png")
        Me.ImageList_exit.Images.SetKeyName(1, "exit.png")
        '
        'Lab_Name
        '
        Me.Lab_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lab_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Name.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Name.Location = New System.Drawing.Point(280, 200)
        Me.Lab_Name.Name = "Lab_Name"
        Me.Lab_Name.Size = New System.Drawing.Size(300, 18)
        Me.Lab_Name.TabIndex = 37
        Me.Lab_Name.Text = "(Velnonia_Male) 1976/01/01"
        Me.Lab_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.ImageIndex = 1
        Me.Button6.ImageList = Me.ImageList1
        Me.Button6.Location = New System.Drawing.Point(30, 242)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 40)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "Trend"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "검사추이 & 목표 성과도 & 통계1.png")
        Me.ImageList1.Images.SetKeyName(1, "검사추이 & 목표 성과도 & 통계.png")
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.ImageIndex = 1
        Me.Button5.ImageList = Me.ImageList1
        Me.Button5.Location = New System.Drawing.Point(147, 242)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 40)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Target Range"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_select
        '
        Me.Label_select.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_select.Location = New System.Drawing.Point(138, 226)
        Me.Label_select.Name = "Label_select"
        Me.Label_select.Size = New System.Drawing.Size(120, 7)
        Me.Label_select.TabIndex = 38
        '
        'DTP_Upper
        '
        Me.DTP_Upper.Location = New System.Drawing.Point(838, 255)
        Me.DTP_Upper.Name = "DTP_Upper"
        Me.DTP_Upper.Size = New System.Drawing.Size(210, 21)
        Me.DTP_Upper.TabIndex = 44
        Me.DTP_Upper.Value = New Date(2012, 11, 18, 0, 0, 0, 0)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(814, 257)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 18)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "~"
        '
        'DTP_Lower
        '
        Me.DTP_Lower.Location = New System.Drawing.Point(597, 255)
        Me.DTP_Lower.Name = "DTP_Lower"
        Me.DTP_Lower.Size = New System.Drawing.Size(211, 21)
        Me.DTP_Lower.TabIndex = 42
        Me.DTP_Lower.Value = New Date(2012, 11, 10, 0, 0, 0, 0)
        '
        'Cmb_Date_Inter
        '
        Me.Cmb_Date_Inter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Date_Inter.FormattingEnabled = True
        Me.Cmb_Date_Inter.Location = New System.Drawing.Point(457, 255)
        Me.Cmb_Date_Inter.Name = "Cmb_Date_Inter"
        Me.Cmb_Date_Inter.Size = New System.Drawing.Size(135, 23)
        Me.Cmb_Date_Inter.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(387, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 18)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Period"
        '
        'Label_Sub_Title
        '
        Me.Label_Sub_Title.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sub_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Sub_Title.ForeColor = System.Drawing.Color.White
        Me.Label_Sub_Title.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_Sub_Title.Location = New System.Drawing.Point(692, 66)
        Me.Label_Sub_Title.Name = "Label_Sub_Title"
        Me.Label_Sub_Title.Size = New System.Drawing.Size(376, 22)
        Me.Label_Sub_Title.TabIndex = 45
        Me.Label_Sub_Title.Text = "Diabetes Management Software"
        Me.Label_Sub_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Location = New System.Drawing.Point(36, 286)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1013, 454)
        Me.Panel1.TabIndex = 49
        '
        'Panel9
        '
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(853, 325)
        Me.Panel9.TabIndex = 49
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.CheckBox3)
        Me.Panel6.Controls.Add(Me.CheckBox2)
        Me.Panel6.Controls.Add(Me.CheckBox1)
        Me.Panel6.Controls.Add(Me.ChkB_3D)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(853, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel6.Size = New System.Drawing.Size(160, 325)
        Me.Panel6.TabIndex = 48
        '
        'CheckBox3
        '
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckBox3.Location = New System.Drawing.Point(10, 130)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(140, 40)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "저혈당"
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckBox2.Location = New System.Drawing.Point(10, 90)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(140, 40)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "목표치"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckBox1.Location = New System.Drawing.Point(10, 50)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 40)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "목표치 이상"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ChkB_3D
        '
        Me.ChkB_3D.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkB_3D.Location = New System.Drawing.Point(10, 10)
        Me.ChkB_3D.Name = "ChkB_3D"
        Me.ChkB_3D.Size = New System.Drawing.Size(140, 40)
        Me.ChkB_3D.TabIndex = 0
        Me.ChkB_3D.Text = "3D-Chart"
        Me.ChkB_3D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkB_3D.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.FpSpread2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 325)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1013, 129)
        Me.Panel7.TabIndex = 47
        '
        'FpSpread2
        '
        Me.FpSpread2.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.FpSpread2.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FpSpread2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FpSpread2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread2.Location = New System.Drawing.Point(0, 24)
        Me.FpSpread2.Margin = New System.Windows.Forms.Padding(0)
        Me.FpSpread2.Name = "FpSpread2"
        NamedStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle1.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle2.Renderer = EnhancedColumnHeaderRenderer1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle3.Renderer = EnhancedRowHeaderRenderer18
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle4.Renderer = EnhancedCornerRenderer2
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.SystemColors.Window
        NamedStyle5.CellType = GeneralCellType2
        NamedStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle5.Renderer = GeneralCellType2
        Me.FpSpread2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5})
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.FpSpread2.Size = New System.Drawing.Size(1013, 105)
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle2
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle1
        SpreadSkin1.CornerDefaultStyle = NamedStyle4
        SpreadSkin1.DefaultStyle = NamedStyle5
        EnhancedInterfaceRenderer1.GrayAreaColor = System.Drawing.Color.Transparent
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        SpreadSkin1.Name = "CustomSkin1"
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle3
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer2
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.FpSpread2.Skin = SpreadSkin1
        Me.FpSpread2.TabIndex = 6
        Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 6
        Me.SheetView1.RowCount = 5
        Me.SheetView1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.SheetView1.ColumnHeader.Visible = False
        Me.SheetView1.Columns.Get(0).Width = 162.0!
        Me.SheetView1.Columns.Get(1).Width = 162.0!
        Me.SheetView1.Columns.Get(2).Width = 162.0!
        Me.SheetView1.Columns.Get(3).Width = 162.0!
        Me.SheetView1.Columns.Get(4).Width = 162.0!
        Me.SheetView1.Columns.Get(5).Width = 162.0!
        Me.SheetView1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.SheetView1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SheetView1.PrintInfo.ShowColumnHeader = FarPoint.Win.Spread.PrintHeader.Show
        Me.SheetView1.PrintInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Show
        Me.SheetView1.RowHeader.Columns.Default.Resizable = False
        Me.SheetView1.RowHeader.Visible = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.ImageIndex = 1
        Me.Button4.ImageList = Me.ImageList1
        Me.Button4.Location = New System.Drawing.Point(266, 242)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 40)
        Me.Button4.TabIndex = 50
        Me.Button4.Text = "Stats"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Statics"
        '
        'Form_Line_chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1072, 761)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label_Sub_Title)
        Me.Controls.Add(Me.DTP_Upper)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DTP_Lower)
        Me.Controls.Add(Me.Cmb_Date_Inter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_select)
        Me.Controls.Add(Me.Lab_Name)
        Me.Controls.Add(Me.Lab_exit_bt)
        Me.Controls.Add(Me.Lab_help_bt)
        Me.Controls.Add(Me.Lab_Report_bt)
        Me.Controls.Add(Me.Lab_admin_bt)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Lab_Summ)
        Me.Controls.Add(Me.Lab_manual)
        Me.Controls.Add(Me.Lab_infor)
        Me.Controls.Add(Me.Lab_Pinter)
        Me.Controls.Add(Me.Label_chart)
        Me.Controls.Add(Me.Lab_table)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(1088, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form_Line_chart"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LinkDr 2.0"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lab_table As System.Windows.Forms.Label
    Friend WithEvents ImageList_Table As System.Windows.Forms.ImageList
    Friend WithEvents Label_chart As System.Windows.Forms.Label
    Friend WithEvents ImageList_graph As System.Windows.Forms.ImageList
    Friend WithEvents Lab_Pinter As System.Windows.Forms.Label
    Friend WithEvents ImageList_menu As System.Windows.Forms.ImageList
    Friend WithEvents Lab_infor As System.Windows.Forms.Label
    Friend WithEvents ImageList_menu1 As System.Windows.Forms.ImageList
    Friend WithEvents Lab_manual As System.Windows.Forms.Label
    Friend WithEvents ImageList_menu2 As System.Windows.Forms.ImageList
    Friend WithEvents Lab_Summ As System.Windows.Forms.Label
    Friend WithEvents ImageList_menu3 As System.Windows.Forms.ImageList
    Friend WithEvents Lab_admin_bt As System.Windows.Forms.Label
    Friend WithEvents ImageList_admin As System.Windows.Forms.ImageList
    Friend WithEvents Lab_Report_bt As System.Windows.Forms.Label
    Friend WithEvents ImageList_report As System.Windows.Forms.ImageList
    Friend WithEvents Lab_help_bt As System.Windows.Forms.Label
    Friend WithEvents ImageList_help As System.Windows.Forms.ImageList
    Friend WithEvents Lab_exit_bt As System.Windows.Forms.Label
    Friend WithEvents ImageList_exit As System.Windows.Forms.ImageList
    Friend WithEvents Lab_Name As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button5 As System.Windows.Forms.Label
    Friend WithEvents Label_select As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Date_Inter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Sub_Title As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkB_3D As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button4 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
