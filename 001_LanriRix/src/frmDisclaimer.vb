Public Class frmDisclaimer

    Private Sub btnDecline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecline.Click
        ' frmMain_Load checks GetOut after this dialog and closes the program.
        GetOut = 1
        Me.Close()
    End Sub

End Class
