Public Class FormError
    'Error Form - Loads up an error form showing the user the system has crashed and key information about the problem
    Private Sub CloseErrocmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseErrocmd.Click

        ' Nothing needs saving because the details box is read-only.
        Me.Close()
    End Sub
End Class
