<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_manual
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_manual))
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim Style1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim Style2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style2")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim RowHeaderGrayscale As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderGrayscale")
        Dim CornerGrayscale As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerGrayscale")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim DataAreaGrayscale As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaGrayscale")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Btn_Cancel = New System.Windows.Forms.Label()
        Me.Btn_OK = New System.Windows.Forms.Label()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Btn_Add = New System.Windows.Forms.Label()
        Me.Btn_Edit = New System.Windows.Forms.Label()
        Me.Btn_Delete = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer1.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer1.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer1.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer2.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer2.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer5
        '
        EnhancedRowHeaderRenderer5.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer5.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer5.Name = "EnhancedRowHeaderRenderer5"
        EnhancedRowHeaderRenderer5.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer5.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer5.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer5.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer6
        '
        EnhancedRowHeaderRenderer6.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.Name = "EnhancedRowHeaderRenderer6"
        EnhancedRowHeaderRenderer6.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer6.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer6.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer3.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer3.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer3.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer4.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer4.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0.0R
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, 11/18/2009"
        Me.FpSpread1.FocusRenderer = CType(resources.GetObject("FpSpread1.FocusRenderer"), FarPoint.Win.Spread.IFocusIndicatorRenderer)
        Me.FpSpread1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FpSpread1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread1.HorizontalScrollBar.Name = ""
        EnhancedScrollBarRenderer1.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ButtonBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer1.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer1.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer1.ButtonHoveredBorderColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer1.ButtonSelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer1.ButtonSelectedBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer1.TrackBarBackgroundColor = System.Drawing.Color.LightGray
        EnhancedScrollBarRenderer1.TrackBarSelectedBackgroundColor = System.Drawing.Color.DarkGray
        Me.FpSpread1.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.FpSpread1.HorizontalScrollBar.TabIndex = 16
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(76, 195)
        Me.FpSpread1.Name = "FpSpread1"
        Style1.BackColor = System.Drawing.Color.Black
        Style1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Style1.ForeColor = System.Drawing.Color.White
        Style1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Style1.Locked = False
        Style1.NoteIndicatorColor = System.Drawing.Color.Red
        Style1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Style2.BackColor = System.Drawing.Color.Black
        Style2.ForeColor = System.Drawing.Color.White
        Style2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Style2.Locked = False
        Style2.NoteIndicatorColor = System.Drawing.Color.Red
        Style2.Renderer = GeneralCellType1
        Style2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        RowHeaderGrayscale.BackColor = System.Drawing.Color.DimGray
        RowHeaderGrayscale.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderGrayscale.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        RowHeaderGrayscale.NoteIndicatorColor = System.Drawing.Color.Red
        RowHeaderGrayscale.Renderer = EnhancedRowHeaderRenderer4
        RowHeaderGrayscale.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CornerGrayscale.BackColor = System.Drawing.Color.DimGray
        CornerGrayscale.ForeColor = System.Drawing.SystemColors.ControlText
        CornerGrayscale.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CornerGrayscale.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedCornerRenderer1.ActiveBackgroundColor = System.Drawing.Color.LightGray
        EnhancedCornerRenderer1.GridLineColor = System.Drawing.Color.Empty
        EnhancedCornerRenderer1.NormalBackgroundColor = System.Drawing.Color.DarkGray
        CornerGrayscale.Renderer = EnhancedCornerRenderer1
        CornerGrayscale.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DataAreaGrayscale.BackColor = System.Drawing.Color.White
        DataAreaGrayscale.CellType = GeneralCellType2
        DataAreaGrayscale.ForeColor = System.Drawing.SystemColors.WindowText
        DataAreaGrayscale.Locked = False
        DataAreaGrayscale.NoteIndicatorColor = System.Drawing.Color.Red
        DataAreaGrayscale.Renderer = GeneralCellType2
        Me.FpSpread1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Style1, Style2, RowHeaderGrayscale, CornerGrayscale, DataAreaGrayscale})
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(924, 311)
        SpreadSkin1.ColumnFooterDefaultStyle = Style2
        SpreadSkin1.ColumnHeaderDefaultStyle = Style1
        SpreadSkin1.CornerDefaultStyle = CornerGrayscale
        SpreadSkin1.DefaultStyle = DataAreaGrayscale
        SpreadSkin1.FocusRenderer = CType(resources.GetObject("SpreadSkin1.FocusRenderer"), FarPoint.Win.Spread.IFocusIndicatorRenderer)
        EnhancedInterfaceRenderer1.ArrowColorEnabled = System.Drawing.Color.Black
        EnhancedInterfaceRenderer1.GrayAreaColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.RangeGroupBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.RangeGroupButtonBorderColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.SheetTabBorderColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.White
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.SplitBarBackgroundColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.SplitBarDarkColor = System.Drawing.Color.DimGray
        EnhancedInterfaceRenderer1.SplitBarLightColor = System.Drawing.Color.Gainsboro
        EnhancedInterfaceRenderer1.SplitBoxBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.SplitBoxBorderColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonBorderColor = System.Drawing.Color.White
        EnhancedInterfaceRenderer1.TabStripButtonFlatStyle = System.Windows.Forms.FlatStyle.Flat
        EnhancedInterfaceRenderer1.TabStripButtonLowerActiveColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.TabStripButtonLowerNormalColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.TabStripButtonLowerPressedColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonUpperActiveColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonUpperNormalColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonUpperPressedColor = System.Drawing.Color.DarkGray
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        SpreadSkin1.Name = "CustomSkin1"
        SpreadSkin1.RowHeaderDefaultStyle = RowHeaderGrayscale
        EnhancedScrollBarRenderer2.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ButtonBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer2.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer2.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer2.ButtonHoveredBorderColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer2.ButtonSelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer2.ButtonSelectedBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer2.TrackBarBackgroundColor = System.Drawing.Color.LightGray
        EnhancedScrollBarRenderer2.TrackBarSelectedBackgroundColor = System.Drawing.Color.DarkGray
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer2
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.GradientSelectionRenderer(System.Drawing.Color.DarkGray, System.Drawing.Color.DarkGray, System.Drawing.Drawing2D.LinearGradientMode.Horizontal, 80)
        Me.FpSpread1.Skin = SpreadSkin1
        Me.FpSpread1.TabIndex = 23
        Me.FpSpread1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread1.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer3.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer3.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer3.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer3.ButtonBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer3.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer3.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer3.ButtonHoveredBorderColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer3.ButtonSelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer3.ButtonSelectedBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer3.TrackBarBackgroundColor = System.Drawing.Color.LightGray
        EnhancedScrollBarRenderer3.TrackBarSelectedBackgroundColor = System.Drawing.Color.DarkGray
        Me.FpSpread1.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.FpSpread1.VerticalScrollBar.TabIndex = 17
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread1_Sheet1.ColumnCount = 5
        Me.FpSpread1_Sheet1.RowCount = 20
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(0, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(0, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).Value = 117
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).Value = New Date(2012, 12, 12, 12, 47, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(1, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(1, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(1, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(1, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(1, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(1, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(1, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(1, 1).Value = 110
        Me.FpSpread1_Sheet1.Cells.Get(1, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(1, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(1, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(1, 3).Value = New Date(2012, 12, 12, 12, 40, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(1, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(2, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(2, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(2, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(2, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(2, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(2, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(2, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(2, 1).Value = 308
        Me.FpSpread1_Sheet1.Cells.Get(2, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(2, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(2, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(2, 3).Value = New Date(2012, 12, 12, 12, 39, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(2, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(3, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(3, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(3, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(3, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(3, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(3, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(3, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(3, 1).Value = 157
        Me.FpSpread1_Sheet1.Cells.Get(3, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(3, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(3, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(3, 3).Value = New Date(2012, 12, 12, 8, 25, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(3, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(4, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(4, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(4, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(4, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(4, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(4, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(4, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(4, 1).Value = 146
        Me.FpSpread1_Sheet1.Cells.Get(4, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(4, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(4, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(4, 3).Value = New Date(2012, 12, 12, 8, 22, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(4, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(5, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(5, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(5, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(5, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(5, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(5, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(5, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(5, 1).Value = 144
        Me.FpSpread1_Sheet1.Cells.Get(5, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(5, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(5, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(5, 3).Value = New Date(2012, 12, 12, 8, 22, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(5, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(6, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(6, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(6, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(6, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(6, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(6, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(6, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(6, 1).Value = 184
        Me.FpSpread1_Sheet1.Cells.Get(6, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(6, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(6, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(6, 3).Value = New Date(2012, 12, 12, 8, 21, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(6, 4).Value = "Manual"
        Me.FpSpread1_Sheet1.Cells.Get(7, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(7, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(7, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(7, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(7, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(7, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(7, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(7, 1).Value = 180
        Me.FpSpread1_Sheet1.Cells.Get(7, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(7, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(7, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(7, 3).Value = New Date(2012, 12, 12, 8, 17, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(7, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(8, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(8, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(8, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(8, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(8, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(8, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(8, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(8, 1).Value = 191
        Me.FpSpread1_Sheet1.Cells.Get(8, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(8, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(8, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(8, 3).Value = New Date(2012, 12, 12, 8, 12, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(8, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(9, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(9, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(9, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(9, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(9, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(9, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(9, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(9, 1).Value = 119
        Me.FpSpread1_Sheet1.Cells.Get(9, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(9, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(9, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(9, 3).Value = New Date(2012, 12, 12, 2, 37, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(9, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(10, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(10, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(10, 0).Value = New Date(2009, 11, 18, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(10, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(10, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(10, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(10, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(10, 1).Value = 112
        Me.FpSpread1_Sheet1.Cells.Get(10, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(10, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(10, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(10, 3).Value = New Date(2012, 12, 12, 2, 36, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(10, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(11, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(11, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(11, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(11, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(11, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(11, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(11, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(11, 1).Value = 376
        Me.FpSpread1_Sheet1.Cells.Get(11, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(11, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(11, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(11, 3).Value = New Date(2012, 12, 12, 21, 48, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(11, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(12, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(12, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(12, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(12, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(12, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(12, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(12, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(12, 1).Value = 296
        Me.FpSpread1_Sheet1.Cells.Get(12, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(12, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(12, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(12, 3).Value = New Date(2012, 12, 12, 21, 39, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(12, 4).Value = "Manual"
        Me.FpSpread1_Sheet1.Cells.Get(13, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(13, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(13, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(13, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(13, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(13, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(13, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(13, 1).Value = 245
        Me.FpSpread1_Sheet1.Cells.Get(13, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(13, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(13, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(13, 3).Value = New Date(2012, 12, 12, 20, 53, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(13, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(14, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(14, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(14, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(14, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(14, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(14, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(14, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(14, 1).Value = 369
        Me.FpSpread1_Sheet1.Cells.Get(14, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(14, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(14, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(14, 3).Value = New Date(2012, 12, 12, 20, 43, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(14, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(15, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(15, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(15, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(15, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(15, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(15, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(15, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(15, 1).Value = 203
        Me.FpSpread1_Sheet1.Cells.Get(15, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(15, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(15, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(15, 3).Value = New Date(2012, 12, 12, 16, 59, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(15, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(16, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(16, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(16, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(16, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(16, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(16, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(16, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(16, 1).Value = 217
        Me.FpSpread1_Sheet1.Cells.Get(16, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(16, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(16, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(16, 3).Value = New Date(2012, 12, 12, 16, 58, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(16, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(17, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(17, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(17, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(17, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(17, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(17, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(17, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(17, 1).Value = 208
        Me.FpSpread1_Sheet1.Cells.Get(17, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(17, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(17, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(17, 3).Value = New Date(2012, 12, 12, 16, 54, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(17, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(18, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(18, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(18, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(18, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(18, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(18, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(18, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(18, 1).Value = 517
        Me.FpSpread1_Sheet1.Cells.Get(18, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(18, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(18, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(18, 3).Value = New Date(2012, 12, 12, 12, 42, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(18, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(19, 0).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(19, 0).ParseFormatString = "M/d/yyyy"
        Me.FpSpread1_Sheet1.Cells.Get(19, 0).Value = New Date(2009, 11, 17, 0, 0, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(19, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(19, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(19, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(19, 1).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(19, 1).Value = 243
        Me.FpSpread1_Sheet1.Cells.Get(19, 2).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(19, 3).ParseFormatInfo = CType(CultureInfo1.DateTimeFormat.Clone(), System.IFormatProvider)
        Me.FpSpread1_Sheet1.Cells.Get(19, 3).ParseFormatString = "H:mm"
        Me.FpSpread1_Sheet1.Cells.Get(19, 3).Value = New Date(2012, 12, 12, 12, 28, 0, 0)
        Me.FpSpread1_Sheet1.Cells.Get(19, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.Parent = "Style2"
        Me.FpSpread1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerGrayscale"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "DATE"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "RESULT"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "EVENT"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "TIME"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "INPUT"
        Me.FpSpread1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "Style1"
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        Me.FpSpread1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(0).Label = "DATE"
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 180.0!
        Me.FpSpread1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(1).Label = "RESULT"
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 180.0!
        Me.FpSpread1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(2).Label = "EVENT"
        Me.FpSpread1_Sheet1.Columns.Get(2).Width = 180.0!
        Me.FpSpread1_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(3).Label = "TIME"
        Me.FpSpread1_Sheet1.Columns.Get(3).Width = 180.0!
        Me.FpSpread1_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(4).Label = "INPUT"
        Me.FpSpread1_Sheet1.Columns.Get(4).Width = 180.0!
        Me.FpSpread1_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.DefaultStyle.Parent = "DataAreaGrayscale"
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderGrayscale"
        Me.FpSpread1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.RowHeader.Visible = False
        Me.FpSpread1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.SheetCornerStyle.Parent = "CornerGrayscale"
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(305, 535)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(217, 21)
        Me.DateTimePicker1.TabIndex = 26
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "hh:mm tt"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(305, 595)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(217, 21)
        Me.DateTimePicker2.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(118, 536)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 18)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "● Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(118, 596)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "● Time"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(546, 596)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 18)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "● Event"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(546, 536)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 18)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "● Result"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(756, 536)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(120, 21)
        Me.NumericUpDown1.TabIndex = 31
        Me.NumericUpDown1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(756, 595)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 23)
        Me.ComboBox1.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(897, 539)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 18)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "mg/dL"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(360, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(365, 33)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Diabetes Management Software"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "확인버튼.png")
        Me.ImageList2.Images.SetKeyName(1, "확인버튼2.png")
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.ForeColor = System.Drawing.Color.DimGray
        Me.Btn_Cancel.ImageIndex = 0
        Me.Btn_Cancel.ImageList = Me.ImageList2
        Me.Btn_Cancel.Location = New System.Drawing.Point(896, 668)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(150, 50)
        Me.Btn_Cancel.TabIndex = 36
        Me.Btn_Cancel.Text = "&Cancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_OK
        '
        Me.Btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.Btn_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_OK.ForeColor = System.Drawing.Color.DimGray
        Me.Btn_OK.ImageIndex = 0
        Me.Btn_OK.ImageList = Me.ImageList2
        Me.Btn_OK.Location = New System.Drawing.Point(739, 668)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(150, 50)
        Me.Btn_OK.TabIndex = 35
        Me.Btn_OK.Text = "&OK"
        Me.Btn_OK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "검사추이 & 목표 성과도 & 통계.png")
        Me.ImageList3.Images.SetKeyName(1, "검사추이 & 목표 성과도 & 통계1.png")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "검사추이 & 목표 성과도 & 통계.png")
        Me.ImageList1.Images.SetKeyName(1, "검사추이 & 목표 성과도 & 통계1.png")
        '
        'Btn_Add
        '
        Me.Btn_Add.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Add.ForeColor = System.Drawing.Color.White
        Me.Btn_Add.ImageIndex = 0
        Me.Btn_Add.ImageList = Me.ImageList1
        Me.Btn_Add.Location = New System.Drawing.Point(120, 673)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(124, 42)
        Me.Btn_Add.TabIndex = 37
        Me.Btn_Add.Text = "ADD"
        Me.Btn_Add.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Edit
        '
        Me.Btn_Edit.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Edit.ForeColor = System.Drawing.Color.White
        Me.Btn_Edit.ImageIndex = 0
        Me.Btn_Edit.ImageList = Me.ImageList1
        Me.Btn_Edit.Location = New System.Drawing.Point(265, 673)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(124, 42)
        Me.Btn_Edit.TabIndex = 38
        Me.Btn_Edit.Text = "EDIT"
        Me.Btn_Edit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Delete
        '
        Me.Btn_Delete.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.ForeColor = System.Drawing.Color.White
        Me.Btn_Delete.ImageIndex = 0
        Me.Btn_Delete.ImageList = Me.ImageList1
        Me.Btn_Delete.Location = New System.Drawing.Point(409, 673)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(124, 42)
        Me.Btn_Delete.TabIndex = 39
        Me.Btn_Delete.Text = "DELETE"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form_manual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1080, 766)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Edit)
        Me.Controls.Add(Me.Btn_Add)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.FpSpread1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(1088, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form_manual"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manual"
        Me.TopMost = True
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Label
    Friend WithEvents Btn_OK As System.Windows.Forms.Label
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Btn_Add As System.Windows.Forms.Label
    Friend WithEvents Btn_Edit As System.Windows.Forms.Label
    Friend WithEvents Btn_Delete As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
