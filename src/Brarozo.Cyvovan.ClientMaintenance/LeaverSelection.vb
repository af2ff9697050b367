' Lets the user choose one EmployeeStatus filter and hands it back through SelectionMade. The
' caller must set ScreenMode before the form loads, because Load reads it to disable the two
' leaver options for EmployeeSelfService. Each radio click stores the status held in that button's
' Tag, and closing with a Cancel result replaces the choice with None.
Option Strict Off
Option Explicit On 
Public Class LeaverSelection
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        Me.Close()

    End Sub

    Private lScreenMode As Common.Common.Products
    ''' <summary>
    ''' Stays Current if the user closes without clicking any radio button.
    ''' </summary>
    Private lSelectionMade As Common.Common.EmployeeStatus = Common.Common.EmployeeStatus.Current

    Private Sub LeaverSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lScreenMode = Common.Common.Products.EmployeeSelfService Then
            Me.RadioLeaverThisPeriod.Enabled = False
            Me.RadioLeaverThisYear.Enabled = False
        Else
            Me.RadioLeaverThisPeriod.Enabled = True
            Me.RadioLeaverThisYear.Enabled = True
        End If

    End Sub

    Public ReadOnly Property SelectionMade() As Object
        Get
            SelectionMade = lSelectionMade
        End Get
    End Property

    Public WriteOnly Property ScreenMode() As Object
        Set(ByVal Value As Object)
            lScreenMode = Value
        End Set
    End Property

    Private Sub LeaverSelection_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' None tells callers no choice was made.
        If Me.DialogResult = DialogResult.Cancel Then
            lSelectionMade = Common.Common.EmployeeStatus.None
        End If

    End Sub

    Private Sub RadioCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioAll.Click, RadioCurrent.Click, RadioLeaverThisPeriod.Click, RadioLeaverThisYear.Click
        ' Tag is read through late binding under Option Strict Off, and the conversion fails at
        ' run time if a Tag cannot become an EmployeeStatus.
        lSelectionMade = CType(sender.tag, Common.Common.EmployeeStatus)

    End Sub

End Class
