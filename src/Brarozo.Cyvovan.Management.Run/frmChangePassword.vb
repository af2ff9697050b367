''' <summary>
''' A dialog for changing the password: the current password is read once at construction into
''' sPWord, and OK checks the typed existing password against it, requires the new and confirmation
''' entries to match, then saves through WritePassword.
''' </summary>
Public Class frmChangePassword
    Dim sPWord As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        sPWord = GetPassword()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' String <> is an exact, case-sensitive comparison against the value cached at
        ' construction.
        If txtExistingPass.Text <> sPWord Then
            MessageBox.Show("The existing password is incorrect.", "Password Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtExistingPass.Clear()
            txtNewPass.Clear()
            txtConfirmNewPass.Clear()
            txtExistingPass.Focus()
        ElseIf txtNewPass.Text <> txtConfirmNewPass.Text Then
            MessageBox.Show("The passwords are different, please re-enter and try again.", "Password Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtExistingPass.Clear()
            txtNewPass.Clear()
            txtConfirmNewPass.Clear()
            txtExistingPass.Focus()
        Else
            ' On success the form closes. On failure it stays open with the entries kept so the
            ' user can retry.
            If WritePassword(txtNewPass.Text) Then
                MessageBox.Show("The password has been successfully changed.", "Alter Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                MessageBox.Show("The password could not be changed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

End Class
