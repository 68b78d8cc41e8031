' Compile surface: placeholders that let the whole program build until each part is written.
' Each block is deleted when its real class lands; the file goes when it is empty.

' ==== placeholder: Browsers (issue 6) ====
Namespace Browsers
    Public Class ShellsManager
        Public Shared lvShells As ListView
        Public Shared popupHandler As AxSHDocVw.AxWebBrowser
        Public Shared stopPopups As Boolean
        Public Shared Sub refresh()
        End Sub
        Public Shared Sub newShell()
        End Sub
        Public Shared Sub newShell(ByVal url As String)
        End Sub
    End Class
    Public Class ShellListener
        Public ie As SHDocVw.InternetExplorer
        Public Sub quit()
        End Sub
        Public Sub toggleWebSpyMode()
        End Sub
        Public Sub display()
        End Sub
    End Class
    Public Class Popup
        Public Enum eStates
            stopped
            opened
        End Enum
        Public timestamp As Date
        Public URL As String
        Public id As Integer
        Public state As eStates
        Public stateText As String
        Public stateChanged As Boolean
        Public Sub open()
        End Sub
    End Class
End Namespace
' ==== end placeholder: Browsers ====

' ==== placeholder: inspectors (issue 7) ====
Public Class frmInternetExplorer
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer)
    End Sub
End Class
Public Class frmHtmlDocument
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer)
    End Sub
End Class
Public Class frmHtmlWindow
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal w As mshtml.HTMLWindow2)
    End Sub
End Class
Public Class frmHtmlLocation
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal l As mshtml.HTMLLocation)
    End Sub
End Class
' ==== end placeholder: inspectors ====

' ==== placeholder: frmProcess, frmAbout, frmOptions, proxyManager (issues 9 and 5) ====
Public Class frmProcess
    Inherits Form
    Public Overloads Sub show(ByVal p As System.Diagnostics.Process)
    End Sub
End Class
Public Class frmAbout
    Inherits Form
End Class
Public Class frmOptions
    Inherits Form
    Public Enum OptionTabs
        DefaultTab
    End Enum
    Public Overloads Function showDialog(ByVal owner As IWin32Window, ByVal tab As OptionTabs) As DialogResult
    End Function
End Class
Public Class proxyManager
    Public Shared proxy As System.Net.IWebProxy
End Class
' ==== end placeholder: frmProcess, frmAbout, frmOptions, proxyManager ====

' ==== placeholder: frmWebRequest (issue 10) ====
Public Class frmWebRequest
    Inherits Form
    Friend txtURL As New TextBox
    Public Overloads Sub show(ByVal url As String)
    End Sub
End Class
' ==== end placeholder: frmWebRequest ====
