''' <summary>
''' The grid shows the clientsVans data member and is read-only.
''' </summary>
Public Class frmVans
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
