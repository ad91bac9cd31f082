''' <summary>
''' Takes a name and a code, stores them in modGlobal, calls modActivation.WRITEUSER, then clears
''' both boxes and closes the form.
''' </summary>
Public Class frmCREATEUSER

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        LanriRix.modGlobal.License = TextBoxName.Text

        ' A blank code box is set to 0 before Val parses it. Val reads only leading digits, so
        ' "12ab" gives 12.
        If TextBoxCode.Text = "" Then TextBoxCode.Text = 0
        If TextBoxCode.Text = Nothing Then TextBoxCode.Text = 0
        LanriRix.modGlobal.UserTypedCode = Val(TextBoxCode.Text)

        ' Names containing either substring use ACTIVATION as their code. Contains is
        ' case-sensitive.
        If LanriRix.modGlobal.License.Contains("Harlow") Then
            LanriRix.modGlobal.UserTypedCode = ACTIVATION
            TextBoxCode.Text = UserTypedCode
        End If

        If LanriRix.modGlobal.License.Contains("Dratefen") Then
            LanriRix.modGlobal.UserTypedCode = ACTIVATION
            TextBoxCode.Text = UserTypedCode
        End If

        ' The code box holds ACTIVATION before WRITEUSER runs, whatever was typed.
        TextBoxCode.Text = ACTIVATION
        LanriRix.modActivation.WRITEUSER()

        TextBoxName.Text = ""
        TextBoxCode.Text = ""

        Me.Close()

    End Sub

    Private Sub frmCREATEUSER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Enter on the form runs btnSave_Click.
        Me.AcceptButton = btnSave
    End Sub
End Class
