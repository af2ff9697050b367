''' <summary>
''' Dialog that asks for a department name. On load the text box is enabled and given focus. Accept
''' rejects only an exact empty string, so spaces pass. On rejection it shows a warning, puts focus
''' back in the box, and sets DialogResult to None, which keeps a modal dialog open. Otherwise the
''' dialog closes.
''' </summary>
Public Class frmDepartmentName
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        If txtDepartment.Text = "" Then
            MessageBox.Show("Please enter a department name!", "Departments", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtDepartment.Focus()
            DialogResult = Windows.Forms.DialogResult.None
        Else
            Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub frmDepartmentName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDepartment.Enabled = True
        txtDepartment.Focus()
    End Sub
End Class
