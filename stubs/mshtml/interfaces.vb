' Stand-in for the MSHTML interop (mshtml, from Microsoft.mshtml.dll): the interfaces of the
' document object model with the real names and member types, for the members the program uses.
' A coclass interface (HTMLImg, HTMLDocument, ...) inherits its dispinterface (DispHTMLImg, ...),
' which holds the members flat, as in the real interop. The classes that implement them are in
' the other files of this folder.

Namespace mshtml

#Region " Collections "

    Public Interface IHTMLElementCollection
        Inherits IEnumerable
        Property length() As Integer
        Function item(Optional ByVal name As Object = Nothing, Optional ByVal index As Object = Nothing) As Object
        Function tags(ByVal tagName As Object) As Object
    End Interface

    Public Interface IHTMLFramesCollection2
        Function item(ByRef pvarIndex As Object) As Object
        ReadOnly Property length() As Integer
    End Interface

    Public Interface FramesCollection
        Inherits IHTMLFramesCollection2
    End Interface

    Public Interface IHTMLStyleSheetsCollection
        Inherits IEnumerable
        ReadOnly Property length() As Integer
        Function item(ByRef pvarIndex As Object) As Object
    End Interface

    Public Interface IHTMLStyleSheetRulesCollection
        ReadOnly Property length() As Integer
        Function item(ByVal index As Integer) As IHTMLStyleSheetRule
    End Interface

#End Region

