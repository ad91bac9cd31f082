Imports System.Drawing.Printing
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click

    End Sub

    ''' <summary>
    ''' Handles both the menu item and the toolbar button, so either one shows the same version
    ''' message.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click, HelpToolStripButton.Click
        MessageBox.Show("Version: " & Version, "Version", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub lblTitle1_Click(sender As Object, e As EventArgs) Handles lblTitle1.Click

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
