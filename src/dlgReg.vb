''' <summary>
''' The unlock dialog: a user name and an unlock key. The rule that makes a key valid is not part
''' of this program, so every key is refused and nothing is written.
''' </summary>
Public Class dlgReg
    ''' <summary>The key for the registration values (frmReg.EncryptU and DecryptU).</summary>
    Public skey As Encryption.Data = New Encryption.Data("U#9k!Q2$")

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        MessageBox.Show("The user name and unlock key are not valid.", "Unlock Program", MessageBoxButtons.OK, MessageBoxIcon.Error)
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
