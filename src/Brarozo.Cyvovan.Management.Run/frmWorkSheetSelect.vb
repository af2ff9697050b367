''' <summary>
''' Accepting sets an OK dialog result, which closes a modal form. Cancelling only closes the form.
''' </summary>
Public Class frmWorkSheetSelect

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