#Region " Elements "

    Public Interface IHTMLElement
        Sub setAttribute(ByVal strAttributeName As String, ByVal AttributeValue As Object, Optional ByVal lFlags As Integer = 1)
        Function getAttribute(ByVal strAttributeName As String, Optional ByVal lFlags As Integer = 0) As Object
        Function removeAttribute(ByVal strAttributeName As String, Optional ByVal lFlags As Integer = 1) As Boolean
        Property className() As String
        Property id() As String
        ReadOnly Property tagName() As String
        ReadOnly Property parentElement() As IHTMLElement
        Property title() As String
        Property language() As String
        Property lang() As String
        ReadOnly Property offsetLeft() As Integer
        ReadOnly Property offsetTop() As Integer
        ReadOnly Property offsetWidth() As Integer
        ReadOnly Property offsetHeight() As Integer
        ReadOnly Property offsetParent() As IHTMLElement
        Property innerHTML() As String
        Property innerText() As String
        Property outerHTML() As String
        Property outerText() As String
        ReadOnly Property isTextEdit() As Boolean
        Sub click()
        Sub scrollIntoView(Optional ByVal varargStart As Object = Nothing)
        Function contains(ByVal pChild As IHTMLElement) As Boolean
        ReadOnly Property sourceIndex() As Integer
        ReadOnly Property recordNumber() As Object
        Function toString() As String
        ReadOnly Property children() As Object
        ReadOnly Property all() As Object
        ReadOnly Property document() As Object
    End Interface

    Public Interface IHTMLElement2
        ReadOnly Property scopeName() As String
        ReadOnly Property clientHeight() As Integer
        ReadOnly Property clientWidth() As Integer
        ReadOnly Property clientTop() As Integer
        ReadOnly Property clientLeft() As Integer
        ReadOnly Property readyState() As Object
        Property dir() As String
        ReadOnly Property scrollHeight() As Integer
        ReadOnly Property scrollWidth() As Integer
        Property scrollTop() As Integer
        Property scrollLeft() As Integer
        Property tabIndex() As Short
        Sub focus()
        Property accessKey() As String
        Sub blur()
        ReadOnly Property currentStyle() As IHTMLCurrentStyle
        Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection
        Property tagUrn() As String
        ReadOnly Property canHaveChildren() As Boolean
    End Interface

    Public Interface IHTMLElement3
        ReadOnly Property isMultiLine() As Boolean
        ReadOnly Property canHaveHTML() As Boolean
        Property contentEditable() As String
        ReadOnly Property isContentEditable() As Boolean
        Property hideFocus() As Boolean
        Property disabled() As Boolean
        ReadOnly Property isDisabled() As Boolean
    End Interface

    Public Interface IHTMLBodyElement
        Function createTextRange() As IHTMLTxtRange
    End Interface

    Public Interface IHTMLTxtRange
        Sub moveToElementText(ByVal element As IHTMLElement)
        Sub scrollIntoView(Optional ByVal fStart As Boolean = True)
        Sub [select]()
    End Interface

    Public Interface IHTMLAnchorElement
        Property href() As String
        Property target() As String
        Property rel() As String
        Property rev() As String
        Property urn() As String
        Property Methods() As String
        Property name() As String
        Property host() As String
        Property hostname() As String
        Property pathname() As String
        Property port() As String
        Property protocol() As String
        Property search() As String
        Property hash() As String
        Property accessKey() As String
        ReadOnly Property protocolLong() As String
        ReadOnly Property mimeType() As String
        ReadOnly Property nameProp() As String
        Property tabIndex() As Short
        Sub focus()
        Sub blur()
    End Interface

    Public Interface DispHTMLAnchorElement
        Property innerText() As String
        Sub click()
        Property href() As String
        Property target() As String
        Property rel() As String
        Property rev() As String
        Property urn() As String
        Property Methods() As String
        Property name() As String
        Property host() As String
        Property hostname() As String
        Property pathname() As String
        Property port() As String
        Property protocol() As String
        Property search() As String
        Property hash() As String
        Property accessKey() As String
        ReadOnly Property protocolLong() As String
        ReadOnly Property mimeType() As String
        ReadOnly Property nameProp() As String
        Property tabIndex() As Short
        Sub focus()
        Sub blur()
        Property charset() As String
        Property coords() As String
        Property hreflang() As String
        Property shape() As String
        Property type() As String
    End Interface

    Public Interface HTMLAnchorElement
        Inherits DispHTMLAnchorElement
    End Interface

    Public Interface DispHTMLAreaElement
        Property href() As String
        Property target() As String
    End Interface

    Public Interface HTMLAreaElement
        Inherits DispHTMLAreaElement
    End Interface

    Public Interface DispHTMLImg
        Sub click()
        Sub focus()
        Sub blur()
        Property isMap() As Boolean
        Property useMap() As String
        ReadOnly Property mimeType() As String
        ReadOnly Property fileSize() As String
        ReadOnly Property fileCreatedDate() As String
        ReadOnly Property fileModifiedDate() As String
        ReadOnly Property fileUpdatedDate() As String
        ReadOnly Property protocol() As String
        ReadOnly Property href() As String
        ReadOnly Property nameProp() As String
        Property border() As Object
        Property vspace() As Integer
        Property hspace() As Integer
        Property alt() As String
        Property src() As String
        Property lowsrc() As String
        Property vrml() As String
        Property dynsrc() As String
        ReadOnly Property readyState() As String
        ReadOnly Property complete() As Boolean
        Property name() As String
        Property width() As Integer
        Property height() As Integer
        Property Start() As String
        Property align() As String
        Property longDesc() As String
    End Interface

    Public Interface HTMLImg
        Inherits DispHTMLImg
    End Interface

    Public Interface DispHTMLInputElement
        Sub click()
        Sub focus()
        Sub blur()
        Property type() As String
        Property value() As String
        Property name() As String
        Property status() As Boolean
        Property disabled() As Boolean
        Property size() As Integer
        Property maxLength() As Integer
        Property [readOnly]() As Boolean
        Property indeterminate() As Boolean
        Property defaultChecked() As Boolean
        Property checked() As Boolean
        Property border() As Object
        Property vspace() As Integer
        Property hspace() As Integer
        Property alt() As String
        Property src() As String
        Property lowsrc() As String
        Property vrml() As String
        Property dynsrc() As String
        ReadOnly Property readyState() As String
        ReadOnly Property complete() As Boolean
        Property width() As Integer
        Property height() As Integer
        Property Start() As String
        Property align() As String
        Property accept() As String
        Property useMap() As String
    End Interface

    Public Interface HTMLInputElement
        Inherits DispHTMLInputElement
    End Interface

    Public Interface IHTMLFrameBase
        Property src() As String
        Property name() As String
        Property border() As Object
        Property frameBorder() As String
        Property frameSpacing() As Object
        Property marginWidth() As Object
        Property marginHeight() As Object
        Property noResize() As Boolean
        Property scrolling() As String
    End Interface

    Public Interface IHTMLFrameBase2
        ReadOnly Property contentWindow() As IHTMLWindow2
        ReadOnly Property readyState() As String
        Property allowTransparency() As Boolean
    End Interface

    Public Interface IHTMLFrameBase3
        Property longDesc() As String
    End Interface

    Public Interface IHTMLFrameElement
        Property borderColor() As Object
    End Interface

    Public Interface IHTMLFrameElement2
        Property height() As Object
        Property width() As Object
    End Interface

    Public Interface DispHTMLFrameElement
        ReadOnly Property tagName() As String
        ReadOnly Property document() As Object
        Property src() As String
        Property name() As String
    End Interface

    Public Interface HTMLFrameElement
        Inherits DispHTMLFrameElement
    End Interface

    Public Interface IHTMLIFrameElement
        Property vspace() As Integer
        Property hspace() As Integer
        Property align() As String
    End Interface

    Public Interface IHTMLIFrameElement2
        Property height() As Object
        Property width() As Object
    End Interface

    Public Interface DispHTMLIFrame
        ReadOnly Property tagName() As String
        ReadOnly Property document() As Object
        Property src() As String
        Property name() As String
    End Interface

    Public Interface HTMLIFrame
        Inherits DispHTMLIFrame
    End Interface

    Public Interface DispHTMLFrameSetSite
        Property rows() As String
        Property cols() As String
        Property border() As Object
        Property borderColor() As Object
        Property frameBorder() As String
        Property frameSpacing() As Object
        Property name() As String
    End Interface

    Public Interface HTMLFrameSetSite
        Inherits DispHTMLFrameSetSite
    End Interface

    Public Interface IHTMLEmbedElement
        Property hidden() As String
        ReadOnly Property palette() As String
        ReadOnly Property pluginspage() As String
        Property src() As String
        Property units() As String
        Property name() As String
        Property width() As Object
        Property height() As Object
    End Interface

    Public Interface DispHTMLEmbed
        ReadOnly Property document() As Object
        Sub click()
        Sub focus()
        Sub blur()
        Property src() As String
        Property name() As String
    End Interface

    Public Interface HTMLEmbed
        Inherits DispHTMLEmbed
    End Interface

    Public Interface DispHTMLFormElement
        Property action() As String
        Property dir() As String
        Property encoding() As String
        Property method() As String
        ReadOnly Property elements() As Object
        Property target() As String
        Property name() As String
        Property length() As Integer
        Property acceptCharset() As String
    End Interface

    Public Interface HTMLFormElement
        Inherits DispHTMLFormElement
    End Interface

    Public Interface DispHTMLSelectElement
        Property size() As Integer
        Property multiple() As Boolean
        Property name() As String
        ReadOnly Property options() As Object
        Property selectedIndex() As Integer
        ReadOnly Property type() As String
        Property value() As String
        Property disabled() As Boolean
        Property length() As Integer
    End Interface

    Public Interface HTMLSelectElement
        Inherits DispHTMLSelectElement
    End Interface

    Public Interface DispHTMLOptionElement
        Property selected() As Boolean
        Property value() As String
        Property defaultSelected() As Boolean
        Property index() As Integer
        Property text() As String
        Property label() As String
    End Interface

    Public Interface HTMLOptionElement
        Inherits DispHTMLOptionElement
    End Interface

    Public Interface IHTMLScriptElement
        Property src() As String
        Property htmlFor() As String
        Property [event]() As String
        Property text() As String
        Property defer() As Boolean
        ReadOnly Property readyState() As String
        Property type() As String
    End Interface

    Public Interface IHTMLScriptElement2
        Property charset() As String
    End Interface

    Public Interface DispHTMLScriptElement
        Property src() As String
        Property text() As String
        Property type() As String
    End Interface

    Public Interface HTMLScriptElement
        Inherits DispHTMLScriptElement
    End Interface

    Public Interface DispHTMLObjectElement
        ReadOnly Property readyState() As Integer
        Property code() As String
        Property codeBase() As String
        Property codeType() As String
        Property classid() As String
        Property data() As String
        ReadOnly Property BaseHref() As String
        Property altHtml() As String
        Property align() As String
        Property name() As String
        Property type() As String
        Property width() As Object
        Property height() As Object
        Property vspace() As Integer
        Property hspace() As Integer
        Property [declare]() As Boolean
        Property alt() As String
        Property archive() As String
        Property border() As Object
        Property standby() As String
        Property useMap() As String
    End Interface

    Public Interface HTMLObjectElement
        Inherits DispHTMLObjectElement
    End Interface

