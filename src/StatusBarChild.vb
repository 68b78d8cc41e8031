' Hosts a control inside one panel of a status bar and sizes it to that panel. The constructor
' reparents the object onto the status bar, sizes it with Resize, then shows it. The child does
' not follow later layout changes by itself, so Resize has to be called again after them.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Friend Class StatusBarChild

    ''' <summary>
    ''' Late bound, so any object with Parent, Left, Top, Width, Height and Visible members can be
    ''' hosted.
    ''' </summary>
    Public ChildObject As Object
    Public StatusBar As StatusBar
    Public Panel As Short
    Public Margin As Integer

    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByRef lParam As RECT) As Long
    Public Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure
    Public Const WM_USER As Long = 1024
    Public Const SB_GETRECT As Long = WM_USER + 10

    Public Sub New(ByRef obj As Object, ByRef sb As StatusBar, Optional ByRef intPanelNumber As Short = 0, Optional ByVal intMargin As Integer = 2)
        ChildObject = obj
        StatusBar = sb
        Panel = intPanelNumber
        Margin = intMargin
        ' The parent is set before Resize so that the panel rectangle and the child's Left and Top
        ' share the status bar's client coordinates.
        ChildObject.Parent = StatusBar
        Resize()
        ChildObject.Visible = True
    End Sub

    Public Sub Resize()

        Dim RC As RECT
        SendMessage(StatusBar.Handle.ToInt32, SB_GETRECT, Panel, RC)
        With ChildObject
            .Left = RC.Left + Margin
            .Top = RC.Top + Margin
            ' The margin is taken off every side, so a panel rectangle of 100,2 to 250,22 with
            ' margin 2 gives Left 102, Top 4, Width 146 and Height 16.
            .Height = RC.Bottom - RC.Top - 2 * Margin
            .Width = RC.Right - RC.Left - 2 * Margin
        End With
    End Sub

End Class
