''' <summary>
''' Checks the typed user name and password against the single pair tied to the selected radio
''' button, so a correct pair with the wrong button still fails. On success it stores that button's
''' code, 1 to 6, in the shared tipoBusta, then opens frmMain and closes this form.
''' </summary>
Public Class frmLogin

    Private Sub btnEntra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntra.Click
        'controllo login...
        If txtUser.Text = "sueguard" And txtPass.Text = "PASSWORD_PLACEHOLDER_1" And rb118.Checked Then
        ElseIf txtUser.Text = "medicibase" And txtPass.Text = "PASSWORD_PLACEHOLDER_2" And rbMedici.Checked Then
        ElseIf txtUser.Text = "specialisti" And txtPass.Text = "PASSWORD_PLACEHOLDER_3" And rbSpecialisti.Checked Then
        ElseIf txtUser.Text = "veterinari" And txtPass.Text = "PASSWORD_PLACEHOLDER_4" And rbVeterinari.Checked Then
        ElseIf txtUser.Text = "mediciservizi" And txtPass.Text = "PASSWORD_PLACEHOLDER_5" And rbServizi.Checked Then
        ElseIf txtUser.Text = "suem118" And txtPass.Text = "PASSWORD_PLACEHOLDER_6" And rbSuem.Checked Then
        Else
            ' Shown when no branch matches; Exit Sub leaves tipoBusta unchanged and this form
            ' open.
            MessageBox.Show("Impossibile effettuare l'accesso! Controllare i dati inseriti...", "Errore Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'setto la variabile globale...
        If rb118.Checked Then
            ' Every successful branch above needs its button checked, so exactly one case here
            ' always assigns tipoBusta.
            tipoBusta = 1
        ElseIf rbMedici.Checked Then
            tipoBusta = 2
        ElseIf rbSpecialisti.Checked Then
            tipoBusta = 3
        ElseIf rbVeterinari.Checked Then
            tipoBusta = 4
        ElseIf rbServizi.Checked Then
            tipoBusta = 5
        ElseIf rbSuem.Checked Then
            tipoBusta = 6
        End If
        'tutto ok, carico il form...
        frmMain.Show()
        Me.Close()
    End Sub
End Class
