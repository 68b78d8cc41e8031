''' <summary>
''' The proxy that downloads and HTTP requests go through, set in frmOptions; Nothing means none.
''' It holds for the session only.
''' </summary>
Public Class proxyManager
    Public Shared proxy As System.Net.WebProxy
End Class
