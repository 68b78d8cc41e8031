Public Class frmScanOptions

    Private mCanceled As Boolean = False
    ''' <summary>
    ''' Returns True when canceled, by Cancel or by the window's close box. The flag is reset each
    ''' call so the form can be shown again.
    ''' </summary>
    Public Function showDialog() As Boolean
        mCanceled = False
        If MyBase.ShowDialog() <> DialogResult.OK Then mCanceled = True
        Return mCanceled
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        mCanceled = True
        Me.Hide()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' A result, not just Hide, ends the modal ShowDialog: under Mono a dialog only hidden leaves
        ' the windows it disabled (the project window among them) disabled.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
