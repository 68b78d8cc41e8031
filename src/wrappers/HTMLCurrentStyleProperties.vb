Namespace wrappers
''' <summary>
''' Read-only view of one element's computed style for the property grid. Every getter reads the
''' wrapped style object at the moment the grid asks. Values are never cached, so a refresh shows
''' the element's current state. No member has a setter, so every row is read-only.
''' </summary>
Public Class HtmlCurrentStyleProperties
    ''' <summary>
    ''' The wrapper's only state; every property below reads through it, and it is never reassigned
    ''' after construction.
    ''' </summary>
    Private mCurrentSyle As mshtml.IHTMLCurrentStyle
    Private Shared mCC As System.Drawing.ColorConverter = New System.Drawing.ColorConverter()

    ''' <summary>
    ''' No check is made here, so a Nothing argument fails only later, with a NullReferenceException
    ''' on the first property read. Only the reference is stored.
    ''' </summary>
    Public Sub New(ByVal value As mshtml.IHTMLCurrentStyle)
        ' The argument is kept as the same COM reference the caller holds and nothing is copied,
        ' so two wrappers built on one style object report identical values on every read.
        mCurrentSyle = value
    End Sub


    ''' <summary>
    ''' A member without a CategoryAttribute falls into the grid's default Misc group. Adding or
    ''' removing the attribute moves the row between groups without changing its value.
    ''' </summary>
    Public ReadOnly Property accelerator() As String
        Get
            ' Each getter makes one unguarded call on the stored style. Any exception raised by
            ' that COM call reaches whoever read the property, because this class catches nothing.
            Return mCurrentSyle.accelerator
        End Get
    End Property

    ''' <summary>
    ''' The category string becomes the grid's group heading. Rows with the same string are grouped
    ''' together even when declared far apart, as layoutFlow is with the other Layout rows.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Background")> _
    Public ReadOnly Property backgroundAttachment() As String
        Get
            ' Members read without CStr are already typed String on the interface and pass through
            ' unchanged.
            Return mCurrentSyle.backgroundAttachment
        End Get
    End Property

    ''' <summary>
    ''' The six Background rows share one heading only because they carry the identical category
    ''' string. A typo in that string would open a separate group holding a single row.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Background")> _
    Public ReadOnly Property backgroundColor() As String
        Get
            ' Members read through CStr are typed Object, a COM variant, on the interface. CStr
            ' turns whatever the variant holds into text so every row is a String; a variant
            ' holding "#ffffff" stays "#ffffff". An empty variant gives Nothing, which the grid
            ' shows as a blank row.
            Return CStr(mCurrentSyle.backgroundColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Background")> _
    Public ReadOnly Property backgroundImage() As String
        Get
            ' No URL is resolved and no image is loaded here. The row shows only the text the
            ' style reports for this member.
            Return mCurrentSyle.backgroundImage
        End Get
    End Property

    ''' <summary>
    ''' Horizontal and vertical positions are two rows, X and Y, each read through CStr. The class
    ''' has no combined position row.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Background")> _
    Public ReadOnly Property backgroundPositionX() As String
        Get
            Return CStr(mCurrentSyle.backgroundPositionX)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Background")> _
    Public ReadOnly Property backgroundPositionY() As String
        Get
            Return CStr(mCurrentSyle.backgroundPositionY)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Background")> _
    Public ReadOnly Property backgroundRepeat() As String
        Get
            Return mCurrentSyle.backgroundRepeat
        End Get
    End Property

    ''' <summary>
    ''' Rows without a category, such as behavior and blockDirection, sort into Misc along with the
    ''' offsets and sizes further down, so Misc mixes unrelated properties.
    ''' </summary>
    Public ReadOnly Property behavior() As String
        Get
            Return mCurrentSyle.behavior
        End Get
    End Property

    Public ReadOnly Property blockDirection() As String
        Get
            Return mCurrentSyle.blockDirection
        End Get
    End Property

    ''' <summary>
    ''' Border is the largest group, with sixteen rows. The eight per-side color and width rows read
    ''' variants through CStr, and the other eight read String members directly.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderBottomColor() As String
        Get
            Return CStr(mCurrentSyle.borderBottomColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderBottomStyle() As String
        Get
            Return mCurrentSyle.borderBottomStyle
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderBottomWidth() As String
        Get
            Return CStr(mCurrentSyle.borderBottomWidth)
        End Get
    End Property

    ''' <summary>
    ''' This row sits under Border only because of its category string. tableLayout has no category
    ''' and so appears in Misc instead.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderCollapse() As String
        Get
            Return mCurrentSyle.borderCollapse
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderColor() As String
        Get
            ' The combined color row reads a String member, while the four side color rows read
            ' variants. The grid shows the combined text and each side independently, with no
            ' cross-check between them.
            Return mCurrentSyle.borderColor
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderLeftColor() As String
        Get
            Return CStr(mCurrentSyle.borderLeftColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderLeftStyle() As String
        Get
            Return mCurrentSyle.borderLeftStyle
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderLeftWidth() As String
        Get
            Return CStr(mCurrentSyle.borderLeftWidth)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderRightColor() As String
        Get
            Return CStr(mCurrentSyle.borderRightColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderRightStyle() As String
        Get
            Return mCurrentSyle.borderRightStyle
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderRightWidth() As String
        Get
            Return CStr(mCurrentSyle.borderRightWidth)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderStyle() As String
        Get
            ' Like the combined color, the combined style is read as delivered and is not
            ' assembled from the four side style rows.
            Return mCurrentSyle.borderStyle
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderTopColor() As String
        Get
            Return CStr(mCurrentSyle.borderTopColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderTopStyle() As String
        Get
            Return mCurrentSyle.borderTopStyle
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderTopWidth() As String
        Get
            Return CStr(mCurrentSyle.borderTopWidth)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Border")> _
    Public ReadOnly Property borderWidth() As String
        Get
            Return mCurrentSyle.borderWidth
        End Get
    End Property

    Public ReadOnly Property bottom() As String
        Get
            ' The offsets bottom, left, right and top, along with height and width, carry no
            ' category and are variants turned into text. A variant holding "auto" stays "auto".
            Return CStr(mCurrentSyle.bottom)
        End Get
    End Property

    Public ReadOnly Property clear() As String
        Get
            Return mCurrentSyle.clear
        End Get
    End Property

    ''' <summary>
    ''' Each clip edge is its own row under Clip, and all four go through CStr. The class offers no
    ''' single row for the whole clip rectangle.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Clip")> _
    Public ReadOnly Property clipBottom() As String
        Get
            Return CStr(mCurrentSyle.clipBottom)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Clip")> _
    Public ReadOnly Property clipLeft() As String
        Get
            Return CStr(mCurrentSyle.clipLeft)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Clip")> _
    Public ReadOnly Property clipRight() As String
        Get
            Return CStr(mCurrentSyle.clipRight)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Clip")> _
    Public ReadOnly Property clipTop() As String
        Get
            Return CStr(mCurrentSyle.clipTop)
        End Get
    End Property

    ''' <summary>
    ''' With no category, the text color lands in Misc rather than Font, even though the note after
    ''' the Font rows points readers here.
    ''' </summary>
    Public ReadOnly Property color() As String
        Get
            ' Returned as text rather than a System.Drawing.Color, so the grid offers no color
            ' picker for this row.
            Return CStr(mCurrentSyle.color)
        End Get
    End Property

    ''' <summary>
    ''' cursor, direction and display are String members passed through as delivered, all in Misc.
    ''' </summary>
    Public ReadOnly Property cursor() As String
        Get
            Return mCurrentSyle.cursor
        End Get
    End Property

    Public ReadOnly Property direction() As String
        Get
            Return mCurrentSyle.direction
        End Get
    End Property

    Public ReadOnly Property display() As String
        Get
            Return mCurrentSyle.display
        End Get
    End Property

    ''' <summary>
    ''' The Font group has four rows. fontFamily and fontStyle are Strings, while fontSize and
    ''' fontWeight are variants converted with CStr.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Font")> _
    Public ReadOnly Property fontFamily() As String
        Get
            Return mCurrentSyle.fontFamily
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Font")> _
    Public ReadOnly Property fontSize() As String
        Get
            ' A size held as a bare number comes out as digits only, so 12 becomes "12"; this
            ' getter adds no unit.
            Return CStr(mCurrentSyle.fontSize)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Font")> _
    Public ReadOnly Property fontStyle() As String
        Get
            Return mCurrentSyle.fontStyle
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Font")> _
    Public ReadOnly Property fontWeight() As String
        Get
            ' This member can hold a number, which CStr turns into text; 700 becomes "700".
            Return CStr(mCurrentSyle.fontWeight)
        End Get
    End Property

    ' Font color is stored in Color Property

    Public ReadOnly Property height() As String
        Get
            Return CStr(mCurrentSyle.height)
        End Get
    End Property

    Public ReadOnly Property imeMode() As String
        Get
            Return mCurrentSyle.imeMode
        End Get
    End Property

    ''' <summary>
    ''' layoutGridChar and layoutGridLine are variants read with CStr, and layoutGridMode and
    ''' layoutGridType are String members. All four share the Layout heading with layoutFlow.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Layout")> _
    Public ReadOnly Property layoutGridChar() As String
        Get
            Return CStr(mCurrentSyle.layoutGridChar)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Layout")> _
    Public ReadOnly Property layoutGridLine() As String
        Get
            Return CStr(mCurrentSyle.layoutGridLine)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Layout")> _
    Public ReadOnly Property layoutGridMode() As String
        Get
            Return mCurrentSyle.layoutGridMode
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Layout")> _
    Public ReadOnly Property layoutGridType() As String
        Get
            Return mCurrentSyle.layoutGridType
        End Get
    End Property

    Public ReadOnly Property left() As String
        Get
            Return CStr(mCurrentSyle.left)
        End Get
    End Property

    ''' <summary>
    ''' letterSpacing and lineHeight are variants and go through CStr, while lineBreak, declared
    ''' between them, is a plain String.
    ''' </summary>
    Public ReadOnly Property letterSpacing() As String
        Get
            Return CStr(mCurrentSyle.letterSpacing)
        End Get

    End Property

    Public ReadOnly Property lineBreak() As String
        Get
            Return mCurrentSyle.lineBreak
        End Get

    End Property

    Public ReadOnly Property lineHeight() As String
        Get
            Return CStr(mCurrentSyle.lineHeight)
        End Get
    End Property

    ''' <summary>
    ''' All three List rows are String members with no conversion. listStyleImage reports text only,
    ''' and nothing is fetched.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("List")> _
    Public ReadOnly Property listStyleImage() As String
        Get
            Return mCurrentSyle.listStyleImage
        End Get

    End Property

    <System.ComponentModel.CategoryAttribute("List")> _
    Public ReadOnly Property listStylePosition() As String
        Get
            Return mCurrentSyle.listStylePosition
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("List")> _
    Public ReadOnly Property listStyleType() As String
        Get
            Return mCurrentSyle.listStyleType
        End Get
    End Property

    ''' <summary>
    ''' The combined margin is a String read as delivered. The four side rows below are separate
    ''' variant reads and are not derived from it.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Margin")> _
    Public ReadOnly Property margin() As String
        Get
            Return mCurrentSyle.margin
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Margin")> _
    Public ReadOnly Property marginBottom() As String
        Get
            Return CStr(mCurrentSyle.marginBottom)
        End Get

    End Property

    <System.ComponentModel.CategoryAttribute("Margin")> _
    Public ReadOnly Property marginLeft() As String
        Get
            Return CStr(mCurrentSyle.marginLeft)
        End Get

    End Property

    <System.ComponentModel.CategoryAttribute("Margin")> _
    Public ReadOnly Property marginRight() As String
        Get
            Return CStr(mCurrentSyle.marginRight)
        End Get

    End Property

    <System.ComponentModel.CategoryAttribute("Margin")> _
    Public ReadOnly Property marginTop() As String
        Get
            Return CStr(mCurrentSyle.marginTop)
        End Get

    End Property

    ''' <summary>
    ''' overflow, overflowX and overflowY are read separately, so the grid can show the combined
    ''' value next to each axis.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Overflow")> _
    Public ReadOnly Property overflow() As String
        Get
            Return mCurrentSyle.overflow
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Overflow")> _
    Public ReadOnly Property overflowX() As String
        Get
            Return mCurrentSyle.overflowX
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Overflow")> _
    Public ReadOnly Property overflowY() As String
        Get
            Return mCurrentSyle.overflowY
        End Get
    End Property

    ''' <summary>
    ''' This group mirrors Margin: one combined String row and four side rows read through CStr.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Padding")> _
    Public ReadOnly Property padding() As String
        Get
            Return mCurrentSyle.padding
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Padding")> _
    Public ReadOnly Property paddingBottom() As String
        Get
            Return CStr(mCurrentSyle.paddingBottom)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Padding")> _
    Public ReadOnly Property paddingLeft() As String
        Get
            Return CStr(mCurrentSyle.paddingLeft)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Padding")> _
    Public ReadOnly Property paddingRight() As String
        Get
            Return CStr(mCurrentSyle.paddingRight)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Padding")> _
    Public ReadOnly Property paddingTop() As String
        Get
            Return CStr(mCurrentSyle.paddingTop)
        End Get
    End Property

    ''' <summary>
    ''' Both page break rows are String members with no category, so they appear in Misc.
    ''' </summary>
    Public ReadOnly Property pageBreakAfter() As String
        Get
            Return mCurrentSyle.pageBreakAfter
        End Get
    End Property

    Public ReadOnly Property pageBreakBefore() As String
        Get
            Return mCurrentSyle.pageBreakBefore
        End Get
    End Property

    ''' <summary>
    ''' position is a String member and, like the offset rows, carries no category.
    ''' </summary>
    Public ReadOnly Property position() As String
        Get
            Return mCurrentSyle.position
        End Get
    End Property

    Public ReadOnly Property right() As String
        Get
            Return CStr(mCurrentSyle.right)
        End Get
    End Property

    ''' <summary>
    ''' The three Ruby rows are all String members under one heading.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Ruby")> _
    Public ReadOnly Property rubyAlign() As String
        Get
            Return mCurrentSyle.rubyAlign
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Ruby")> _
    Public ReadOnly Property rubyOverhang() As String
        Get
            Return mCurrentSyle.rubyOverhang
        End Get

    End Property

    <System.ComponentModel.CategoryAttribute("Ruby")> _
    Public ReadOnly Property rubyPosition() As String
        Get
            Return mCurrentSyle.rubyPosition
        End Get
    End Property

    ''' <summary>
    ''' The grid shows this row under its declared name, styleFloat, because no display name
    ''' attribute is applied.
    ''' </summary>
    Public ReadOnly Property styleFloat() As String
        Get
            Return mCurrentSyle.styleFloat
        End Get
    End Property

    Public ReadOnly Property tableLayout() As String
        Get
            Return mCurrentSyle.tableLayout
        End Get

    End Property

    ''' <summary>
    ''' The Text heading gathers twelve rows from two places. Eight are read here from interface
    ''' members, and four late-bound ones follow near the end of the class.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textAlign() As String
        Get
            Return mCurrentSyle.textAlign
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
     Public ReadOnly Property textAutospace() As String
        Get
            Return mCurrentSyle.textAutospace
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textDecoration() As String
        Get
            Return mCurrentSyle.textDecoration
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
     Public ReadOnly Property textIndent() As String
        Get
            ' textIndent and textKashida are the only variants in this block and are converted
            ' with CStr; the other six are Strings.
            Return CStr(mCurrentSyle.textIndent)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textJustify() As String
        Get
            Return mCurrentSyle.textJustify
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textJustifyTrim() As String
        Get
            Return mCurrentSyle.textJustifyTrim
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textKashida() As String
        Get
            Return CStr(mCurrentSyle.textKashida)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textTransform() As String
        Get
            Return mCurrentSyle.textTransform
        End Get
    End Property

    Public ReadOnly Property top() As String
        Get
            Return CStr(mCurrentSyle.top)
        End Get
    End Property

    Public ReadOnly Property unicodeBidi() As String
        Get
            Return mCurrentSyle.unicodeBidi
        End Get
    End Property

    ''' <summary>
    ''' textAlign is a String under Text, but verticalAlign is a variant with no category and so
    ''' sits in Misc.
    ''' </summary>
    Public ReadOnly Property verticalAlign() As String
        Get
            Return CStr(mCurrentSyle.verticalAlign)
        End Get
    End Property

    Public ReadOnly Property visibility() As String
        Get
            Return mCurrentSyle.visibility
        End Get
    End Property

    Public ReadOnly Property width() As String
        Get
            Return CStr(mCurrentSyle.width)
        End Get
    End Property

    ''' <summary>
    ''' wordBreak is read through the interface, while wordWrap and wordSpacing are late-bound
    ''' further down. All three land in Misc.
    ''' </summary>
    Public ReadOnly Property wordBreak() As String
        Get
            Return mCurrentSyle.wordBreak
        End Get
    End Property

    Public ReadOnly Property zIndex() As String
        Get
            ' A number such as 5 becomes "5"; a string value passes through unchanged.
            Return CStr(mCurrentSyle.zIndex)
        End Get
    End Property

    ' Added properties
    Public ReadOnly Property filter() As String
        Get
            ' From here on the members are not declared on IHTMLCurrentStyle, so the style is cast
            ' to Object and each name is bound at run time through COM late binding, which needs
            ' Option Strict Off. A misspelt name still compiles and fails only when the grid reads
            ' that row. The getter throws if the underlying style object does not expose the
            ' member.
            Return CStr(CType(mCurrentSyle, Object).filter)
        End Get
    End Property

    ''' <summary>
    ''' With no category, hasLayout joins filter in Misc.
    ''' </summary>
    Public ReadOnly Property hasLayout() As String
        Get
            ' hasLayout holds a Boolean, so CStr gives "True" or "False".
            Return CStr(CType(mCurrentSyle, Object).hasLayout)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Layout")> _
    Public ReadOnly Property layoutFlow() As String
        Get
            ' Carries the Layout category, so the grid lists it next to layoutGridChar and the
            ' other Layout rows despite its place in the file.
            Return CStr(CType(mCurrentSyle, Object).layoutFlow)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
        Public ReadOnly Property scrollbar3dLightColor() As String
        Get
            ' The scrollbar colors are returned as the raw text the style holds. They get no
            ' ColorConverter parsing and no color editor, unlike the document colors.
            Return CStr(CType(mCurrentSyle, Object).scrollbar3dLightColor)
        End Get
    End Property

    ''' <summary>
    ''' The eight Scrollbar rows share one heading, but each is its own late-bound read. A style
    ''' object that lacks one of them makes only that getter throw.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
    Public ReadOnly Property scrollbarArrowColor() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).scrollbarArrowColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
    Public ReadOnly Property scrollbarBaseColor() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).scrollbarBaseColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
    Public ReadOnly Property scrollbarDarkShadowColor() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).scrollbarDarkShadowColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
    Public ReadOnly Property scrollbarFaceColor() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).scrollbarFaceColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
    Public ReadOnly Property scrollbarHighlightColor() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).scrollbarHighlightColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
        Public ReadOnly Property scrollbarShadowColor() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).scrollbarShadowColor)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scrollbar")> _
        Public ReadOnly Property scrollbarTrackColor() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).scrollbarTrackColor)
        End Get
    End Property

    ''' <summary>
    ''' The late-bound Text rows join the eight earlier ones under the same heading. Nothing in the
    ''' grid shows which rows were bound at run time.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textAlignLast() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).textAlignLast)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textKashidaSpace() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).textKashidaSpace)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textUnderlinePosition() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).textUnderlinePosition)
        End Get
    End Property

    ''' <summary>
    ''' wordWrap, writingMode and zoom have no category and land in Misc.
    ''' </summary>
    Public ReadOnly Property wordWrap() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).wordWrap)
        End Get
    End Property

    Public ReadOnly Property writingMode() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).writingMode)
        End Get
    End Property

    ''' <summary>
    ''' A zoom held as a number comes through CStr as digits, so 1 becomes "1". A zoom held as text
    ''' passes through unchanged.
    ''' </summary>
    Public ReadOnly Property zoom() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).zoom)
        End Get
    End Property

    Public ReadOnly Property minHeight() As String
        Get
            ' Has no category, so it sits in Misc next to height and width.
            Return CStr(CType(mCurrentSyle, Object).minHeight)
        End Get
    End Property

    ''' <summary>
    ''' Grouped with the other Text rows by its category string, although it is declared after
    ''' minHeight.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Text")> _
    Public ReadOnly Property textOverflow() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).textOverflow)
        End Get
    End Property

    ''' <summary>
    ''' whiteSpace and wordSpacing are the last two late-bound rows, and both sit in Misc.
    ''' </summary>
    Public ReadOnly Property whiteSpace() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).whiteSpace)
        End Get
    End Property

    ''' <summary>
    ''' Returns the variant's text as letterSpacing does, but the name is resolved at run time
    ''' rather than through the interface. If the style object exposes no member of this name, only
    ''' this getter fails.
    ''' </summary>
    Public ReadOnly Property wordSpacing() As String
        Get
            Return CStr(CType(mCurrentSyle, Object).wordSpacing)
        End Get
    End Property
End Class
End Namespace
