' Stand-in for the MSHTML interop (mshtml): the style of a style sheet rule (IHTMLRuleStyle 1 to 4,
' coclass HTMLRuleStyle) and an element's current style (IHTMLCurrentStyle). Each property is the
' declaration of that name (backgroundColor is "background-color"); there is no cascade and no
' computed value, so the current style of an element holds only its own style attribute's
' declarations, and a shorthand is not spread over its longhands.

Imports System.Text.RegularExpressions

Namespace mshtml

    Public Class HTMLRuleStyleClass
        Implements IHTMLRuleStyle, IHTMLRuleStyle2, IHTMLRuleStyle3, IHTMLRuleStyle4, IHTMLCurrentStyle

        Private mDecl As CssDeclarations

        Friend Sub New(ByVal decl As CssDeclarations)
            mDecl = decl
        End Sub

        ''' <summary>
        ''' The CSS name of a property: styleFloat is "float", other names are split at capitals.
        ''' </summary>
        Private Shared Function cssName(ByVal name As String) As String
            Select Case name
                Case "styleFloat" : Return "float"
                Case "scrollbar3dLightColor" : Return "scrollbar-3dlight-color"
            End Select
            Return Regex.Replace(name, "([A-Z])", "-$1").ToLower()
        End Function

        Private Function v(ByVal name As String) As String
            Return mDecl.item(cssName(name))
        End Function

        Private Sub setv(ByVal value As Object, ByVal name As String)
            mDecl.item(cssName(name)) = CStr(value)
        End Sub

        ''' <summary>
        ''' One of the space-separated words of a declaration ("10px 20px": 0 is 10px).
        ''' </summary>
        Private Function word(ByVal name As String, ByVal index As Integer) As String
            Dim words() As String = v(name).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If index < words.Length Then Return words(index)
            Return ""
        End Function

        Private Function hasDecoration(ByVal value As String) As Boolean
            Return Array.IndexOf(v("textDecoration").ToLower().Split(" "c), value) >= 0
        End Function

        Private Sub setDecoration(ByVal value As String, ByVal present As Boolean)
            Dim words As New List(Of String)(v("textDecoration").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
            words.Remove(value)
            If present Then words.Add(value)
            setv(String.Join(" ", words.ToArray()), "textDecoration")
        End Sub

        Private Function pos(ByVal name As String) As Single
            Dim m As Match = Regex.Match(v(name), "^-?[0-9.]+")
            If m.Success Then Return Single.Parse(m.Value, Globalization.CultureInfo.InvariantCulture)
            Return 0
        End Function

        ''' <summary>
        ''' A side of the clip rectangle "rect(top right bottom left)".
        ''' </summary>
        Private Function clipSide(ByVal index As Integer) As String
            Dim m As Match = Regex.Match(v("clip"), "rect\((.*)\)")
            If Not m.Success Then Return "auto"
            Dim sides() As String = m.Groups(1).Value.Split(New Char() {" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If index < sides.Length Then Return sides(index)
            Return "auto"
        End Function

        ''' <summary>
        ''' Read late-bound from a current style, as IE's IHTMLCurrentStyle3 has it: without a
        ''' renderer no element has layout.
        ''' </summary>
        Public ReadOnly Property hasLayout() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Property cssText() As String Implements IHTMLRuleStyle.cssText
            Get
                Return mDecl.ToString()
            End Get
            Set(ByVal value As String)
                mDecl.text = value
            End Set
        End Property

        ''' <summary>
        ''' The two words of backgroundPosition; setting one rewrites backgroundPosition.
        ''' </summary>
        Public Property backgroundPositionX() As Object Implements IHTMLRuleStyle.backgroundPositionX, IHTMLCurrentStyle.backgroundPositionX
            Get
                Return word("backgroundPosition", 0)
            End Get
            Set(ByVal value As Object)
                setv((value & " " & word("backgroundPosition", 1)).Trim(), "backgroundPosition")
            End Set
        End Property

        Public Property backgroundPositionY() As Object Implements IHTMLRuleStyle.backgroundPositionY, IHTMLCurrentStyle.backgroundPositionY
            Get
                Return word("backgroundPosition", 1)
            End Get
            Set(ByVal value As Object)
                setv((word("backgroundPosition", 0) & " " & value).Trim(), "backgroundPosition")
            End Set
        End Property

        ''' <summary>
        ''' The words of textDecoration; setting one adds or removes its word.
        ''' </summary>
        Public Property textDecorationBlink() As Boolean Implements IHTMLRuleStyle.textDecorationBlink
            Get
                Return hasDecoration("blink")
            End Get
            Set(ByVal value As Boolean)
                setDecoration("blink", value)
            End Set
        End Property

        Public Property textDecorationLineThrough() As Boolean Implements IHTMLRuleStyle.textDecorationLineThrough
            Get
                Return hasDecoration("line-through")
            End Get
            Set(ByVal value As Boolean)
                setDecoration("line-through", value)
            End Set
        End Property

        Public Property textDecorationNone() As Boolean Implements IHTMLRuleStyle.textDecorationNone
            Get
                Return hasDecoration("none")
            End Get
            Set(ByVal value As Boolean)
                setDecoration("none", value)
            End Set
        End Property

        Public Property textDecorationOverline() As Boolean Implements IHTMLRuleStyle.textDecorationOverline
            Get
                Return hasDecoration("overline")
            End Get
            Set(ByVal value As Boolean)
                setDecoration("overline", value)
            End Set
        End Property

        Public Property textDecorationUnderline() As Boolean Implements IHTMLRuleStyle.textDecorationUnderline
            Get
                Return hasDecoration("underline")
            End Get
            Set(ByVal value As Boolean)
                setDecoration("underline", value)
            End Set
        End Property

        ''' <summary>
        ''' The number of bottom and right, in pixels when set.
        ''' </summary>
        Public Property posBottom() As Single Implements IHTMLRuleStyle2.posBottom
            Get
                Return pos("bottom")
            End Get
            Set(ByVal value As Single)
                ' This always writes the number with "px". MSHTML instead keeps the unit already
                ' in bottom: setting 3 when bottom is "2em" gives "3em" there but "3px" here.
                setv(value.ToString(Globalization.CultureInfo.InvariantCulture) & "px", "bottom")
            End Set
        End Property

        Public Property posRight() As Single Implements IHTMLRuleStyle2.posRight
            Get
                Return pos("right")
            End Get
            Set(ByVal value As Single)
                ' As with posBottom, this always writes "px", whereas MSHTML keeps the unit
                ' already in right ("2em" set to 3 gives "3em" there but "3px" here).
                setv(value.ToString(Globalization.CultureInfo.InvariantCulture) & "px", "right")
            End Set
        End Property

        Public ReadOnly Property clipTop() As Object Implements IHTMLCurrentStyle.clipTop
            Get
                Return clipSide(0)
            End Get
        End Property

        Public ReadOnly Property clipRight() As Object Implements IHTMLCurrentStyle.clipRight
            Get
                Return clipSide(1)
            End Get
        End Property

        Public ReadOnly Property clipBottom() As Object Implements IHTMLCurrentStyle.clipBottom
            Get
                Return clipSide(2)
            End Get
        End Property

        Public ReadOnly Property clipLeft() As Object Implements IHTMLCurrentStyle.clipLeft
            Get
                Return clipSide(3)
            End Get
        End Property

        Public Property background() As String Implements IHTMLRuleStyle.background
            Get
                Return v("background")
            End Get
            Set(ByVal value As String)
                setv(value, "background")
            End Set
        End Property

        Public Property backgroundAttachment() As String Implements IHTMLRuleStyle.backgroundAttachment, IHTMLCurrentStyle.backgroundAttachment
            Get
                Return v("backgroundAttachment")
            End Get
            Set(ByVal value As String)
                setv(value, "backgroundAttachment")
            End Set
        End Property

        Public Property backgroundColor() As Object Implements IHTMLRuleStyle.backgroundColor, IHTMLCurrentStyle.backgroundColor
            Get
                Return v("backgroundColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "backgroundColor")
            End Set
        End Property

        Public Property backgroundImage() As String Implements IHTMLRuleStyle.backgroundImage, IHTMLCurrentStyle.backgroundImage
            Get
                Return v("backgroundImage")
            End Get
            Set(ByVal value As String)
                setv(value, "backgroundImage")
            End Set
        End Property

        Public Property backgroundPosition() As String Implements IHTMLRuleStyle.backgroundPosition
            Get
                Return v("backgroundPosition")
            End Get
            Set(ByVal value As String)
                setv(value, "backgroundPosition")
            End Set
        End Property

        Public Property backgroundRepeat() As String Implements IHTMLRuleStyle.backgroundRepeat, IHTMLCurrentStyle.backgroundRepeat
            Get
                Return v("backgroundRepeat")
            End Get
            Set(ByVal value As String)
                setv(value, "backgroundRepeat")
            End Set
        End Property

        Public Property border() As String Implements IHTMLRuleStyle.border
            Get
                Return v("border")
            End Get
            Set(ByVal value As String)
                setv(value, "border")
            End Set
        End Property

        Public Property borderBottom() As String Implements IHTMLRuleStyle.borderBottom
            Get
                Return v("borderBottom")
            End Get
            Set(ByVal value As String)
                setv(value, "borderBottom")
            End Set
        End Property

        Public Property borderBottomColor() As Object Implements IHTMLRuleStyle.borderBottomColor, IHTMLCurrentStyle.borderBottomColor
            Get
                Return v("borderBottomColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderBottomColor")
            End Set
        End Property

        Public Property borderBottomStyle() As String Implements IHTMLRuleStyle.borderBottomStyle, IHTMLCurrentStyle.borderBottomStyle
            Get
                Return v("borderBottomStyle")
            End Get
            Set(ByVal value As String)
                setv(value, "borderBottomStyle")
            End Set
        End Property

        Public Property borderBottomWidth() As Object Implements IHTMLRuleStyle.borderBottomWidth, IHTMLCurrentStyle.borderBottomWidth
            Get
                Return v("borderBottomWidth")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderBottomWidth")
            End Set
        End Property

        Public Property borderColor() As String Implements IHTMLRuleStyle.borderColor, IHTMLCurrentStyle.borderColor
            Get
                Return v("borderColor")
            End Get
            Set(ByVal value As String)
                setv(value, "borderColor")
            End Set
        End Property

        Public Property borderLeft() As String Implements IHTMLRuleStyle.borderLeft
            Get
                Return v("borderLeft")
            End Get
            Set(ByVal value As String)
                setv(value, "borderLeft")
            End Set
        End Property

        Public Property borderLeftColor() As Object Implements IHTMLRuleStyle.borderLeftColor, IHTMLCurrentStyle.borderLeftColor
            Get
                Return v("borderLeftColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderLeftColor")
            End Set
        End Property

        Public Property borderLeftStyle() As String Implements IHTMLRuleStyle.borderLeftStyle, IHTMLCurrentStyle.borderLeftStyle
            Get
                Return v("borderLeftStyle")
            End Get
            Set(ByVal value As String)
                setv(value, "borderLeftStyle")
            End Set
        End Property

        Public Property borderLeftWidth() As Object Implements IHTMLRuleStyle.borderLeftWidth, IHTMLCurrentStyle.borderLeftWidth
            Get
                Return v("borderLeftWidth")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderLeftWidth")
            End Set
        End Property

        Public Property borderRight() As String Implements IHTMLRuleStyle.borderRight
            Get
                Return v("borderRight")
            End Get
            Set(ByVal value As String)
                setv(value, "borderRight")
            End Set
        End Property

        Public Property borderRightColor() As Object Implements IHTMLRuleStyle.borderRightColor, IHTMLCurrentStyle.borderRightColor
            Get
                Return v("borderRightColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderRightColor")
            End Set
        End Property

        Public Property borderRightStyle() As String Implements IHTMLRuleStyle.borderRightStyle, IHTMLCurrentStyle.borderRightStyle
            Get
                Return v("borderRightStyle")
            End Get
            Set(ByVal value As String)
                setv(value, "borderRightStyle")
            End Set
        End Property

        Public Property borderRightWidth() As Object Implements IHTMLRuleStyle.borderRightWidth, IHTMLCurrentStyle.borderRightWidth
            Get
                Return v("borderRightWidth")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderRightWidth")
            End Set
        End Property

        Public Property borderStyle() As String Implements IHTMLRuleStyle.borderStyle, IHTMLCurrentStyle.borderStyle
            Get
                Return v("borderStyle")
            End Get
            Set(ByVal value As String)
                setv(value, "borderStyle")
            End Set
        End Property

        Public Property borderTop() As String Implements IHTMLRuleStyle.borderTop
            Get
                Return v("borderTop")
            End Get
            Set(ByVal value As String)
                setv(value, "borderTop")
            End Set
        End Property

        Public Property borderTopColor() As Object Implements IHTMLRuleStyle.borderTopColor, IHTMLCurrentStyle.borderTopColor
            Get
                Return v("borderTopColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderTopColor")
            End Set
        End Property

        Public Property borderTopStyle() As String Implements IHTMLRuleStyle.borderTopStyle, IHTMLCurrentStyle.borderTopStyle
            Get
                Return v("borderTopStyle")
            End Get
            Set(ByVal value As String)
                setv(value, "borderTopStyle")
            End Set
        End Property

        Public Property borderTopWidth() As Object Implements IHTMLRuleStyle.borderTopWidth, IHTMLCurrentStyle.borderTopWidth
            Get
                Return v("borderTopWidth")
            End Get
            Set(ByVal value As Object)
                setv(value, "borderTopWidth")
            End Set
        End Property

        Public Property borderWidth() As String Implements IHTMLRuleStyle.borderWidth, IHTMLCurrentStyle.borderWidth
            Get
                Return v("borderWidth")
            End Get
            Set(ByVal value As String)
                setv(value, "borderWidth")
            End Set
        End Property

        Public Property clear() As String Implements IHTMLRuleStyle.clear, IHTMLCurrentStyle.clear
            Get
                Return v("clear")
            End Get
            Set(ByVal value As String)
                setv(value, "clear")
            End Set
        End Property

        Public Property clip() As String Implements IHTMLRuleStyle.clip
            Get
                Return v("clip")
            End Get
            Set(ByVal value As String)
                setv(value, "clip")
            End Set
        End Property

        Public Property color() As Object Implements IHTMLRuleStyle.color, IHTMLCurrentStyle.color
            Get
                Return v("color")
            End Get
            Set(ByVal value As Object)
                setv(value, "color")
            End Set
        End Property

        Public Property cursor() As String Implements IHTMLRuleStyle.cursor, IHTMLCurrentStyle.cursor
            Get
                Return v("cursor")
            End Get
            Set(ByVal value As String)
                setv(value, "cursor")
            End Set
        End Property

        Public Property display() As String Implements IHTMLRuleStyle.display, IHTMLCurrentStyle.display
            Get
                Return v("display")
            End Get
            Set(ByVal value As String)
                setv(value, "display")
            End Set
        End Property

        Public Property filter() As String Implements IHTMLRuleStyle.filter
            Get
                Return v("filter")
            End Get
            Set(ByVal value As String)
                setv(value, "filter")
            End Set
        End Property

        Public Property font() As String Implements IHTMLRuleStyle.font
            Get
                Return v("font")
            End Get
            Set(ByVal value As String)
                setv(value, "font")
            End Set
        End Property

        Public Property fontFamily() As String Implements IHTMLRuleStyle.fontFamily, IHTMLCurrentStyle.fontFamily
            Get
                Return v("fontFamily")
            End Get
            Set(ByVal value As String)
                setv(value, "fontFamily")
            End Set
        End Property

        Public Property fontSize() As Object Implements IHTMLRuleStyle.fontSize, IHTMLCurrentStyle.fontSize
            Get
                Return v("fontSize")
            End Get
            Set(ByVal value As Object)
                setv(value, "fontSize")
            End Set
        End Property

        Public Property fontStyle() As String Implements IHTMLRuleStyle.fontStyle, IHTMLCurrentStyle.fontStyle
            Get
                Return v("fontStyle")
            End Get
            Set(ByVal value As String)
                setv(value, "fontStyle")
            End Set
        End Property

        Public Property fontVariant() As String Implements IHTMLRuleStyle.fontVariant
            Get
                Return v("fontVariant")
            End Get
            Set(ByVal value As String)
                setv(value, "fontVariant")
            End Set
        End Property

        Public Property fontWeight() As String Implements IHTMLRuleStyle.fontWeight
            Get
                Return v("fontWeight")
            End Get
            Set(ByVal value As String)
                setv(value, "fontWeight")
            End Set
        End Property

        Private ReadOnly Property fontWeight_() As Object Implements IHTMLCurrentStyle.fontWeight
            Get
                Return v("fontWeight")
            End Get
        End Property

        Public Property height() As Object Implements IHTMLRuleStyle.height, IHTMLCurrentStyle.height
            Get
                Return v("height")
            End Get
            Set(ByVal value As Object)
                setv(value, "height")
            End Set
        End Property

        Public Property left() As Object Implements IHTMLRuleStyle.left, IHTMLCurrentStyle.left
            Get
                Return v("left")
            End Get
            Set(ByVal value As Object)
                setv(value, "left")
            End Set
        End Property

        Public Property letterSpacing() As Object Implements IHTMLRuleStyle.letterSpacing, IHTMLCurrentStyle.letterSpacing
            Get
                Return v("letterSpacing")
            End Get
            Set(ByVal value As Object)
                setv(value, "letterSpacing")
            End Set
        End Property

        Public Property lineHeight() As Object Implements IHTMLRuleStyle.lineHeight, IHTMLCurrentStyle.lineHeight
            Get
                Return v("lineHeight")
            End Get
            Set(ByVal value As Object)
                setv(value, "lineHeight")
            End Set
        End Property

        Public Property listStyle() As String Implements IHTMLRuleStyle.listStyle
            Get
                Return v("listStyle")
            End Get
            Set(ByVal value As String)
                setv(value, "listStyle")
            End Set
        End Property

        Public Property listStyleImage() As String Implements IHTMLRuleStyle.listStyleImage, IHTMLCurrentStyle.listStyleImage
            Get
                Return v("listStyleImage")
            End Get
            Set(ByVal value As String)
                setv(value, "listStyleImage")
            End Set
        End Property

        Public Property listStylePosition() As String Implements IHTMLRuleStyle.listStylePosition, IHTMLCurrentStyle.listStylePosition
            Get
                Return v("listStylePosition")
            End Get
            Set(ByVal value As String)
                setv(value, "listStylePosition")
            End Set
        End Property

        Public Property listStyleType() As String Implements IHTMLRuleStyle.listStyleType, IHTMLCurrentStyle.listStyleType
            Get
                Return v("listStyleType")
            End Get
            Set(ByVal value As String)
                setv(value, "listStyleType")
            End Set
        End Property

        Public Property margin() As String Implements IHTMLRuleStyle.margin, IHTMLCurrentStyle.margin
            Get
                Return v("margin")
            End Get
            Set(ByVal value As String)
                setv(value, "margin")
            End Set
        End Property

        Public Property marginBottom() As Object Implements IHTMLRuleStyle.marginBottom, IHTMLCurrentStyle.marginBottom
            Get
                Return v("marginBottom")
            End Get
            Set(ByVal value As Object)
                setv(value, "marginBottom")
            End Set
        End Property

        Public Property marginLeft() As Object Implements IHTMLRuleStyle.marginLeft, IHTMLCurrentStyle.marginLeft
            Get
                Return v("marginLeft")
            End Get
            Set(ByVal value As Object)
                setv(value, "marginLeft")
            End Set
        End Property

        Public Property marginRight() As Object Implements IHTMLRuleStyle.marginRight, IHTMLCurrentStyle.marginRight
            Get
                Return v("marginRight")
            End Get
            Set(ByVal value As Object)
                setv(value, "marginRight")
            End Set
        End Property

        Public Property marginTop() As Object Implements IHTMLRuleStyle.marginTop, IHTMLCurrentStyle.marginTop
            Get
                Return v("marginTop")
            End Get
            Set(ByVal value As Object)
                setv(value, "marginTop")
            End Set
        End Property

        Public Property overflow() As String Implements IHTMLRuleStyle.overflow, IHTMLCurrentStyle.overflow
            Get
                Return v("overflow")
            End Get
            Set(ByVal value As String)
                setv(value, "overflow")
            End Set
        End Property

        Public Property padding() As String Implements IHTMLRuleStyle.padding, IHTMLCurrentStyle.padding
            Get
                Return v("padding")
            End Get
            Set(ByVal value As String)
                setv(value, "padding")
            End Set
        End Property

        Public Property paddingBottom() As Object Implements IHTMLRuleStyle.paddingBottom, IHTMLCurrentStyle.paddingBottom
            Get
                Return v("paddingBottom")
            End Get
            Set(ByVal value As Object)
                setv(value, "paddingBottom")
            End Set
        End Property

        Public Property paddingLeft() As Object Implements IHTMLRuleStyle.paddingLeft, IHTMLCurrentStyle.paddingLeft
            Get
                Return v("paddingLeft")
            End Get
            Set(ByVal value As Object)
                setv(value, "paddingLeft")
            End Set
        End Property

        Public Property paddingRight() As Object Implements IHTMLRuleStyle.paddingRight, IHTMLCurrentStyle.paddingRight
            Get
                Return v("paddingRight")
            End Get
            Set(ByVal value As Object)
                setv(value, "paddingRight")
            End Set
        End Property

        Public Property paddingTop() As Object Implements IHTMLRuleStyle.paddingTop, IHTMLCurrentStyle.paddingTop
            Get
                Return v("paddingTop")
            End Get
            Set(ByVal value As Object)
                setv(value, "paddingTop")
            End Set
        End Property

        Public Property pageBreakAfter() As String Implements IHTMLRuleStyle.pageBreakAfter, IHTMLCurrentStyle.pageBreakAfter
            Get
                Return v("pageBreakAfter")
            End Get
            Set(ByVal value As String)
                setv(value, "pageBreakAfter")
            End Set
        End Property

        Public Property pageBreakBefore() As String Implements IHTMLRuleStyle.pageBreakBefore, IHTMLCurrentStyle.pageBreakBefore
            Get
                Return v("pageBreakBefore")
            End Get
            Set(ByVal value As String)
                setv(value, "pageBreakBefore")
            End Set
        End Property

        Public Property styleFloat() As String Implements IHTMLRuleStyle.styleFloat, IHTMLCurrentStyle.styleFloat
            Get
                Return v("styleFloat")
            End Get
            Set(ByVal value As String)
                setv(value, "styleFloat")
            End Set
        End Property

        Public Property textAlign() As String Implements IHTMLRuleStyle.textAlign, IHTMLCurrentStyle.textAlign
            Get
                Return v("textAlign")
            End Get
            Set(ByVal value As String)
                setv(value, "textAlign")
            End Set
        End Property

        Public Property textDecoration() As String Implements IHTMLRuleStyle.textDecoration, IHTMLCurrentStyle.textDecoration
            Get
                Return v("textDecoration")
            End Get
            Set(ByVal value As String)
                setv(value, "textDecoration")
            End Set
        End Property

        Public Property textIndent() As Object Implements IHTMLRuleStyle.textIndent, IHTMLCurrentStyle.textIndent
            Get
                Return v("textIndent")
            End Get
            Set(ByVal value As Object)
                setv(value, "textIndent")
            End Set
        End Property

        Public Property textTransform() As String Implements IHTMLRuleStyle.textTransform, IHTMLCurrentStyle.textTransform
            Get
                Return v("textTransform")
            End Get
            Set(ByVal value As String)
                setv(value, "textTransform")
            End Set
        End Property

        Public Property top() As Object Implements IHTMLRuleStyle.top, IHTMLCurrentStyle.top
            Get
                Return v("top")
            End Get
            Set(ByVal value As Object)
                setv(value, "top")
            End Set
        End Property

        Public Property verticalAlign() As Object Implements IHTMLRuleStyle.verticalAlign, IHTMLCurrentStyle.verticalAlign
            Get
                Return v("verticalAlign")
            End Get
            Set(ByVal value As Object)
                setv(value, "verticalAlign")
            End Set
        End Property

        Public Property visibility() As String Implements IHTMLRuleStyle.visibility, IHTMLCurrentStyle.visibility
            Get
                Return v("visibility")
            End Get
            Set(ByVal value As String)
                setv(value, "visibility")
            End Set
        End Property

        Public Property whiteSpace() As String Implements IHTMLRuleStyle.whiteSpace
            Get
                Return v("whiteSpace")
            End Get
            Set(ByVal value As String)
                setv(value, "whiteSpace")
            End Set
        End Property

        Public Property width() As Object Implements IHTMLRuleStyle.width, IHTMLCurrentStyle.width
            Get
                Return v("width")
            End Get
            Set(ByVal value As Object)
                setv(value, "width")
            End Set
        End Property

        Public Property wordSpacing() As Object Implements IHTMLRuleStyle.wordSpacing
            Get
                Return v("wordSpacing")
            End Get
            Set(ByVal value As Object)
                setv(value, "wordSpacing")
            End Set
        End Property

        Public Property zIndex() As Object Implements IHTMLRuleStyle.zIndex, IHTMLCurrentStyle.zIndex
            Get
                Return v("zIndex")
            End Get
            Set(ByVal value As Object)
                setv(value, "zIndex")
            End Set
        End Property

        Public Property accelerator() As String Implements IHTMLRuleStyle2.accelerator, IHTMLCurrentStyle.accelerator
            Get
                Return v("accelerator")
            End Get
            Set(ByVal value As String)
                setv(value, "accelerator")
            End Set
        End Property

        Public Property behavior() As String Implements IHTMLRuleStyle2.behavior, IHTMLCurrentStyle.behavior
            Get
                Return v("behavior")
            End Get
            Set(ByVal value As String)
                setv(value, "behavior")
            End Set
        End Property

        Public Property borderCollapse() As String Implements IHTMLRuleStyle2.borderCollapse, IHTMLCurrentStyle.borderCollapse
            Get
                Return v("borderCollapse")
            End Get
            Set(ByVal value As String)
                setv(value, "borderCollapse")
            End Set
        End Property

        Public Property bottom() As Object Implements IHTMLRuleStyle2.bottom, IHTMLCurrentStyle.bottom
            Get
                Return v("bottom")
            End Get
            Set(ByVal value As Object)
                setv(value, "bottom")
            End Set
        End Property

        Public Property direction() As String Implements IHTMLRuleStyle2.direction, IHTMLCurrentStyle.direction
            Get
                Return v("direction")
            End Get
            Set(ByVal value As String)
                setv(value, "direction")
            End Set
        End Property

        Public Property imeMode() As String Implements IHTMLRuleStyle2.imeMode, IHTMLCurrentStyle.imeMode
            Get
                Return v("imeMode")
            End Get
            Set(ByVal value As String)
                setv(value, "imeMode")
            End Set
        End Property

        Public Property layoutGrid() As String Implements IHTMLRuleStyle2.layoutGrid
            Get
                Return v("layoutGrid")
            End Get
            Set(ByVal value As String)
                setv(value, "layoutGrid")
            End Set
        End Property

        Public Property layoutGridChar() As Object Implements IHTMLRuleStyle2.layoutGridChar, IHTMLCurrentStyle.layoutGridChar
            Get
                Return v("layoutGridChar")
            End Get
            Set(ByVal value As Object)
                setv(value, "layoutGridChar")
            End Set
        End Property

        Public Property layoutGridLine() As Object Implements IHTMLRuleStyle2.layoutGridLine, IHTMLCurrentStyle.layoutGridLine
            Get
                Return v("layoutGridLine")
            End Get
            Set(ByVal value As Object)
                setv(value, "layoutGridLine")
            End Set
        End Property

        Public Property layoutGridMode() As String Implements IHTMLRuleStyle2.layoutGridMode, IHTMLCurrentStyle.layoutGridMode
            Get
                Return v("layoutGridMode")
            End Get
            Set(ByVal value As String)
                setv(value, "layoutGridMode")
            End Set
        End Property

        Public Property layoutGridType() As String Implements IHTMLRuleStyle2.layoutGridType, IHTMLCurrentStyle.layoutGridType
            Get
                Return v("layoutGridType")
            End Get
            Set(ByVal value As String)
                setv(value, "layoutGridType")
            End Set
        End Property

        Public Property lineBreak() As String Implements IHTMLRuleStyle2.lineBreak, IHTMLCurrentStyle.lineBreak
            Get
                Return v("lineBreak")
            End Get
            Set(ByVal value As String)
                setv(value, "lineBreak")
            End Set
        End Property

        Public Property overflowX() As String Implements IHTMLRuleStyle2.overflowX, IHTMLCurrentStyle.overflowX
            Get
                Return v("overflowX")
            End Get
            Set(ByVal value As String)
                setv(value, "overflowX")
            End Set
        End Property

        Public Property overflowY() As String Implements IHTMLRuleStyle2.overflowY, IHTMLCurrentStyle.overflowY
            Get
                Return v("overflowY")
            End Get
            Set(ByVal value As String)
                setv(value, "overflowY")
            End Set
        End Property

        Public Property position() As String Implements IHTMLRuleStyle2.position, IHTMLCurrentStyle.position
            Get
                Return v("position")
            End Get
            Set(ByVal value As String)
                setv(value, "position")
            End Set
        End Property

        Public Property right() As Object Implements IHTMLRuleStyle2.right, IHTMLCurrentStyle.right
            Get
                Return v("right")
            End Get
            Set(ByVal value As Object)
                setv(value, "right")
            End Set
        End Property

        Public Property rubyAlign() As String Implements IHTMLRuleStyle2.rubyAlign, IHTMLCurrentStyle.rubyAlign
            Get
                Return v("rubyAlign")
            End Get
            Set(ByVal value As String)
                setv(value, "rubyAlign")
            End Set
        End Property

        Public Property rubyOverhang() As String Implements IHTMLRuleStyle2.rubyOverhang, IHTMLCurrentStyle.rubyOverhang
            Get
                Return v("rubyOverhang")
            End Get
            Set(ByVal value As String)
                setv(value, "rubyOverhang")
            End Set
        End Property

        Public Property rubyPosition() As String Implements IHTMLRuleStyle2.rubyPosition, IHTMLCurrentStyle.rubyPosition
            Get
                Return v("rubyPosition")
            End Get
            Set(ByVal value As String)
                setv(value, "rubyPosition")
            End Set
        End Property

        Public Property tableLayout() As String Implements IHTMLRuleStyle2.tableLayout, IHTMLCurrentStyle.tableLayout
            Get
                Return v("tableLayout")
            End Get
            Set(ByVal value As String)
                setv(value, "tableLayout")
            End Set
        End Property

        Public Property textAutospace() As String Implements IHTMLRuleStyle2.textAutospace, IHTMLCurrentStyle.textAutospace
            Get
                Return v("textAutospace")
            End Get
            Set(ByVal value As String)
                setv(value, "textAutospace")
            End Set
        End Property

        Public Property textJustify() As String Implements IHTMLRuleStyle2.textJustify, IHTMLCurrentStyle.textJustify
            Get
                Return v("textJustify")
            End Get
            Set(ByVal value As String)
                setv(value, "textJustify")
            End Set
        End Property

        Public Property textJustifyTrim() As String Implements IHTMLRuleStyle2.textJustifyTrim, IHTMLCurrentStyle.textJustifyTrim
            Get
                Return v("textJustifyTrim")
            End Get
            Set(ByVal value As String)
                setv(value, "textJustifyTrim")
            End Set
        End Property

        Public Property textKashida() As Object Implements IHTMLRuleStyle2.textKashida, IHTMLCurrentStyle.textKashida
            Get
                Return v("textKashida")
            End Get
            Set(ByVal value As Object)
                setv(value, "textKashida")
            End Set
        End Property

        Public Property unicodeBidi() As String Implements IHTMLRuleStyle2.unicodeBidi, IHTMLCurrentStyle.unicodeBidi
            Get
                Return v("unicodeBidi")
            End Get
            Set(ByVal value As String)
                setv(value, "unicodeBidi")
            End Set
        End Property

        Public Property wordBreak() As String Implements IHTMLRuleStyle2.wordBreak, IHTMLCurrentStyle.wordBreak
            Get
                Return v("wordBreak")
            End Get
            Set(ByVal value As String)
                setv(value, "wordBreak")
            End Set
        End Property

        Public Property layoutFlow() As String Implements IHTMLRuleStyle3.layoutFlow
            Get
                Return v("layoutFlow")
            End Get
            Set(ByVal value As String)
                setv(value, "layoutFlow")
            End Set
        End Property

        Public Property scrollbar3dLightColor() As Object Implements IHTMLRuleStyle3.scrollbar3dLightColor
            Get
                Return v("scrollbar3dLightColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbar3dLightColor")
            End Set
        End Property

        Public Property scrollbarArrowColor() As Object Implements IHTMLRuleStyle3.scrollbarArrowColor
            Get
                Return v("scrollbarArrowColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbarArrowColor")
            End Set
        End Property

        Public Property scrollbarBaseColor() As Object Implements IHTMLRuleStyle3.scrollbarBaseColor
            Get
                Return v("scrollbarBaseColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbarBaseColor")
            End Set
        End Property

        Public Property scrollbarDarkShadowColor() As Object Implements IHTMLRuleStyle3.scrollbarDarkShadowColor
            Get
                Return v("scrollbarDarkShadowColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbarDarkShadowColor")
            End Set
        End Property

        Public Property scrollbarFaceColor() As Object Implements IHTMLRuleStyle3.scrollbarFaceColor
            Get
                Return v("scrollbarFaceColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbarFaceColor")
            End Set
        End Property

        Public Property scrollbarHighlightColor() As Object Implements IHTMLRuleStyle3.scrollbarHighlightColor
            Get
                Return v("scrollbarHighlightColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbarHighlightColor")
            End Set
        End Property

        Public Property scrollbarShadowColor() As Object Implements IHTMLRuleStyle3.scrollbarShadowColor
            Get
                Return v("scrollbarShadowColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbarShadowColor")
            End Set
        End Property

        Public Property scrollbarTrackColor() As Object Implements IHTMLRuleStyle3.scrollbarTrackColor
            Get
                Return v("scrollbarTrackColor")
            End Get
            Set(ByVal value As Object)
                setv(value, "scrollbarTrackColor")
            End Set
        End Property

        Public Property textAlignLast() As String Implements IHTMLRuleStyle3.textAlignLast
            Get
                Return v("textAlignLast")
            End Get
            Set(ByVal value As String)
                setv(value, "textAlignLast")
            End Set
        End Property

        Public Property textKashidaSpace() As Object Implements IHTMLRuleStyle3.textKashidaSpace
            Get
                Return v("textKashidaSpace")
            End Get
            Set(ByVal value As Object)
                setv(value, "textKashidaSpace")
            End Set
        End Property

        Public Property textUnderlinePosition() As String Implements IHTMLRuleStyle3.textUnderlinePosition
            Get
                Return v("textUnderlinePosition")
            End Get
            Set(ByVal value As String)
                setv(value, "textUnderlinePosition")
            End Set
        End Property

        Public Property wordWrap() As String Implements IHTMLRuleStyle3.wordWrap
            Get
                Return v("wordWrap")
            End Get
            Set(ByVal value As String)
                setv(value, "wordWrap")
            End Set
        End Property

        Public Property writingMode() As String Implements IHTMLRuleStyle3.writingMode
            Get
                Return v("writingMode")
            End Get
            Set(ByVal value As String)
                setv(value, "writingMode")
            End Set
        End Property

        Public Property zoom() As Object Implements IHTMLRuleStyle3.zoom
            Get
                Return v("zoom")
            End Get
            Set(ByVal value As Object)
                setv(value, "zoom")
            End Set
        End Property

        Public Property minHeight() As Object Implements IHTMLRuleStyle4.minHeight
            Get
                Return v("minHeight")
            End Get
            Set(ByVal value As Object)
                setv(value, "minHeight")
            End Set
        End Property

        Public Property textOverflow() As String Implements IHTMLRuleStyle4.textOverflow
            Get
                Return v("textOverflow")
            End Get
            Set(ByVal value As String)
                setv(value, "textOverflow")
            End Set
        End Property

        Public ReadOnly Property blockDirection() As String Implements IHTMLCurrentStyle.blockDirection
            Get
                Return v("blockDirection")
            End Get
        End Property
    End Class

End Namespace
