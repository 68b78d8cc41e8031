Public Class frmOptions

    ''' <summary>
    ''' The tab the dialog opens on, in the order of TabControl1's pages.
    ''' </summary>
    Public Enum OptionTabs
        DefaultTab
    End Enum

    Public Overloads Function showDialog(ByVal owner As IWin32Window, ByVal tab As OptionTabs) As DialogResult
        TabControl1.SelectedIndex = tab
        Return MyBase.ShowDialog(owner)
    End Function

    ''' <summary>
    ''' The controls show the proxy in use each time the dialog opens.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If proxyManager.proxy Is Nothing Then
            rbNoProxy.Checked = True
        Else
            rbProxy.Checked = True
            txtProxyAddress.Text = proxyManager.proxy.Address.Host
            upProxyPort.Value = proxyManager.proxy.Address.Port
        End If
    End Sub

    ''' <summary>
    ''' An address that makes no URI is reported and the dialog stays open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If rbProxy.Checked Then
                proxyManager.proxy = New System.Net.WebProxy(txtProxyAddress.Text, CInt(upProxyPort.Value))
            Else
                proxyManager.proxy = Nothing
            End If
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

End Class
