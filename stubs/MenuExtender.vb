' Stand-in for the MenuExtender component (namespace MenuExtender, class MenuExtender) that the forms'
' designers use to draw their owner-drawn menu items with images; that component is not to be had here.
' It measures and draws each item it is enabled on: image column, text with its access key, shortcut,
' check mark or radio dot, submenu arrow, greyed when disabled, highlighted when selected.
Imports System.ComponentModel

Namespace MenuExtender

    ''' <summary>
    ''' Draws the owner-drawn menu items it is enabled on, with the image of each from ImageList.
    ''' </summary>
    Public Class MenuExtender
        Inherits Component
        Implements IExtenderProvider

        Private mImageIndex As New Hashtable
        Private mImageList As ImageList
        Private mFont As Font
        Private mSystemFont As Boolean = True

        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            container.Add(Me)
        End Sub

        Public Function CanExtend(ByVal extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
            Return TypeOf extendee Is MenuItem
        End Function

        Public Property ImageList() As ImageList
            Get
                Return mImageList
            End Get
            Set(ByVal value As ImageList)
                mImageList = value
            End Set
        End Property

        ''' <summary>The font of the items when SystemFont is False.</summary>
        Public Property Font() As Font
            Get
                Return mFont
            End Get
            Set(ByVal value As Font)
                mFont = value
            End Set
        End Property

        ''' <summary>True: the items use the system menu font.</summary>
        Public Property SystemFont() As Boolean
            Get
                Return mSystemFont
            End Get
            Set(ByVal value As Boolean)
                mSystemFont = value
            End Set
        End Property

        ''' <summary>Measures and draws item (True) or leaves it to others (False).</summary>
        Public Sub SetExtEnable(ByVal item As MenuItem, ByVal value As Boolean)
            RemoveHandler item.MeasureItem, AddressOf item_MeasureItem
            RemoveHandler item.DrawItem, AddressOf item_DrawItem
            If value Then
                AddHandler item.MeasureItem, AddressOf item_MeasureItem
                AddHandler item.DrawItem, AddressOf item_DrawItem
            End If
        End Sub

        ''' <summary>The index in ImageList of item's image; -1 for none.</summary>
        Public Sub SetImageIndex(ByVal item As MenuItem, ByVal value As Integer)
            mImageIndex(item) = value
        End Sub

        Private ReadOnly Property MenuFont() As Font
            Get
                If mSystemFont OrElse mFont Is Nothing Then Return SystemInformation.MenuFont
                Return mFont
            End Get
        End Property

        Private ReadOnly Property ImageColumn() As Integer
            Get
                If mImageList Is Nothing Then Return 24
                Return mImageList.ImageSize.Width + 8
            End Get
        End Property

        Private Shared Function IsBarItem(ByVal item As MenuItem) As Boolean
            Return TypeOf item.Parent Is MainMenu
        End Function

        Private Shared Function TextFormat() As StringFormat
            Dim sf As New StringFormat
            sf.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
            sf.LineAlignment = StringAlignment.Center
            sf.FormatFlags = StringFormatFlags.NoWrap
            Return sf
        End Function

        ''' <summary>item's shortcut as menus show it ("Ctrl+Shift+1", "Del"); "" for none.</summary>
        Private Shared Function ShortcutText(ByVal item As MenuItem) As String
            If Not item.ShowShortcut OrElse item.Shortcut = Shortcut.None Then Return ""
            Dim keyData As Keys = CType(item.Shortcut, Keys)
            Dim text As String = ""
            If (keyData And Keys.Control) = Keys.Control Then text &= "Ctrl+"
            If (keyData And Keys.Shift) = Keys.Shift Then text &= "Shift+"
            If (keyData And Keys.Alt) = Keys.Alt Then text &= "Alt+"
            Select Case keyData And Keys.KeyCode
                Case Keys.D0 To Keys.D9
                    Return text & ChrW((keyData And Keys.KeyCode) - Keys.D0 + AscW("0"c))
                Case Keys.Delete
                    Return text & "Del"
                Case Keys.Insert
                    Return text & "Ins"
                Case Keys.Back
                    Return text & "Bksp"
            End Select
            Return text & (keyData And Keys.KeyCode).ToString()
        End Function

        ''' <summary>text without its access key marks ("&&" stays as one "&"); key: index of the access key, or -1.</summary>
        Private Shared Function PlainText(ByVal text As String, ByRef key As Integer) As String
            Dim sb As New System.Text.StringBuilder
            Dim i As Integer = 0
            key = -1
            Do While i < text.Length
                If text(i) = "&"c Then
                    i += 1
                    If i >= text.Length Then Exit Do
                    If text(i) <> "&"c AndAlso key < 0 Then key = sb.Length
                End If
                sb.Append(text(i))
                i += 1
            Loop
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Draws text with its access key underlined. The underline is drawn here, not by HotkeyPrefix.Show:
        ''' libgdiplus draws that underline only at some sub-pixel positions of the text.
        ''' </summary>
        Private Sub DrawText(ByVal g As Graphics, ByVal text As String, ByVal brush As Brush, ByVal rect As RectangleF, ByVal sf As StringFormat)
            Dim key As Integer
            Dim plain As String = PlainText(text, key)
            g.DrawString(plain, MenuFont, brush, rect, sf)
            If key < 0 Then Return
            sf.SetMeasurableCharacterRanges(New CharacterRange() {New CharacterRange(key, 1)})
            Dim bounds As RectangleF = g.MeasureCharacterRanges(plain, MenuFont, rect, sf)(0).GetBounds(g)
            Dim pen As New Pen(brush)
            g.DrawLine(pen, bounds.Left, bounds.Bottom - 1, bounds.Right - 1, bounds.Bottom - 1)
            pen.Dispose()
        End Sub

        Private Sub item_MeasureItem(ByVal sender As Object, ByVal e As MeasureItemEventArgs)
            Dim item As MenuItem = CType(sender, MenuItem)
            Dim sf As StringFormat = TextFormat()
            Dim key As Integer
            Dim textSize As SizeF = e.Graphics.MeasureString(PlainText(item.Text, key), MenuFont, New PointF(0, 0), sf)
            If IsBarItem(item) Then
                e.ItemWidth = CInt(Math.Ceiling(textSize.Width)) + 12
                e.ItemHeight = SystemInformation.MenuHeight
            ElseIf item.Text = "-" Then
                e.ItemWidth = ImageColumn
                e.ItemHeight = 7
            Else
                Dim width As Integer = ImageColumn + 4 + CInt(Math.Ceiling(textSize.Width)) + 20
                Dim keyText As String = ShortcutText(item)
                If keyText.Length > 0 Then width += CInt(Math.Ceiling(e.Graphics.MeasureString(keyText, MenuFont, New PointF(0, 0), sf).Width)) + 16
                e.ItemWidth = width
                e.ItemHeight = Math.Max(MenuFont.Height, ImageColumn - 8) + 6
            End If
            sf.Dispose()
        End Sub

        Private Sub item_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs)
            Dim item As MenuItem = CType(sender, MenuItem)
            ' Mono still draws a hidden item, over its neighbours.
            If Not item.Visible Then Return
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = e.Bounds
            Dim selected As Boolean = (e.State And (DrawItemState.Selected Or DrawItemState.HotLight)) <> 0
            Dim textColor As Color = SystemColors.MenuText
            Dim sf As StringFormat = TextFormat()

            If selected AndAlso item.Text <> "-" Then
                g.FillRectangle(SystemBrushes.Highlight, r)
                textColor = SystemColors.HighlightText
            Else
                g.FillRectangle(SystemBrushes.Menu, r)
            End If
            If Not item.Enabled Then textColor = SystemColors.GrayText
            Dim textBrush As Brush = SystemBrushes.FromSystemColor(textColor)

            If IsBarItem(item) Then
                sf.Alignment = StringAlignment.Center
                DrawText(g, item.Text, textBrush, r, sf)
                sf.Dispose()
                Return
            End If

            Dim col As Integer = ImageColumn
            If item.Text = "-" Then
                Dim y As Integer = r.Top + r.Height \ 2
                g.DrawLine(SystemPens.ControlDark, r.Left + col, y, r.Right - 2, y)
                g.DrawLine(SystemPens.ControlLightLight, r.Left + col, y + 1, r.Right - 2, y + 1)
                sf.Dispose()
                Return
            End If

            ' image column: the image, a check mark or a radio dot
            Dim box As New Rectangle(r.Left + 2, r.Top + 1, col - 4, r.Height - 2)
            Dim index As Integer = -1
            If mImageIndex.ContainsKey(item) Then index = CInt(mImageIndex(item))
            Dim hasImage As Boolean = mImageList IsNot Nothing AndAlso index >= 0 AndAlso index < mImageList.Images.Count
            If item.Checked Then
                If Not selected Then g.FillRectangle(SystemBrushes.ControlLightLight, box)
                g.DrawRectangle(SystemPens.ControlDark, box.Left, box.Top, box.Width - 1, box.Height - 1)
            End If
            If hasImage Then
                Dim size As Size = mImageList.ImageSize
                Dim x As Integer = box.Left + (box.Width - size.Width) \ 2
                Dim y As Integer = box.Top + (box.Height - size.Height) \ 2
                If item.Enabled Then
                    mImageList.Draw(g, x, y, index)
                Else
                    ControlPaint.DrawImageDisabled(g, mImageList.Images(index), x, y, SystemColors.Menu)
                End If
            ElseIf item.Checked Then
                Dim cx As Integer = box.Left + box.Width \ 2
                Dim cy As Integer = box.Top + box.Height \ 2
                If item.RadioCheck Then
                    g.FillEllipse(textBrush, cx - 3, cy - 3, 7, 7)
                Else
                    Dim markPen As New Pen(textColor, 2)
                    g.DrawLines(markPen, New Point() {New Point(cx - 4, cy), New Point(cx - 1, cy + 3), New Point(cx + 4, cy - 3)})
                    markPen.Dispose()
                End If
            End If

            ' text, shortcut at the right, arrow of a submenu (Mono draws none for an owner-drawn item)
            Dim textRect As New RectangleF(r.Left + col + 4, r.Top, r.Width - col - 24, r.Height)
            DrawText(g, item.Text, textBrush, textRect, sf)
            Dim keyText As String = ShortcutText(item)
            If keyText.Length > 0 Then
                sf.Alignment = StringAlignment.Far
                g.DrawString(keyText, MenuFont, textBrush, textRect, sf)
            End If
            If item.IsParent Then
                Dim ax As Integer = r.Right - 12
                Dim ay As Integer = r.Top + r.Height \ 2
                g.FillPolygon(textBrush, New Point() {New Point(ax, ay - 4), New Point(ax + 4, ay), New Point(ax, ay + 4)})
            End If
            sf.Dispose()
        End Sub

    End Class

End Namespace
