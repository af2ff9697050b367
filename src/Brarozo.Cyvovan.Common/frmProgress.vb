Public Class frmProgress

    Public bCancel As Boolean = False

    Public Event Cancelled()

    Public Delegate Sub ProgressBarCallback(ByVal ProgressBar As System.Windows.Forms.ProgressBar, ByVal Label As System.Windows.Forms.Label)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private CallbackForWork As ProgressBarCallback

    Public Sub ShowProgressBarWithCallback(ByVal OwnerForm As Form, ByVal Callback As ProgressBarCallback)
        If Not OwnerForm Is Nothing Then
            Me.Owner = OwnerForm
            Me.CenterToParent()
        End If

        CallbackForWork = Callback
        ' BeginInvoke needs the window handle: .NET's CenterToParent makes it, Mono's does not.
        If Not IsHandleCreated Then CreateHandle()
        ' Queued so StartWork runs only after ShowDialog's modal loop has started.
        BeginInvoke(New MethodInvoker(AddressOf StartWork))
        ShowDialog()
    End Sub

    Private Sub StartWork()
        Refresh()
        ' The job runs on the UI thread, so the window repaints only when the job refreshes or
        ' pumps messages.
        CallbackForWork.Invoke(Me.progEmployees, Me.labelEmployee)
        ' Disposing closes the dialog, which lets ShowDialog return. Mono's modal loop re-enables
        ' the owner only for a dialog closed first, so it is closed, then disposed.
        Close()
        Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent Cancelled()
    End Sub
End Class
