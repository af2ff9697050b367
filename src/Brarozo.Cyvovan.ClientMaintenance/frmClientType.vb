''' <summary>
''' Dialog for picking a client type from a list view. Double-clicking an item sets DialogResult to
''' OK before closing. The Accept and Cancel handlers only call Close, so in this code only the
''' double-click path sets a result explicitly.
''' </summary>
Public Class frmClientType
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub lvClientType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvClientType.DoubleClick
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
