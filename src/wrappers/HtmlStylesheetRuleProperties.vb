' Wraps one MSHTML style-sheet rule so its selector and style settings can be read and changed as
' ordinary .NET properties, for example in a PropertyGrid that groups them by the Category
' attributes. The constructor stores the rule and four interface views of its style object.
' Afterwards each property is a pass-through: the getter reads the live value from the rule or
' from one of those views, and the setter writes straight back. Nothing is cached or validated
' here. Each property goes to whichever of s1 to s4 declares that member.
Imports mshtml
Imports System.ComponentModel

Namespace wrappers
''' <summary>
''' Holds no copy of any style value; every read goes to the COM objects when it is made, so the
''' wrapper reflects changes made elsewhere to the same style object.
''' </summary>
Public Class HtmlStylesheetRuleProperties
    ''' <summary>
    ''' The wrapped rule; used directly only for the selector and the read-only flag, and as the
    ''' source of the style object.
    ''' </summary>
    Private e As IHTMLStyleSheetRule
    ''' <summary>
    ''' The base rule-style interface, which carries most of the classic CSS properties below.
    ''' </summary>
    Private s1 As IHTMLRuleStyle
    ''' <summary>
    ''' s2, s3 and s4 are the rule's style seen through the later IHTMLRuleStyle interfaces, each
    ''' adding properties the earlier ones lack.
    ''' </summary>
    Private s2 As IHTMLRuleStyle2
    Private s3 As IHTMLRuleStyle3
    Private s4 As IHTMLRuleStyle4

    ''' <summary>
    ''' value must not be Nothing, since reading value.style would then throw NullReferenceException
    ''' before any field is set.
    ''' </summary>
    Public Sub New(ByVal value As IHTMLStyleSheetRule)
        e = value
        ' The base interface needs no cast because style is already typed as IHTMLRuleStyle.
        s1 = e.style
        ' Each CType on the COM object performs an interface query; if the style does not
        ' implement IHTMLRuleStyle2, 3 or 4, the constructor fails with InvalidCastException
        ' instead of leaving a field unset, so every later getter can assume its interface is
        ' present.
        s2 = CType(e.style, IHTMLRuleStyle2)
        s3 = CType(e.style, IHTMLRuleStyle3)
        ' If style comes back Nothing, all four casts yield Nothing without error, and the failure
        ' moves to the first property access.
        s4 = CType(e.style, IHTMLRuleStyle4)
    End Sub
    'IHTMLRuleStyle stuff
    Public ReadOnly Property isReadOnly() As Boolean
        Get
            ' Comes from the rule, not its style; with no setter declared, a property grid shows
            ' it greyed out.
            Return e.readOnly
        End Get
    End Property
    ''' <summary>
    ''' The only writable member that goes to the rule itself rather than to its style; changing it
    ''' changes which elements the same declarations apply to.
    ''' </summary>
    Public Property selectorText() As String
        Get
            Return e.selectorText
        End Get
        Set(ByVal Value As String)
            e.selectorText = Value
        End Set
    End Property

    ''' <summary>
    ''' Category values are plain strings matched by text, so properties grouped together, such as
    ''' the eight background ones, must spell the category identically; a variant spelling would
    ''' open a separate group in the grid.
    ''' </summary>
    <Category("Background")> Public Property background() As String
        Get
            Return s1.background
        End Get
        Set(ByVal Value As String)
            s1.background = Value
        End Set
    End Property
    <Category("Background")> Public Property backgroundAttachment() As String
        Get
            Return s1.backgroundAttachment
        End Get
        Set(ByVal Value As String)
            s1.backgroundAttachment = Value
        End Set
    End Property
    <Category("Background")> Public Property backgroundColor() As String
        Get
            Return s1.backgroundColor
        End Get
        Set(ByVal Value As String)
            s1.backgroundColor = Value
        End Set
    End Property
    <Category("Background")> Public Property backgroundImage() As String
        Get
            Return s1.backgroundImage
        End Get
        Set(ByVal Value As String)
            s1.backgroundImage = Value
        End Set
    End Property
    <Category("Background")> Public Property backgroundPosition() As String
        Get
            Return s1.backgroundPosition
        End Get
        Set(ByVal Value As String)
            s1.backgroundPosition = Value
        End Set
    End Property
    ''' <summary>
    ''' backgroundPositionX and backgroundPositionY sit beside the combined backgroundPosition; each
    ''' is its own pass-through, and the wrapper does nothing to keep them consistent with one
    ''' another.
    ''' </summary>
    <Category("Background")> Public Property backgroundPositionX() As String
        Get
            Return s1.backgroundPositionX
        End Get
        Set(ByVal Value As String)
            s1.backgroundPositionX = Value
        End Set
    End Property
    <Category("Background")> Public Property backgroundPositionY() As String
        Get
            Return s1.backgroundPositionY
        End Get
        Set(ByVal Value As String)
            s1.backgroundPositionY = Value
        End Set
    End Property
    <Category("Background")> Public Property backgroundRepeat() As String
        Get
            Return s1.backgroundRepeat
        End Get
        Set(ByVal Value As String)
            s1.backgroundRepeat = Value
        End Set
    End Property
    ''' <summary>
    ''' border is the shorthand for the more specific border properties that follow; setting it and
    ''' then a longhand sends two independent writes to the style object, in the order the caller
    ''' makes them.
    ''' </summary>
    <Category("Border")> Public Property border() As String
        Get
            Return s1.border
        End Get
        Set(ByVal Value As String)
            s1.border = Value
        End Set
    End Property
    <Category("Border")> Public Property borderBottom() As String
        Get
            Return s1.borderBottom
        End Get
        Set(ByVal Value As String)
            s1.borderBottom = Value
        End Set
    End Property
    <Category("Border")> Public Property borderBottomColor() As String
        Get
            Return s1.borderBottomColor
        End Get
        Set(ByVal Value As String)
            s1.borderBottomColor = Value
        End Set
    End Property
    <Category("Border")> Public Property borderBottomStyle() As String
        Get
            Return s1.borderBottomStyle
        End Get
        Set(ByVal Value As String)
            s1.borderBottomStyle = Value
        End Set
    End Property
    <Category("Border")> Public Property borderBottomWidth() As String
        Get
            Return s1.borderBottomWidth
        End Get
        Set(ByVal Value As String)
            s1.borderBottomWidth = Value
        End Set
    End Property
    <Category("Border")> Public Property borderColor() As String
        Get
            Return s1.borderColor
        End Get
        Set(ByVal Value As String)
            s1.borderColor = Value
        End Set
    End Property
    <Category("Border")> Public Property borderLeft() As String
        Get
            Return s1.borderLeft
        End Get
        Set(ByVal Value As String)
            s1.borderLeft = Value
        End Set
    End Property
    <Category("Border")> Public Property borderLeftColor() As String
        Get
            Return s1.borderLeftColor
        End Get
        Set(ByVal Value As String)
            s1.borderLeftColor = Value
        End Set
    End Property
    <Category("Border")> Public Property borderLeftStyle() As String
        Get
            Return s1.borderLeftStyle
        End Get
        Set(ByVal Value As String)
            s1.borderLeftStyle = Value
        End Set
    End Property
    <Category("Border")> Public Property borderLeftWidth() As String
        Get
            Return s1.borderLeftWidth
        End Get
        Set(ByVal Value As String)
            s1.borderLeftWidth = Value
        End Set
    End Property
    <Category("Border")> Public Property borderRight() As String
        Get
            Return s1.borderRight
        End Get
        Set(ByVal Value As String)
            s1.borderRight = Value
        End Set
    End Property
    ''' <summary>
    ''' The public name ends in a lower-case "color", unlike borderRightStyle beside it; VB binds
    ''' s1.borderRightColor regardless of case, but reflection and the property grid show the name
    ''' exactly as declared, so code that looks the property up by name must use this spelling.
    ''' </summary>
    <Category("Border")> Public Property borderRightcolor() As String
        Get
            Return s1.borderRightColor
        End Get
        Set(ByVal Value As String)
            s1.borderRightColor = Value
        End Set
    End Property
    <Category("Border")> Public Property borderRightStyle() As String
        Get
            Return s1.borderRightStyle
        End Get
        Set(ByVal Value As String)
            s1.borderRightStyle = Value
        End Set
    End Property
    <Category("Border")> Public Property borderRightWidth() As String
        Get
            Return s1.borderRightWidth
        End Get
        Set(ByVal Value As String)
            s1.borderRightWidth = Value
        End Set
    End Property
    ''' <summary>
    ''' borderStyle, like borderColor and borderWidth, covers all four sides at once beside per-side
    ''' members such as borderTopStyle; the wrapper forwards each one separately.
    ''' </summary>
    <Category("Border")> Public Property borderStyle() As String
        Get
            Return s1.borderStyle
        End Get
        Set(ByVal Value As String)
            s1.borderStyle = Value
        End Set
    End Property
    <Category("Border")> Public Property borderTop() As String
        Get
            Return s1.borderTop
        End Get
        Set(ByVal Value As String)
            s1.borderTop = Value
        End Set
    End Property
    ''' <summary>
    ''' Same casing as borderRightcolor: the exposed name is borderTopcolor while the COM member is
    ''' borderTopColor.
    ''' </summary>
    <Category("Border")> Public Property borderTopcolor() As String
        Get
            Return s1.borderTopColor
        End Get
        Set(ByVal Value As String)
            s1.borderTopColor = Value
        End Set
    End Property
    <Category("Border")> Public Property borderTopStyle() As String
        Get
            Return s1.borderTopStyle
        End Get
        Set(ByVal Value As String)
            s1.borderTopStyle = Value
        End Set
    End Property
    <Category("Border")> Public Property borderTopWidth() As String
        Get
            Return s1.borderTopWidth
        End Get
        Set(ByVal Value As String)
            s1.borderTopWidth = Value
        End Set
    End Property
    <Category("Border")> Public Property borderWidth() As String
        Get
            Return s1.borderWidth
        End Get
        Set(ByVal Value As String)
            s1.borderWidth = Value
        End Set
    End Property

    ''' <summary>
    ''' Properties declared without a Category attribute, from clear through filter, fall into the
    ''' property grid's default Misc group.
    ''' </summary>
    Public Property clear() As String
        Get
            Return s1.clear
        End Get
        Set(ByVal Value As String)
            s1.clear = Value
        End Set
    End Property
    Public Property clip() As String
        Get
            Return s1.clip
        End Get
        Set(ByVal Value As String)
            s1.clip = Value
        End Set
    End Property
    Public Property color() As String
        Get
            Return s1.color
        End Get
        Set(ByVal Value As String)
            s1.color = Value
        End Set
    End Property
    ''' <summary>
    ''' cssText carries the rule's whole declaration block as one string, so it overlaps every other
    ''' style property here; a write to it and a write to, say, color address the same declarations
    ''' through different members.
    ''' </summary>
    Public Property cssText() As String
        Get
            Return s1.cssText
        End Get
        Set(ByVal Value As String)
            s1.cssText = Value
        End Set
    End Property
    Public Property cursor() As String
        Get
            Return s1.cursor
        End Get
        Set(ByVal Value As String)
            s1.cursor = Value
        End Set
    End Property
    Public Property display() As String
        Get
            Return s1.display
        End Get
        Set(ByVal Value As String)
            s1.display = Value
        End Set
    End Property
    ''' <summary>
    ''' The string passes through untouched; the wrapper neither parses nor checks its syntax, so
    ''' any error surfaces from the COM call itself.
    ''' </summary>
    Public Property filter() As String
        Get
            Return s1.filter
        End Get
        Set(ByVal Value As String)
            s1.filter = Value
        End Set
    End Property

    ''' <summary>
    ''' font is the shorthand for the five font longhands in the same Font group; the grid shows
    ''' them side by side, but each still reads and writes its own member.
    ''' </summary>
    <Category("Font")> Public Property font() As String
        Get
            Return s1.font
        End Get
        Set(ByVal Value As String)
            s1.font = Value
        End Set
    End Property
    <Category("Font")> Public Property fontFamily() As String
        Get
            Return s1.fontFamily
        End Get
        Set(ByVal Value As String)
            s1.fontFamily = Value
        End Set
    End Property
    <Category("Font")> Public Property fontSize() As String
        Get
            Return s1.fontSize
        End Get
        Set(ByVal Value As String)
            s1.fontSize = Value
        End Set
    End Property
    <Category("Font")> Public Property fontStyle() As String
        Get
            Return s1.fontStyle
        End Get
        Set(ByVal Value As String)
            s1.fontStyle = Value
        End Set
    End Property
    <Category("Font")> Public Property fontVariant() As String
        Get
            Return s1.fontVariant
        End Get
        Set(ByVal Value As String)
            s1.fontVariant = Value
        End Set
    End Property
    <Category("Font")> Public Property fontWeight() As String
        Get
            Return s1.fontWeight
        End Get
        Set(ByVal Value As String)
            s1.fontWeight = Value
        End Set
    End Property

    ''' <summary>
    ''' Lengths such as height, left and width are kept as strings, so units stay part of the value,
    ''' for example "12px" or "50%", and no numeric conversion happens in the wrapper.
    ''' </summary>
    Public Property height() As String
        Get
            Return s1.height
        End Get
        Set(ByVal Value As String)
            s1.height = Value
        End Set
    End Property
    Public Property left() As String
        Get
            Return s1.left
        End Get
        Set(ByVal Value As String)
            s1.left = Value
        End Set
    End Property
    Public Property letterSpacing() As String
        Get
            Return s1.letterSpacing
        End Get
        Set(ByVal Value As String)
            s1.letterSpacing = Value
        End Set
    End Property
    Public Property lineHeight() As String
        Get
            Return s1.lineHeight
        End Get
        Set(ByVal Value As String)
            s1.lineHeight = Value
        End Set
    End Property
    ''' <summary>
    ''' listStyle has no Category, so the grid shows it under Misc while its longhands
    ''' listStyleImage, listStylePosition and listStyleType are grouped under List.
    ''' </summary>
    Public Property listStyle() As String
        Get
            Return s1.listStyle
        End Get
        Set(ByVal Value As String)
            s1.listStyle = Value
        End Set
    End Property
    <Category("List")> Public Property listStyleImage() As String
        Get
            Return s1.listStyleImage
        End Get
        Set(ByVal Value As String)
            s1.listStyleImage = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter does not check the value against the names in the inline note; any string is
    ''' forwarded as is.
    ''' </summary>
    <Category("List")> Public Property listStylePosition() As String '"outside", "inside"):
        Get
            Return s1.listStylePosition
        End Get
        Set(ByVal Value As String)
            s1.listStylePosition = Value
        End Set
    End Property
    <Category("List")> Public Property listStyleType() As String '   "decimal", "lower-roman", "upper-roman", "lower-alpha", "upper-alpha", "circle", "disc", "square","none")
        Get
            Return s1.listStyleType
        End Get
        Set(ByVal Value As String)
            s1.listStyleType = Value
        End Set
    End Property
    ''' <summary>
    ''' margin takes the CSS shorthand form; a value such as "1px 2px" is handed to the style object
    ''' unchanged, and the four side properties below are separate reads of the same rule.
    ''' </summary>
    <Category("Margin")> Public Property margin() As String
        Get
            Return s1.margin
        End Get
        Set(ByVal Value As String)
            s1.margin = Value
        End Set
    End Property
    <Category("Margin")> Public Property marginBottom() As String
        Get
            Return s1.marginBottom
        End Get
        Set(ByVal Value As String)
            s1.marginBottom = Value
        End Set
    End Property
    <Category("Margin")> Public Property marginLeft() As String
        Get
            Return s1.marginLeft
        End Get
        Set(ByVal Value As String)
            s1.marginLeft = Value
        End Set
    End Property
    <Category("Margin")> Public Property marginRight() As String
        Get
            Return s1.marginRight
        End Get
        Set(ByVal Value As String)
            s1.marginRight = Value
        End Set
    End Property
    <Category("Margin")> Public Property marginTop() As String
        Get
            Return s1.marginTop
        End Get
        Set(ByVal Value As String)
            s1.marginTop = Value
        End Set
    End Property
    ''' <summary>
    ''' overflow is the combined form; overflowX and overflowY from IHTMLRuleStyle2 are separate
    ''' properties further down, reached through s2.
    ''' </summary>
    Public Property overflow() As String
        Get
            Return s1.overflow
        End Get
        Set(ByVal Value As String)
            s1.overflow = Value
        End Set
    End Property
    <Category("Padding")> Public Property padding() As String
        Get
            Return s1.padding
        End Get
        Set(ByVal Value As String)
            s1.padding = Value
        End Set
    End Property
    <Category("Padding")> Public Property paddingBottom() As String
        Get
            Return s1.paddingBottom
        End Get
        Set(ByVal Value As String)
            s1.paddingBottom = Value
        End Set
    End Property
    <Category("Padding")> Public Property paddingLeft() As String
        Get
            Return s1.paddingLeft
        End Get
        Set(ByVal Value As String)
            s1.paddingLeft = Value
        End Set
    End Property
    <Category("Padding")> Public Property paddingRight() As String
        Get
            Return s1.paddingRight
        End Get
        Set(ByVal Value As String)
            s1.paddingRight = Value
        End Set
    End Property
    <Category("Padding")> Public Property paddingTop() As String
        Get
            Return s1.paddingTop
        End Get
        Set(ByVal Value As String)
            s1.paddingTop = Value
        End Set
    End Property
    Public Property pageBreakAfter() As String
        Get
            Return s1.pageBreakAfter
        End Get
        Set(ByVal Value As String)
            s1.pageBreakAfter = Value
        End Set
    End Property
    Public Property pageBreakBefore() As String
        Get
            Return s1.pageBreakBefore
        End Get
        Set(ByVal Value As String)
            s1.pageBreakBefore = Value
        End Set
    End Property
    ''' <summary>
    ''' styleFloat is the name the style interface uses for the CSS float property, and the wrapper
    ''' keeps that name.
    ''' </summary>
    Public Property styleFloat() As String
        Get
            Return s1.styleFloat
        End Get
        Set(ByVal Value As String)
            s1.styleFloat = Value
        End Set
    End Property
    <Category("Text")> Public Property textAlign() As String      '   "left", "center","right", "justify")
        Get
            Return s1.textAlign
        End Get
        Set(ByVal Value As String)
            s1.textAlign = Value
        End Set
    End Property
    <Category("Text")> Public Property textDecoration() As String 'underline, overline, none, line-through, blink
        Get
            Return s1.textDecoration
        End Get
        Set(ByVal Value As String)
            s1.textDecoration = Value
        End Set
    End Property
    ''' <summary>
    ''' The five textDecoration flags are Boolean members typed differently from the textDecoration
    ''' string above; each maps to one member of s1, and the wrapper derives none of them from the
    ''' string.
    ''' </summary>
    <Category("Text")> Public Property textDecorationBlink() As Boolean      '(true or false)
        Get
            Return s1.textDecorationBlink
        End Get
        Set(ByVal Value As Boolean)
            s1.textDecorationBlink = Value
        End Set
    End Property
    <Category("Text")> Public Property textDecorationLineThrough() As Boolean      '(true or false)
        Get
            Return s1.textDecorationLineThrough
        End Get
        Set(ByVal Value As Boolean)
            s1.textDecorationLineThrough = Value
        End Set
    End Property
    ''' <summary>
    ''' The wrapper does not clear the other four flags when this one is set to True.
    ''' </summary>
    <Category("Text")> Public Property textDecorationNone() As Boolean      '(true or false)
        Get
            Return s1.textDecorationNone
        End Get
        Set(ByVal Value As Boolean)
            s1.textDecorationNone = Value
        End Set
    End Property
    <Category("Text")> Public Property textDecorationOverline() As Boolean      '(true or false)
        Get
            Return s1.textDecorationOverline
        End Get
        Set(ByVal Value As Boolean)
            s1.textDecorationOverline = Value
        End Set
    End Property
    <Category("Text")> Public Property textDecorationUnderline() As Boolean      '(true or false)
        Get
            Return s1.textDecorationUnderline
        End Get
        Set(ByVal Value As Boolean)
            s1.textDecorationUnderline = Value
        End Set
    End Property
    <Category("Text")> Public Property textIndent() As String
        Get
            Return s1.textIndent
        End Get
        Set(ByVal Value As String)
            s1.textIndent = Value
        End Set
    End Property
    <Category("Text")> Public Property textTransform() As String      'capitalize, uppercase, lowercase, none
        Get
            Return s1.textTransform
        End Get
        Set(ByVal Value As String)
            s1.textTransform = Value
        End Set
    End Property
    ''' <summary>
    ''' top and left come from s1, but bottom and right come from s2; a style lacking
    ''' IHTMLRuleStyle2 could not be wrapped at all, because the constructor's cast would already
    ''' have failed.
    ''' </summary>
    Public Property top() As String
        Get
            Return s1.top
        End Get
        Set(ByVal Value As String)
            s1.top = Value
        End Set
    End Property
    Public Property verticalAlign() As String
        Get
            Return s1.verticalAlign
        End Get
        Set(ByVal Value As String)
            s1.verticalAlign = Value
        End Set
    End Property
    Public Property visibility() As String
        Get
            Return s1.visibility
        End Get
        Set(ByVal Value As String)
            s1.visibility = Value
        End Set
    End Property
    Public Property whiteSpace() As String
        Get
            Return s1.whiteSpace
        End Get
        Set(ByVal Value As String)
            s1.whiteSpace = Value
        End Set
    End Property
    Public Property width() As String
        Get
            Return s1.width
        End Get
        Set(ByVal Value As String)
            s1.width = Value
        End Set
    End Property
    Public Property wordSpacing() As String
        Get
            Return s1.wordSpacing
        End Get
        Set(ByVal Value As String)
            s1.wordSpacing = Value
        End Set
    End Property
    ''' <summary>
    ''' The wrapper exposes zIndex as a String, so callers pass a stacking level as text such as
    ''' "10".
    ''' </summary>
    Public Property zIndex() As String
        Get
            Return s1.zIndex
        End Get
        Set(ByVal Value As String)
            s1.zIndex = Value
        End Set
    End Property

    'IHTMLRuleStyle2 stuff
    Public Property accelerator() As String
        Get
            ' From here on, each property goes through s2, the IHTMLRuleStyle2 view taken in the
            ' constructor.
            Return s2.accelerator
        End Get
        Set(ByVal Value As String)
            s2.accelerator = Value
        End Set
    End Property
    Public Property behavior() As String
        Get
            Return s2.behavior
        End Get
        Set(ByVal Value As String)
            s2.behavior = Value
        End Set
    End Property
    ''' <summary>
    ''' borderCollapse is a border setting but carries no Category, so it is not listed with the
    ''' Border group in the grid.
    ''' </summary>
    Public Property borderCollapse() As String
        Get
            Return s2.borderCollapse
        End Get
        Set(ByVal Value As String)
            s2.borderCollapse = Value
        End Set
    End Property
    Public Property bottom() As String
        Get
            Return s2.bottom
        End Get
        Set(ByVal Value As String)
            s2.bottom = Value
        End Set
    End Property
    Public Property direction() As String
        Get
            Return s2.direction
        End Get
        Set(ByVal Value As String)
            s2.direction = Value
        End Set
    End Property
    Public Property imeMode() As String
        Get
            Return s2.imeMode
        End Get
        Set(ByVal Value As String)
            s2.imeMode = Value
        End Set
    End Property
    ''' <summary>
    ''' The five layoutGrid properties share the Layout group with layoutFlow at the end of the
    ''' class, which is read through s3.
    ''' </summary>
    <Category("Layout")> Public Property layoutGrid() As String
        Get
            Return s2.layoutGrid
        End Get
        Set(ByVal Value As String)
            s2.layoutGrid = Value
        End Set
    End Property
    <Category("Layout")> Public Property layoutGridChar() As String
        Get
            Return s2.layoutGridChar
        End Get
        Set(ByVal Value As String)
            s2.layoutGridChar = Value
        End Set
    End Property
    <Category("Layout")> Public Property layoutGridLine() As String
        Get
            Return s2.layoutGridLine
        End Get
        Set(ByVal Value As String)
            s2.layoutGridLine = Value
        End Set
    End Property
    <Category("Layout")> Public Property layoutGridMode() As String
        Get
            Return s2.layoutGridMode
        End Get
        Set(ByVal Value As String)
            s2.layoutGridMode = Value
        End Set
    End Property
    <Category("Layout")> Public Property layoutGridType() As String
        Get
            Return s2.layoutGridType
        End Get
        Set(ByVal Value As String)
            s2.layoutGridType = Value
        End Set
    End Property
    Public Property lineBreak() As String
        Get
            Return s2.lineBreak
        End Get
        Set(ByVal Value As String)
            s2.lineBreak = Value
        End Set
    End Property
    Public Property overflowX() As String
        Get
            Return s2.overflowX
        End Get
        Set(ByVal Value As String)
            s2.overflowX = Value
        End Set
    End Property
    Public Property overflowY() As String
        Get
            Return s2.overflowY
        End Get
        Set(ByVal Value As String)
            s2.overflowY = Value
        End Set
    End Property
    ''' <summary>
    ''' posBottom is a Single while bottom is a String; they are separate members of s2, and the
    ''' wrapper converts nothing between them, just as with posRight and right.
    ''' </summary>
    Public Property posBottom() As Single
        Get
            Return s2.posBottom
        End Get
        Set(ByVal Value As Single)
            s2.posBottom = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other s2 properties, position has no setter, so the grid shows it read-only and
    ''' code cannot assign it through this wrapper.
    ''' </summary>
    Public ReadOnly Property position() As String ' readonly attribute)
        Get
            Return s2.position
        End Get
    End Property
    Public Property posRight() As Single
        Get
            Return s2.posRight
        End Get
        Set(ByVal Value As Single)
            s2.posRight = Value
        End Set
    End Property
    Public Property right() As String
        Get
            Return s2.right
        End Get
        Set(ByVal Value As String)
            s2.right = Value
        End Set
    End Property
    Public Property rubyAlign() As String
        Get
            Return s2.rubyAlign
        End Get
        Set(ByVal Value As String)
            s2.rubyAlign = Value
        End Set
    End Property
    Public Property rubyOverhang() As String
        Get
            Return s2.rubyOverhang
        End Get
        Set(ByVal Value As String)
            s2.rubyOverhang = Value
        End Set
    End Property
    Public Property rubyPosition() As String
        Get
            Return s2.rubyPosition
        End Get
        Set(ByVal Value As String)
            s2.rubyPosition = Value
        End Set
    End Property
    Public Property tableLayout() As String
        Get
            Return s2.tableLayout
        End Get
        Set(ByVal Value As String)
            s2.tableLayout = Value
        End Set
    End Property
    ''' <summary>
    ''' textAutospace through textKashida join the Text group that the s1 text properties started,
    ''' so the grid mixes members from different interface levels in one group.
    ''' </summary>
    <Category("Text")> Public Property textAutospace() As String
        Get
            Return s2.textAutospace
        End Get
        Set(ByVal Value As String)
            s2.textAutospace = Value
        End Set
    End Property
    <Category("Text")> Public Property textJustify() As String
        Get
            Return s2.textJustify
        End Get
        Set(ByVal Value As String)
            s2.textJustify = Value
        End Set
    End Property
    <Category("Text")> Public Property textJustifyTrim() As String
        Get
            Return s2.textJustifyTrim
        End Get
        Set(ByVal Value As String)
            s2.textJustifyTrim = Value
        End Set
    End Property
    <Category("Text")> Public Property textKashida() As String
        Get
            Return s2.textKashida
        End Get
        Set(ByVal Value As String)
            s2.textKashida = Value
        End Set
    End Property
    Public Property unicodeBidi() As String
        Get
            Return s2.unicodeBidi
        End Get
        Set(ByVal Value As String)
            s2.unicodeBidi = Value
        End Set
    End Property
    Public Property wordBreak() As String
        Get
            Return s2.wordBreak
        End Get
        Set(ByVal Value As String)
            s2.wordBreak = Value
        End Set
    End Property

    'IHTMLRuleStyle3 stuff
    <Category("Scrollbar")> Public Property scrollbar3dLightColor() As String
        Get
            ' Each scrollbar colour goes through s3; these eight properties form the Scrollbar
            ' group, and nothing else uses that category.
            Return s3.scrollbar3dLightColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbar3dLightColor = Value
        End Set
    End Property
    <Category("Scrollbar")> Public Property scrollbarArrowColor() As String
        Get
            Return s3.scrollbarArrowColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbarArrowColor = Value
        End Set
    End Property
    <Category("Scrollbar")> Public Property scrollbarBaseColor() As String
        Get
            Return s3.scrollbarBaseColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbarBaseColor = Value
        End Set
    End Property
    <Category("Scrollbar")> Public Property scrollbarDarkShadowColor() As String
        Get
            Return s3.scrollbarDarkShadowColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbarDarkShadowColor = Value
        End Set
    End Property
    <Category("Scrollbar")> Public Property scrollbarFaceColor() As String
        Get
            Return s3.scrollbarFaceColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbarFaceColor = Value
        End Set
    End Property
    <Category("Scrollbar")> Public Property scrollbarHighlightColor() As String
        Get
            Return s3.scrollbarHighlightColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbarHighlightColor = Value
        End Set
    End Property
    <Category("Scrollbar")> Public Property scrollbarShadowColor() As String
        Get
            Return s3.scrollbarShadowColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbarShadowColor = Value
        End Set
    End Property
    <Category("Scrollbar")> Public Property scrollbarTrackColor() As String
        Get
            Return s3.scrollbarTrackColor
        End Get
        Set(ByVal Value As String)
            s3.scrollbarTrackColor = Value
        End Set
    End Property
    ''' <summary>
    ''' textAlignLast, textKashidaSpace and textUnderlinePosition come from s3, yet they sit in the
    ''' same Text group as members from s1, s2 and s4.
    ''' </summary>
    <Category("Text")> Public Property textAlignLast() As String
        Get
            Return s3.textAlignLast
        End Get
        Set(ByVal Value As String)
            s3.textAlignLast = Value
        End Set
    End Property
    <Category("Text")> Public Property textKashidaSpace() As String
        Get
            Return s3.textKashidaSpace
        End Get
        Set(ByVal Value As String)
            s3.textKashidaSpace = Value
        End Set
    End Property
    <Category("Text")> Public Property textUnderlinePosition() As String
        Get
            Return s3.textUnderlinePosition
        End Get
        Set(ByVal Value As String)
            s3.textUnderlinePosition = Value
        End Set
    End Property
    Public Property wordWrap() As String
        Get
            Return s3.wordWrap
        End Get
        Set(ByVal Value As String)
            s3.wordWrap = Value
        End Set
    End Property
    Public Property writingMode() As String
        Get
            Return s3.writingMode
        End Get
        Set(ByVal Value As String)
            s3.writingMode = Value
        End Set
    End Property
    ''' <summary>
    ''' zoom is kept as a String like the length properties, so a factor is passed as text, for
    ''' example "2" or "150%".
    ''' </summary>
    Public Property zoom() As String
        Get
            Return s3.zoom
        End Get
        Set(ByVal Value As String)
            s3.zoom = Value
        End Set
    End Property

    ' IHTMLRuleStyle4 stuff
    Public Property minHeight() As String
        Get
            ' minHeight and textOverflow are the only properties that use s4, so that field exists
            ' for these two alone, though the constructor still requires the interface.
            Return s4.minHeight
        End Get
        Set(ByVal Value As String)
            s4.minHeight = Value
        End Set
    End Property
    <Category("Text")> Public Property textOverflow() As String
        Get
            Return s4.textOverflow
        End Get
        Set(ByVal Value As String)
            s4.textOverflow = Value
        End Set
    End Property

    ''' <summary>
    ''' layoutFlow sits after the IHTMLRuleStyle4 members but reads and writes through s3, the
    ''' IHTMLRuleStyle3 view; it is grouped under Layout with the s2 layoutGrid properties.
    ''' </summary>
    <Category("Layout")> Public Property layoutFlow() As String
        Get
            Return s3.layoutFlow
        End Get
        Set(ByVal Value As String)
            s3.layoutFlow = Value
        End Set
    End Property

End Class
End Namespace
