' Gates start-up behind a password. The constructor loads the expected password once through
' GetPassword, and btnLogin_Click compares each entry against it. Wrong entries are counted across
' attempts, and the fourth one ends the process. Cancel asks for confirmation and then ends the
' process too. Pressing Enter in the password box runs the same login handler.
Option Explicit On 

Imports System.io
Public Class frmStartup
    Inherits System.Windows.Forms.Form

    Dim sPWord As String
    ''' <summary>
    ''' Count of failed attempts. It starts at zero and nothing resets it, so it keeps growing
    ''' across retries.
    ''' </summary>
    Dim iPWCount As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent()
        sPWord = GetPassword()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim sAppInitialised As String
        Dim clsAssembly As New AssemblyInfo
        Dim intRes As DialogResult

        sAppInitialised = "Are you sure you want to quit " & clsAssembly.Product & "?"
        intRes = MessageBox.Show(sAppInitialised, clsAssembly.Product, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If intRes <> DialogResult.Yes Then
            txtPWord.Focus()
            ' Setting None keeps the dialog open after the user declines to quit.
            Me.DialogResult = DialogResult.None
        Else
            End
        End If
    End Sub

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim clsAssembly As New AssemblyInfo

        If txtPWord.Text <> sPWord Then
            iPWCount = iPWCount + 1

            ' After failures one, two and three the count is below 4, so the user may retry; the
            ' fourth failure shuts down.
            If iPWCount < 4 Then
                MessageBox.Show("Invalid Password.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtPWord.Text = ""
                txtPWord.Focus()
                Exit Sub

            Else
                MessageBox.Show(clsAssembly.Product & " is closing down.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Application.Exit()
                ' Under Mono, Exit does not stop Main's next ShowDialog (frmMain), as the quit
                ' message did on Windows; End stops the process, as Cancel does.
                End
            End If

        End If

        ' Reached only when the entry matches.
        Me.Close()

    End Sub

    Private Sub txtPWord_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPWord.KeyDown

        If e.KeyValue = Keys.Enter Then
            btnLogin_Click(sender, e)
        End If

        If e.KeyValue = Keys.F4 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPWord_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPWord.TextChanged

    End Sub
End Class