#End Region

#Region " Style "

    Public Interface IHTMLRuleStyle
        Property background() As String
        Property backgroundAttachment() As String
        Property backgroundColor() As Object
        Property backgroundImage() As String
        Property backgroundPosition() As String
        Property backgroundPositionX() As Object
        Property backgroundPositionY() As Object
        Property backgroundRepeat() As String
        Property border() As String
        Property borderBottom() As String
        Property borderBottomColor() As Object
        Property borderBottomStyle() As String
        Property borderBottomWidth() As Object
        Property borderColor() As String
        Property borderLeft() As String
        Property borderLeftColor() As Object
        Property borderLeftStyle() As String
        Property borderLeftWidth() As Object
        Property borderRight() As String
        Property borderRightColor() As Object
        Property borderRightStyle() As String
        Property borderRightWidth() As Object
        Property borderStyle() As String
        Property borderTop() As String
        Property borderTopColor() As Object
        Property borderTopStyle() As String
        Property borderTopWidth() As Object
        Property borderWidth() As String
        Property clear() As String
        Property clip() As String
        Property color() As Object
        Property cssText() As String
        Property cursor() As String
        Property display() As String
        Property filter() As String
        Property font() As String
        Property fontFamily() As String
        Property fontSize() As Object
        Property fontStyle() As String
        Property fontVariant() As String
        Property fontWeight() As String
        Property height() As Object
        Property left() As Object
        Property letterSpacing() As Object
        Property lineHeight() As Object
        Property listStyle() As String
        Property listStyleImage() As String
        Property listStylePosition() As String
        Property listStyleType() As String
        Property margin() As String
        Property marginBottom() As Object
        Property marginLeft() As Object
        Property marginRight() As Object
        Property marginTop() As Object
        Property overflow() As String
        Property padding() As String
        Property paddingBottom() As Object
        Property paddingLeft() As Object
        Property paddingRight() As Object
        Property paddingTop() As Object
        Property pageBreakAfter() As String
        Property pageBreakBefore() As String
        Property styleFloat() As String
        Property textAlign() As String
        Property textDecoration() As String
        Property textDecorationBlink() As Boolean
        Property textDecorationLineThrough() As Boolean
        Property textDecorationNone() As Boolean
        Property textDecorationOverline() As Boolean
        Property textDecorationUnderline() As Boolean
        Property textIndent() As Object
        Property textTransform() As String
        Property top() As Object
        Property verticalAlign() As Object
        Property visibility() As String
        Property whiteSpace() As String
        Property width() As Object
        Property wordSpacing() As Object
        Property zIndex() As Object
    End Interface

    Public Interface IHTMLRuleStyle2
        Property accelerator() As String
        Property behavior() As String
        Property borderCollapse() As String
        Property bottom() As Object
        Property direction() As String
        Property imeMode() As String
        Property layoutGrid() As String
        Property layoutGridChar() As Object
        Property layoutGridLine() As Object
        Property layoutGridMode() As String
        Property layoutGridType() As String
        Property lineBreak() As String
        Property overflowX() As String
        Property overflowY() As String
        Property posBottom() As Single
        Property posRight() As Single
        Property position() As String
        Property right() As Object
        Property rubyAlign() As String
        Property rubyOverhang() As String
        Property rubyPosition() As String
        Property tableLayout() As String
        Property textAutospace() As String
        Property textJustify() As String
        Property textJustifyTrim() As String
        Property textKashida() As Object
        Property unicodeBidi() As String
        Property wordBreak() As String
    End Interface

    Public Interface IHTMLRuleStyle3
        Property layoutFlow() As String
        Property scrollbar3dLightColor() As Object
        Property scrollbarArrowColor() As Object
        Property scrollbarBaseColor() As Object
        Property scrollbarDarkShadowColor() As Object
        Property scrollbarFaceColor() As Object
        Property scrollbarHighlightColor() As Object
        Property scrollbarShadowColor() As Object
        Property scrollbarTrackColor() As Object
        Property textAlignLast() As String
        Property textKashidaSpace() As Object
        Property textUnderlinePosition() As String
        Property wordWrap() As String
        Property writingMode() As String
        Property zoom() As Object
    End Interface

    Public Interface IHTMLRuleStyle4
        Property minHeight() As Object
        Property textOverflow() As String
    End Interface

    Public Interface IHTMLCurrentStyle
        ReadOnly Property accelerator() As String
        ReadOnly Property backgroundAttachment() As String
        ReadOnly Property backgroundColor() As Object
        ReadOnly Property backgroundImage() As String
        ReadOnly Property backgroundPositionX() As Object
        ReadOnly Property backgroundPositionY() As Object
        ReadOnly Property backgroundRepeat() As String
        ReadOnly Property behavior() As String
        ReadOnly Property blockDirection() As String
        ReadOnly Property borderBottomColor() As Object
        ReadOnly Property borderBottomStyle() As String
        ReadOnly Property borderBottomWidth() As Object
        ReadOnly Property borderCollapse() As String
        ReadOnly Property borderColor() As String
        ReadOnly Property borderLeftColor() As Object
        ReadOnly Property borderLeftStyle() As String
        ReadOnly Property borderLeftWidth() As Object
        ReadOnly Property borderRightColor() As Object
        ReadOnly Property borderRightStyle() As String
        ReadOnly Property borderRightWidth() As Object
        ReadOnly Property borderStyle() As String
        ReadOnly Property borderTopColor() As Object
        ReadOnly Property borderTopStyle() As String
        ReadOnly Property borderTopWidth() As Object
        ReadOnly Property borderWidth() As String
        ReadOnly Property bottom() As Object
        ReadOnly Property clear() As String
        ReadOnly Property clipBottom() As Object
        ReadOnly Property clipLeft() As Object
        ReadOnly Property clipRight() As Object
        ReadOnly Property clipTop() As Object
        ReadOnly Property color() As Object
        ReadOnly Property cursor() As String
        ReadOnly Property direction() As String
        ReadOnly Property display() As String
        ReadOnly Property fontFamily() As String
        ReadOnly Property fontSize() As Object
        ReadOnly Property fontStyle() As String
        ReadOnly Property fontWeight() As Object
        ReadOnly Property height() As Object
        ReadOnly Property imeMode() As String
        ReadOnly Property layoutGridChar() As Object
        ReadOnly Property layoutGridLine() As Object
        ReadOnly Property layoutGridMode() As String
        ReadOnly Property layoutGridType() As String
        ReadOnly Property left() As Object
        ReadOnly Property letterSpacing() As Object
        ReadOnly Property lineBreak() As String
        ReadOnly Property lineHeight() As Object
        ReadOnly Property listStyleImage() As String
        ReadOnly Property listStylePosition() As String
        ReadOnly Property listStyleType() As String
        ReadOnly Property margin() As String
        ReadOnly Property marginBottom() As Object
        ReadOnly Property marginLeft() As Object
        ReadOnly Property marginRight() As Object
        ReadOnly Property marginTop() As Object
        ReadOnly Property overflow() As String
        ReadOnly Property overflowX() As String
        ReadOnly Property overflowY() As String
        ReadOnly Property padding() As String
        ReadOnly Property paddingBottom() As Object
        ReadOnly Property paddingLeft() As Object
        ReadOnly Property paddingRight() As Object
        ReadOnly Property paddingTop() As Object
        ReadOnly Property pageBreakAfter() As String
        ReadOnly Property pageBreakBefore() As String
        ReadOnly Property position() As String
        ReadOnly Property right() As Object
        ReadOnly Property rubyAlign() As String
        ReadOnly Property rubyOverhang() As String
        ReadOnly Property rubyPosition() As String
        ReadOnly Property styleFloat() As String
        ReadOnly Property tableLayout() As String
        ReadOnly Property textAlign() As String
        ReadOnly Property textAutospace() As String
        ReadOnly Property textDecoration() As String
        ReadOnly Property textIndent() As Object
        ReadOnly Property textJustify() As String
        ReadOnly Property textJustifyTrim() As String
        ReadOnly Property textKashida() As Object
        ReadOnly Property textTransform() As String
        ReadOnly Property top() As Object
        ReadOnly Property unicodeBidi() As String
        ReadOnly Property verticalAlign() As Object
        ReadOnly Property visibility() As String
        ReadOnly Property width() As Object
        ReadOnly Property wordBreak() As String
        ReadOnly Property zIndex() As Object
    End Interface

    Public Interface IHTMLStyleSheetRule
        Property selectorText() As String
        ReadOnly Property style() As IHTMLRuleStyle
        ReadOnly Property [readOnly]() As Boolean
    End Interface

    Public Interface IHTMLStyleSheet
        Property title() As String
        ReadOnly Property parentStyleSheet() As IHTMLStyleSheet
        ReadOnly Property owningElement() As IHTMLElement
        Property disabled() As Boolean
        ReadOnly Property [readOnly]() As Boolean
        Property href() As String
        ReadOnly Property type() As String
        ReadOnly Property id() As String
        Property media() As String
        Property cssText() As String
        ReadOnly Property rules() As IHTMLStyleSheetRulesCollection
    End Interface

