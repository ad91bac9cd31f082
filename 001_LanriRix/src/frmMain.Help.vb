' Shows a message box with the version text when the help menu item or the help toolbar button is
' clicked.
Imports System.Drawing.Printing
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click

    End Sub

    ''' <summary>
    ''' The Handles clause lists both controls, so either click opens the same version dialog.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click, HelpToolStripButton.Click
        MessageBox.Show("Version: " & Version, "Version", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub lblTitle1_Click(sender As Object, e As EventArgs) Handles lblTitle1.Click

    End Sub

End Class
