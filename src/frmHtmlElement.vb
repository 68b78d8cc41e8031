Imports webdoctor.wrappers
Imports SHDocVw

Partial Public Class frmHtmlElement
	Inherits System.Windows.Forms.Form

	Dim mIe As InternetExplorer
	Dim mElement As mshtml.IHTMLElement
	Dim mProps As Object

	' The tags that have an editor of their own; mnuEditElement opens it.
	Private Shared ReadOnly EDITOR_TAGS As String() = {"A", "IMG", "FRAME", "IFRAME", "FRAMESET", "INPUT", "EMBED"}

	Private Sub setCaption()
		Me.Text = "HTML element (" & mElement.tagName & ") " & Now.ToLongTimeString
	End Sub

	''' <summary>
	''' Fills the tree with the element and its descendants and selects the element, which binds its
	''' properties. The caption is set before MyBase.Show so Load registers the window under it.
	''' </summary>
	Public Overloads Sub show(ByVal ie As InternetExplorer, ByVal e As mshtml.IHTMLElement)
		mIe = ie
		mElement = e
		Me.setCaption()
		' The tree is filled and expanded before the window shows: expanding the nodes of a shown
		' tree scrolls it, and under Mono a scroll can wait forever for an X event that the message
		' loop of another thread (a browser's) took.
		TreeView1.Nodes.Add(newNode(e))
		TreeView1.ExpandAll()

		MyBase.Show()
		' Me.Refresh repaints so this text shows while the grid binds.
		StatusBar1.Text = "Binding properties..."
		Me.Refresh()
		TreeView1.SelectedNode = TreeView1.Nodes(0)
		StatusBar1.Text = "Ready."
		Me.Refresh()
	End Sub

	''' <summary>
	''' One node per element, its text the tag name and the id, or else the name, in brackets. A STYLE
	''' or LINK element that holds a style sheet gets one child node per rule, its selector, before
	''' the nodes of its child elements.
	''' </summary>
	Private Function newNode(ByVal el As mshtml.IHTMLElement) As TreeNode
		Dim node As New TreeNode(el.tagName)
		Dim label As String = el.id & ""
		If label = "" Then label = el.getAttribute("name", 0) & ""
		If label <> "" Then node.Text &= " (" & label & ")"
		node.Tag = el

		Dim sheet As mshtml.IHTMLStyleSheet = styleSheetOf(el)
		If Not sheet Is Nothing Then
			For i As Integer = 0 To sheet.rules.length - 1
				Dim rule As mshtml.IHTMLStyleSheetRule = sheet.rules.item(i)
				node.Nodes.Add(rule.selectorText).Tag = rule
			Next
		End If
		For Each child As mshtml.IHTMLElement In CType(el.children, mshtml.IHTMLElementCollection)
			node.Nodes.Add(newNode(child))
		Next
		Return node
	End Function

	''' <summary>
	''' The style sheet of a STYLE element or of a LINK element that loads one, found among the
	''' document's sheets by its owning element; Nothing otherwise.
	''' </summary>
	Private Function styleSheetOf(ByVal el As mshtml.IHTMLElement) As mshtml.IHTMLStyleSheet
		Select Case el.tagName.ToUpper
			Case "STYLE", "LINK"
				For Each sheet As mshtml.IHTMLStyleSheet In CType(el.document, mshtml.IHTMLDocument2).styleSheets
					If sheet.owningElement Is el Then Return sheet
				Next
		End Select
		Return Nothing
	End Function

	''' <summary>
	''' The wrapper the grid shows for a node's Tag: a rule, or an element through the wrapper of its
	''' tag, HtmlElementProperties for the tags that have none.
	''' </summary>
	Private Function getProperties(ByVal o As Object) As Object
		If TypeOf o Is mshtml.IHTMLStyleSheetRule Then Return New HtmlStylesheetRuleProperties(o)
		Dim el As mshtml.IHTMLElement = o
		Select Case el.tagName.ToUpper
			Case "FORM" : Return New htmlFormProperties(el)
			Case "SELECT" : Return New HtmlSelectProperties(el)
			Case "OPTION" : Return New HtmlOptionProperties(el)
			Case "SCRIPT" : Return New HtmlScriptProperties(el)
			Case "OBJECT", "APPLET" : Return New HtmlAppletProperties(el)
			Case "STYLE", "LINK"
				Dim sheet As mshtml.IHTMLStyleSheet = styleSheetOf(el)
				If Not sheet Is Nothing Then Return New HtmlStylesheetProperties(sheet)
		End Select
		Return New HtmlElementProperties(el)
	End Function

	''' <summary>
	''' The element of the selected node; a rule's node stands for its STYLE or LINK element.
	''' </summary>
	Private Function selectedElement() As mshtml.IHTMLElement
		Dim node As TreeNode = TreeView1.SelectedNode
		If Not TypeOf node.Tag Is mshtml.IHTMLElement Then node = node.Parent
		Return node.Tag
	End Function

	Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
		mProps = getProperties(e.Node.Tag)
		PropertyGrid1.SelectedObject = mProps
		' Tags without an editor of their own grey the menu item and its button.
		mnuEditElement.Enabled = Array.IndexOf(EDITOR_TAGS, selectedElement().tagName.ToUpper) >= 0
		tbbEditElement.Enabled = mnuEditElement.Enabled
	End Sub

	'--------------------------------------------------------------------------
	' element menu handlers
	'--------------------------------------------------------------------------
	Private Sub mnuEditElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditElement.Click
		Dim el As mshtml.IHTMLElement = selectedElement()
		' Each editor takes its own interface of the element, so el is cast on the call.
		Select Case el.tagName.ToUpper
			Case "A"
				Dim frmAnchor As New frmHtmlAnchor
				frmAnchor.show(mIe, el)
			Case "IMG"
				Dim frmImg As New frmHtmlImg
				frmImg.show(mIe, el)
			Case "FRAME", "IFRAME"
				Dim frmFrame As New frmHtmlFrame
				frmFrame.show(mIe, el)
			Case "FRAMESET"
				Dim frmFrameset As New frmHtmlFrameset
				frmFrameset.show(mIe, el)
			Case "INPUT"
				Dim frmInput As New frmHtmlInput
				frmInput.show(mIe, el)
			Case "EMBED"
				Dim frmEmbed As New frmHtmlEmbed
				frmEmbed.show(mIe, el)
		End Select
	End Sub

	Private Sub mnuCurrentStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentStyle.Click
		Dim frm As New frmHtmlCurrentStyle
		frm.show(mIe, CType(selectedElement(), mshtml.IHTMLElement2).currentStyle)
	End Sub

	Private Sub mnuClickElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClickElement.Click
		selectedElement().click()
	End Sub

	Private Sub mnuSelectElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectElement.Click
		StatusBar1.Text = Tools.HTML.selectElement(selectedElement())
	End Sub

	Private Sub mnuFocusElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFocusElement.Click
		CType(selectedElement(), mshtml.IHTMLElement2).focus()
	End Sub

	Private Sub mnuBlurElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlurElement.Click
		CType(selectedElement(), mshtml.IHTMLElement2).blur()
	End Sub

	'--------------------------------------------------------------------------
	' main window menu handlers
	'--------------------------------------------------------------------------
	Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
		' The menu check holds the state; the toolbar toggle follows it.
		mnuTopMost.Checked = Not (mnuTopMost.Checked)
		Me.TopMost = mnuTopMost.Checked
		tbbTopmost.Pushed = mnuTopMost.Checked
	End Sub

	Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
		Try
			StatusBar1.Text = "Refreshing properties..."
			PropertyGrid1.Refresh()
			Me.setCaption()
			Me.Refresh()

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information)
		End Try
		StatusBar1.Text = "Ready."
	End Sub

	Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
		Me.Close()
	End Sub

	Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' Tags are compared as strings; the separators match no case. The menu handlers are called
		' with Nothing arguments, so they must not use sender or e.
		Select Case e.Button.Tag
			Case "Refresh" : mnuRefresh_Click(Nothing, Nothing)
			Case "Editor" : mnuEditElement_Click(Nothing, Nothing)
			Case "Style" : mnuCurrentStyle_Click(Nothing, Nothing)
			Case "Select" : mnuSelectElement_Click(Nothing, Nothing)
			Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
			Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
			Case "Arrange" : mnuArrangeWindows_Click(Nothing, Nothing)
		End Select
	End Sub

	Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
		WindowsManager.showMainWindow()
	End Sub

	Private Sub frmHtmlElement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Paired with removeWindow in the Closed handler.
		WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.HTMLElement)
	End Sub

	Private Sub frmHtmlElement_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		WindowsManager.mainWindow.removeWindow(Me)
	End Sub

	Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeWindows.Click
		Try
			' Any failure here, including a Nothing mIe, is ignored.
			WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32(), mIe.HWND, 0.4)
			Me.Activate()
		Catch ex As Exception
		End Try
	End Sub
End Class