#End Region

#Region " Window, location, document "

    Public Interface IHTMLLocation
        Property href() As String
        Property protocol() As String
        Property host() As String
        Property hostname() As String
        Property port() As String
        Property pathname() As String
        Property search() As String
        Property hash() As String
        Sub reload(Optional ByVal flag As Boolean = False)
        Sub replace(ByVal bstr As String)
        Sub assign(ByVal bstr As String)
        Function toString() As String
    End Interface

    Public Interface DispHTMLLocation
        Property href() As String
        Property protocol() As String
        Property host() As String
        Property hostname() As String
        Property port() As String
        Property pathname() As String
        Property search() As String
        Property hash() As String
        Sub reload(Optional ByVal flag As Boolean = False)
        Sub replace(ByVal bstr As String)
        Sub assign(ByVal bstr As String)
        Function toString() As String
    End Interface

    Public Interface HTMLLocation
        Inherits DispHTMLLocation
    End Interface

    Public Interface IHTMLWindow2
        Inherits IHTMLFramesCollection2
        ReadOnly Property frames() As FramesCollection
        Property defaultStatus() As String
        Property status() As String
        ReadOnly Property location() As HTMLLocation
        Property name() As String
        ReadOnly Property parent() As IHTMLWindow2
        ReadOnly Property self() As IHTMLWindow2
        ReadOnly Property top() As IHTMLWindow2
        ReadOnly Property window() As IHTMLWindow2
        Sub navigate(ByVal url As String)
        ReadOnly Property closed() As Boolean
        ReadOnly Property document() As IHTMLDocument2
    End Interface

    Public Interface DispHTMLWindow2
        Function item(ByRef pvarIndex As Object) As Object
        ReadOnly Property length() As Integer
        ReadOnly Property frames() As FramesCollection
        Property defaultStatus() As String
        Property status() As String
        ReadOnly Property location() As HTMLLocation
        Property name() As String
        ReadOnly Property parent() As IHTMLWindow2
        ReadOnly Property self() As IHTMLWindow2
        ReadOnly Property top() As IHTMLWindow2
        ReadOnly Property window() As IHTMLWindow2
        Sub navigate(ByVal url As String)
        ReadOnly Property closed() As Boolean
        ReadOnly Property document() As IHTMLDocument2
        ReadOnly Property screenLeft() As Integer
        ReadOnly Property screenTop() As Integer
    End Interface

    Public Interface HTMLWindow2
        Inherits DispHTMLWindow2
    End Interface

    ''' <summary>
    ''' These interfaces carry no COM import or GUID attributes, so in this stub an object can be
    ''' cast only to the interfaces its own .NET class implements; a cast from, say, HTMLDocument to
    ''' IHTMLDocument3 fails unless the implementing class lists both. With the real interop, such a
    ''' cast is answered by the underlying COM object, which exposes all of these interfaces
    ''' together.
    ''' </summary>
    Public Interface IHTMLDocument2
        ReadOnly Property all() As IHTMLElementCollection
        ReadOnly Property body() As IHTMLElement
        ReadOnly Property images() As IHTMLElementCollection
        ReadOnly Property scripts() As IHTMLElementCollection
        ReadOnly Property links() As IHTMLElementCollection
        ReadOnly Property forms() As IHTMLElementCollection
        ReadOnly Property anchors() As IHTMLElementCollection
        ReadOnly Property plugins() As IHTMLElementCollection
        ReadOnly Property frames() As FramesCollection
        ReadOnly Property styleSheets() As IHTMLStyleSheetsCollection
        Property title() As String
        ReadOnly Property readyState() As String
        ReadOnly Property location() As HTMLLocation
        ReadOnly Property referrer() As String
        ReadOnly Property lastModified() As String
        Property url() As String
        Property domain() As String
        Property cookie() As String
        ReadOnly Property parentWindow() As IHTMLWindow2
        Function toString() As String
    End Interface

    Public Interface IHTMLDocument3
        ReadOnly Property documentElement() As IHTMLElement
        Function getElementsByName(ByVal v As String) As IHTMLElementCollection
        Function getElementById(ByVal v As String) As IHTMLElement
        Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection
    End Interface

    Public Interface DispHTMLDocument
        ReadOnly Property all() As IHTMLElementCollection
        ReadOnly Property body() As IHTMLElement
        ReadOnly Property images() As IHTMLElementCollection
        ReadOnly Property applets() As IHTMLElementCollection
        ReadOnly Property links() As IHTMLElementCollection
        ReadOnly Property forms() As IHTMLElementCollection
        ReadOnly Property anchors() As IHTMLElementCollection
        Property title() As String
        ReadOnly Property scripts() As IHTMLElementCollection
        ReadOnly Property readyState() As String
        ReadOnly Property frames() As FramesCollection
        ReadOnly Property plugins() As IHTMLElementCollection
        Property alinkColor() As Object
        Property bgColor() As Object
        Property fgColor() As Object
        Property linkColor() As Object
        Property vlinkColor() As Object
        ReadOnly Property referrer() As String
        ReadOnly Property location() As HTMLLocation
        ReadOnly Property lastModified() As String
        Property url() As String
        Property domain() As String
        Property cookie() As String
        Property defaultCharset() As String
        ReadOnly Property mimeType() As String
        ReadOnly Property fileSize() As String
        ReadOnly Property fileCreatedDate() As String
        ReadOnly Property fileModifiedDate() As String
        ReadOnly Property fileUpdatedDate() As String
        ReadOnly Property security() As String
        ReadOnly Property protocol() As String
        ReadOnly Property nameProp() As String
        ReadOnly Property parentWindow() As IHTMLWindow2
        ReadOnly Property styleSheets() As IHTMLStyleSheetsCollection
        Function toString() As String
        ReadOnly Property documentElement() As IHTMLElement
        ReadOnly Property URLUnencoded() As String
        Property dir() As String
        Function getElementsByName(ByVal v As String) As IHTMLElementCollection
        Function getElementById(ByVal v As String) As IHTMLElement
        Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection
        Property media() As String
        ReadOnly Property compatMode() As String
        ReadOnly Property nodeName() As String
    End Interface

    ''' <summary>
    ''' In the real interop, this coclass interface also inherits the document's events interface
    ''' and carries a CoClass attribute, so code can attach event handlers through it and create a
    ''' document with New HTMLDocument. Here it inherits only DispHTMLDocument, so neither events
    ''' nor New are available through it.
    ''' </summary>
    Public Interface HTMLDocument
        Inherits DispHTMLDocument
    End Interface

#End Region

End Namespace
