Public Class frmAbout

    ''' <summary>
    ''' The version is this assembly's own, so it is the program's whoever started it.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & GetType(frmAbout).Assembly.GetName().Version.ToString()
    End Sub

End Class
