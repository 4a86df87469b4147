' Stand-in for the FarPoint Spread grid library: the enums and the designer-only style, skin and
' renderer classes. They only hold what the designers set; FpSpread's painting reads the NamedStyle
' and SpreadSkin styles (colours, font, alignments, Parent).

Namespace FarPoint.Win
    Public Enum VisualStyles
        Auto
        Off
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum IncludeHeaders
        None
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum PrintHeader
        Show
        Hide
    End Enum

    <Flags>
    Public Enum TextFileFlags
        None = 0
        ForceCellDelimiter = 1
    End Enum

    ''' <summary>A style: the designers' named styles and a sheet's or header's default style (Parent names a named style).</summary>
    Public Class NamedStyle
        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Property Name As String
        Public Property Parent As String
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property NoteIndicatorColor As Color
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Locked As Boolean
        Public Property Font As Font
        Public Property Renderer As Object
        Public Property CellType As Object
    End Class

    Public Class SpreadSkin
        Public Property Name As String
        Public Property DefaultStyle As NamedStyle
        Public Property ColumnHeaderDefaultStyle As NamedStyle
        Public Property ColumnFooterDefaultStyle As NamedStyle
        Public Property RowHeaderDefaultStyle As NamedStyle
        Public Property CornerDefaultStyle As NamedStyle
        Public Property FocusRenderer As IFocusIndicatorRenderer
        Public Property InterfaceRenderer As EnhancedInterfaceRenderer
        Public Property ScrollBarRenderer As EnhancedScrollBarRenderer
        Public Property SelectionRenderer As Object
    End Class

    Public Interface IFocusIndicatorRenderer
    End Interface

    ''' <summary>
    ''' This stub class holds and draws nothing, whereas Spread's EnhancedFocusIndicatorRenderer
    ''' paints the focus indicator.
    ''' </summary>
    <Serializable>
    Public Class EnhancedFocusIndicatorRenderer
        Implements IFocusIndicatorRenderer
    End Class

    Public Class DefaultSelectionRenderer
    End Class

    Public Class GradientSelectionRenderer
        ''' <summary>
        ''' The constructor ignores every argument, whereas Spread's GradientSelectionRenderer keeps
        ''' the two colours, the gradient mode and the alpha to paint selections.
        ''' </summary>
        Public Sub New(color1 As Color, color2 As Color, mode As Drawing2D.LinearGradientMode, alpha As Integer)
        End Sub
    End Class

    Public Class EnhancedInterfaceRenderer
        Public Property RangeGroupBackgroundColor As Color
        Public Property RangeGroupButtonBorderColor As Color
        Public Property SheetTabBorderColor As Color
        Public Property SheetTabLowerActiveColor As Color
        Public Property SheetTabLowerNormalColor As Color
        Public Property SheetTabUpperActiveColor As Color
        Public Property SheetTabUpperNormalColor As Color
        Public Property SplitBarBackgroundColor As Color
        Public Property SplitBarDarkColor As Color
        Public Property SplitBarLightColor As Color
        Public Property SplitBoxBackgroundColor As Color
        Public Property SplitBoxBorderColor As Color
        Public Property TabStripBackgroundColor As Color
        Public Property TabStripButtonBorderColor As Color
        Public Property TabStripButtonFlatStyle As FlatStyle
        Public Property TabStripButtonLowerActiveColor As Color
        Public Property TabStripButtonLowerNormalColor As Color
        Public Property TabStripButtonLowerPressedColor As Color
        Public Property TabStripButtonUpperActiveColor As Color
        Public Property TabStripButtonUpperNormalColor As Color
        Public Property TabStripButtonUpperPressedColor As Color
        Public Property GrayAreaColor As Color
        Public Property ScrollBoxBackgroundColor As Color
        Public Property ArrowColorEnabled As Color
    End Class

    Public Class EnhancedScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property ArrowColorEnabled As Color
        Public Property ArrowHoveredColor As Color
        Public Property ArrowSelectedColor As Color
        Public Property ButtonBackgroundColor As Color
        Public Property ButtonBorderColor As Color
        Public Property ButtonHoveredBackgroundColor As Color
        Public Property ButtonHoveredBorderColor As Color
        Public Property ButtonSelectedBackgroundColor As Color
        Public Property ButtonSelectedBorderColor As Color
        Public Property ScrollBoxBackgroundColor As Color
        Public Property TrackBarBackgroundColor As Color
        Public Property TrackBarSelectedBackgroundColor As Color
    End Class

    ''' <summary>A scroll bar's designer settings.</summary>
    Public Class FpScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As EnhancedScrollBarRenderer
        Public Property TabIndex As Integer
    End Class

    Public Class FpScrollBarButtonCollection
        ''' <summary>
        ''' The button string is ignored, whereas Spread builds the scroll bar's buttons from it.
        ''' </summary>
        Public Sub New(buttons As String)
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread.CellType
    ''' <summary>Header renderers' designer colours (column header, row header and corner).</summary>
    Public Class EnhancedColumnHeaderRenderer
        Public Property ActiveBackgroundColor As Color
        Public Property BackColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property GridLineColor As Color
        Public Property Name As String
        Public Property NormalBackgroundColor As Color
        Public Property NormalGridLineColor As Color
        Public Property RightToLeft As RightToLeft
        Public Property SelectedActiveBackgroundColor As Color
        Public Property SelectedBackgroundColor As Color
        Public Property SelectedGridLineColor As Color
        Public Property TextRotationAngle As Double
    End Class

    Public Class EnhancedRowHeaderRenderer
        Inherits EnhancedColumnHeaderRenderer
    End Class

    Public Class EnhancedCornerRenderer
        Inherits EnhancedColumnHeaderRenderer
    End Class

    Public Class GeneralCellType
    End Class
End Namespace
