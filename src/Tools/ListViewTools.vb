' Copies the text of the selected ListView items to the clipboard, one item per line; with nothing
' selected the clipboard is left untouched.
Imports System
Imports System.Text
Imports Microsoft.Win32
Imports mshtml

Namespace Tools
Public Class ListViewTools

    Public Shared Sub copySelectedItemsToClipboard(ByVal source As System.Windows.Forms.ListView)
        Dim lvi As System.Windows.Forms.ListViewItem
        Dim i As Integer
        Dim s As StringBuilder
        If source.SelectedItems.Count > 0 Then
            i = 0
            s = New StringBuilder
            For Each lvi In source.SelectedItems
                ' A separator goes only between items, so three items give a, CRLF, b, CRLF, c
                ' with no trailing line break.
                If i > 0 Then s.Append(vbCrLf)
                s.Append(lvi.Text)
                i = i + 1
            Next
            ' Passing True keeps the text on the clipboard after the application exits.
            System.Windows.Forms.Clipboard.SetDataObject(s.ToString, True)
        End If
    End Sub

End Class
End Namespace
