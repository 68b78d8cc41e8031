' Stand-in for the MSHTML interop (mshtml): the style sheets of a page (IHTMLStyleSheet,
' IHTMLStyleSheetsCollection) and their rules (IHTMLStyleSheetRule,
' IHTMLStyleSheetRulesCollection). A STYLE element's text is split into rules here (one rule per
' selector, as IE lists them); an edit of a rule writes the STYLE element's text again. A LINK
' sheet's text is the one the browser fetched with the page.

Imports System.Text.RegularExpressions

Namespace mshtml

    Public Class HTMLStyleSheetClass
        Implements IHTMLStyleSheet

        Private mOwner As HTMLElementBase
        ''' <summary>
        ''' The sheet's text in order: a rule, or the text of an @ statement kept as written.
        ''' </summary>
        Private mParts As New ArrayList

        Private Sub New(ByVal owner As HTMLElementBase)
            mOwner = owner
            If owner.tagName = "STYLE" Then parse(owner.node.InnerText)
        End Sub

        ''' <summary>
        ''' The one sheet of a STYLE or LINK element.
        ''' </summary>
        Friend Shared Function ofElement(ByVal owner As HTMLElementBase) As HTMLStyleSheetClass
            If owner.styleSheet Is Nothing Then owner.styleSheet = New HTMLStyleSheetClass(owner)
            Return owner.styleSheet
        End Function

        ''' <summary>
        ''' Splits the text at the braces of depth 0: "a, b { x: 1 }" gives the rules a and b,
        ''' "@media ... { ... }" and "@import ...;" are kept whole.
        ''' </summary>
        Friend Sub parse(ByVal text As String)
            text = Regex.Replace(text, "/\*.*?\*/|<!--|-->", "", RegexOptions.Singleline)
            Dim depth As Integer = 0
            Dim start As Integer = 0
            For i As Integer = 0 To text.Length - 1
                Select Case text(i)
                    Case "{"c
                        depth += 1
                    Case "}"c
                        depth -= 1
                        If depth = 0 Then add(text.Substring(start, i - start + 1)) : start = i + 1
                    Case ";"c
                        If depth = 0 Then add(text.Substring(start, i - start + 1)) : start = i + 1
                End Select
            Next
            add(text.Substring(start))
        End Sub

        Private Sub add(ByVal part As String)
            part = part.Trim()
            If part = "" Then Return
            If part.StartsWith("@") OrElse part.IndexOf("{") < 0 Then
                mParts.Add(part)
                Return
            End If
            Dim open As Integer = part.IndexOf("{")
            Dim close As Integer = part.LastIndexOf("}")
            If close < 0 Then close = part.Length
            Dim body As String = part.Substring(open + 1, close - open - 1)
            For Each selector As String In part.Substring(0, open).Split(","c)
                mParts.Add(New HTMLStyleSheetRuleClass(Me, selector.Trim(), body))
            Next
        End Sub

        ''' <summary>
        ''' Writes the sheet's text back into its STYLE element; a LINK's sheet changes in memory only.
        ''' </summary>
        Friend Sub write()
            If [readOnly] Then Return
            Dim node As HtmlAgilityPack.HtmlNode = mOwner.node
            node.RemoveAllChildren()
            node.AppendChild(node.OwnerDocument.CreateTextNode(vbCrLf & cssText & vbCrLf))
        End Sub

        Public Property cssText() As String Implements IHTMLStyleSheet.cssText
            Get
                Dim lines As New List(Of String)
                For Each p As Object In mParts
                    lines.Add(p.ToString())
                Next
                Return String.Join(vbCrLf, lines.ToArray())
            End Get
            Set(ByVal value As String)
                mParts.Clear()
                parse(value)
                write()
            End Set
        End Property

        Public ReadOnly Property rules() As IHTMLStyleSheetRulesCollection Implements IHTMLStyleSheet.rules
            Get
                Dim items As New ArrayList
                For Each p As Object In mParts
                    If TypeOf p Is HTMLStyleSheetRuleClass Then items.Add(p)
                Next
                Return New HTMLStyleSheetRulesCollectionClass(items)
            End Get
        End Property

        Public Property title() As String Implements IHTMLStyleSheet.title
            Get
                Return mOwner.title
            End Get
            Set(ByVal value As String)
                mOwner.title = value
            End Set
        End Property

        Public ReadOnly Property parentStyleSheet() As IHTMLStyleSheet Implements IHTMLStyleSheet.parentStyleSheet
            Get
                ' Always Nothing in this stub; in MSHTML, a sheet brought in by an @import rule
                ' gives the sheet that imports it here, and only a top-level sheet gives Nothing.
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property owningElement() As IHTMLElement Implements IHTMLStyleSheet.owningElement
            Get
                Return mOwner
            End Get
        End Property

        Public Property disabled() As Boolean Implements IHTMLStyleSheet.disabled
            Get
                Return mOwner.disabled
            End Get
            Set(ByVal value As Boolean)
                mOwner.disabled = value
            End Set
        End Property

        ''' <summary>
        ''' A linked sheet is read-only, as in IE.
        ''' </summary>
        Public ReadOnly Property [readOnly]() As Boolean Implements IHTMLStyleSheet.readOnly
            Get
                Return mOwner.tagName = "LINK"
            End Get
        End Property

        Public Property href() As String Implements IHTMLStyleSheet.href
            Get
                Return mOwner.getAttribute("href") & ""
            End Get
            Set(ByVal value As String)
                mOwner.setAttribute("href", value)
            End Set
        End Property

        Public ReadOnly Property type() As String Implements IHTMLStyleSheet.type
            Get
                If mOwner.getAttribute("type") Is Nothing Then Return "text/css"
                Return mOwner.getAttribute("type")
            End Get
        End Property

        Public ReadOnly Property id() As String Implements IHTMLStyleSheet.id
            Get
                Return mOwner.id
            End Get
        End Property

        Public Property media() As String Implements IHTMLStyleSheet.media
            Get
                Return mOwner.getAttribute("media") & ""
            End Get
            Set(ByVal value As String)
                mOwner.setAttribute("media", value)
            End Set
        End Property
    End Class

    Public Class HTMLStyleSheetRuleClass
        Implements IHTMLStyleSheetRule

        Private mSheet As HTMLStyleSheetClass
        Private mSelector As String
        Private mDecl As CssDeclarations

        Friend Sub New(ByVal sheet As HTMLStyleSheetClass, ByVal selector As String, ByVal body As String)
            mSheet = sheet
            mSelector = selector
            mDecl = New CssDeclarations(body, AddressOf sheet.write)
        End Sub

        Public Property selectorText() As String Implements IHTMLStyleSheetRule.selectorText
            Get
                Return mSelector
            End Get
            Set(ByVal value As String)
                mSelector = value
                mSheet.write()
            End Set
        End Property

        Public ReadOnly Property style() As IHTMLRuleStyle Implements IHTMLStyleSheetRule.style
            Get
                Return New HTMLRuleStyleClass(mDecl)
            End Get
        End Property

        Public ReadOnly Property [readOnly]() As Boolean Implements IHTMLStyleSheetRule.readOnly
            Get
                Return mSheet.readOnly
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return mSelector & " { " & mDecl.ToString() & " }"
        End Function
    End Class

    Public Class HTMLStyleSheetsCollectionClass
        Implements IHTMLStyleSheetsCollection

        Private mItems As ArrayList

        Friend Sub New(ByVal items As ArrayList)
            mItems = items
        End Sub

        Public ReadOnly Property length() As Integer Implements IHTMLStyleSheetsCollection.length
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function item(ByRef pvarIndex As Object) As Object Implements IHTMLStyleSheetsCollection.item
            Return mItems(CInt(pvarIndex))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

    Public Class HTMLStyleSheetRulesCollectionClass
        Implements IHTMLStyleSheetRulesCollection

        Private mItems As ArrayList

        Friend Sub New(ByVal items As ArrayList)
            mItems = items
        End Sub

        Public ReadOnly Property length() As Integer Implements IHTMLStyleSheetRulesCollection.length
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function item(ByVal index As Integer) As IHTMLStyleSheetRule Implements IHTMLStyleSheetRulesCollection.item
            Return mItems(index)
        End Function
    End Class

    ''' <summary>
    ''' The declarations of a rule or a style attribute, "name: value" in order. Setting a value
    ''' to "" removes its declaration; a change is handed to changed (the sheet writes itself).
    ''' </summary>
    Friend Class CssDeclarations

        Private mNames As New List(Of String)
        Private mValues As New List(Of String)
        Private mChanged As Action

        Friend Sub New(ByVal text As String, ByVal changed As Action)
            Me.text = text
            mChanged = changed
        End Sub

        Friend WriteOnly Property text() As String
            Set(ByVal value As String)
                mNames.Clear()
                mValues.Clear()
                For Each d As String In value.Split(";"c)
                    Dim colon As Integer = d.IndexOf(":")
                    If colon > 0 Then
                        mNames.Add(d.Substring(0, colon).Trim().ToLower())
                        mValues.Add(d.Substring(colon + 1).Trim())
                    End If
                Next
                If mChanged IsNot Nothing Then mChanged()
            End Set
        End Property

        Friend Property item(ByVal name As String) As String
            Get
                Dim i As Integer = mNames.LastIndexOf(name)
                If i < 0 Then Return ""
                Return mValues(i)
            End Get
            Set(ByVal value As String)
                Dim i As Integer = mNames.LastIndexOf(name)
                If i >= 0 Then
                    mNames.RemoveAt(i)
                    mValues.RemoveAt(i)
                End If
                If value <> "" Then
                    If i < 0 Then i = mNames.Count
                    mNames.Insert(i, name)
                    mValues.Insert(i, value)
                End If
                If mChanged IsNot Nothing Then mChanged()
            End Set
        End Property

        Public Overrides Function ToString() As String
            Dim parts As New List(Of String)
            For i As Integer = 0 To mNames.Count - 1
                parts.Add(mNames(i) & ": " & mValues(i))
            Next
            Return String.Join("; ", parts.ToArray())
        End Function
    End Class

End Namespace
