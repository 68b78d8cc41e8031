' Shows an element's current style in a property grid, linked to the Internet Explorer window it
' came from. Callers open it through show(ie, style), which stores both, wraps the style in
' HtmlCurrentStyleProperties and binds that wrapper to PropertyGrid1. The arrange handler relies
' on the stored browser. The form registers with the main window on Load and unregisters on
' Closed, and toolbar buttons route by Tag to the menu handlers.
Imports webdoctor.wrappers
Imports SHDocVw
Imports mshtml

Partial Public Class frmHtmlCurrentStyle
	Inherits System.Windows.Forms.Form

	Dim mIe As InternetExplorer
	Dim mCurrentStyle As mshtml.IHTMLCurrentStyle
	Dim mProps As HtmlCurrentStyleProperties

	Private Sub setCaption()
		Me.Text = "HTML current style " & Now.ToLongTimeString
	End Sub

	Public Overloads Sub show(ByVal ie As InternetExplorer, ByVal style As mshtml.IHTMLCurrentStyle)
		mIe = ie
		mCurrentStyle = style
		mProps = New HtmlCurrentStyleProperties(style)
		Me.setCaption()

		' The form is shown and repainted before binding, so the status text is visible while the
		' grid reads the wrapper's properties.
		MyBase.Show()
		StatusBar1.Text = "Binding properties..."
		Me.Refresh()
		PropertyGrid1.SelectedObject = mProps
		StatusBar1.Text = "Ready."
		Me.Refresh()
	End Sub

	'--------------------------------------------------------------------------
	' main window menu handlers
	'--------------------------------------------------------------------------
	Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
		' The menu check is the single state; the form and toolbar button copy it, so they stay in
		' step whichever control toggles it.
		mnuTopMost.Checked = Not (mnuTopMost.Checked)
		Me.TopMost = mnuTopMost.Checked
		tbbTopmost.Pushed = mnuTopMost.Checked
	End Sub

	Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
		Try
			StatusBar1.Text = "Refreshing properties..."
			' The grid re-reads values from the same mProps wrapper, and the caption's time
			' records when that happened.
			PropertyGrid1.Refresh()
			Me.setCaption()
			Me.Refresh()

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information)
		End Try
		' This sits after the Try block, so "Ready." is restored even after an error message.
		StatusBar1.Text = "Ready."
	End Sub

	Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
		Me.Close()
	End Sub

	Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' A button whose Tag matches none of these strings does nothing; handlers receive Nothing
		' and never read their arguments.
		Select Case e.Button.Tag
			Case "Refresh" : mnuRefresh_Click(Nothing, Nothing)
			Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
			Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
			Case "Arrange" : mnuArrangeWindows_Click(Nothing, Nothing)
		End Select
	End Sub

	Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
		WindowsManager.showMainWindow()
	End Sub
	Private Sub frmHtmlCurrentStyle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Style)
	End Sub

	Private Sub mnuViewHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewHelp.Click
		PropertyGrid1.HelpVisible = Not PropertyGrid1.HelpVisible
		mnuViewHelp.Checked = PropertyGrid1.HelpVisible
	End Sub


	Private Sub frmHtmlCurrentStyle_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		WindowsManager.mainWindow.removeWindow(Me)
	End Sub

	Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeWindows.Click
		Try
			' Any failure here is swallowed, including mIe being Nothing when show was never
			' called.
			WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32(), mIe.HWND, 0.4)
			Me.Activate()
		Catch ex As Exception
		End Try
	End Sub
End Class
