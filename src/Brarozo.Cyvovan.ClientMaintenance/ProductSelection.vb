' A product-choice dialog: clicking any product radio button stores the Products value held in
' that button's Tag and enables OK, and ProductSelected reports that value after the form closes,
' reset to 0 when the dialog ends with Cancel.
Option Explicit On 

Imports Brarozo.Cyvovan.Common

Partial Public Class ProductSelection
    Inherits System.Windows.Forms.Form


    Private bProductSelected As Brarozo.Cyvovan.Common.Common.Products = 0

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub btnClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        Me.Close()
    End Sub

    Private Sub Multiple_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles RadioHR.Click, _
        RadioPAYE.Click, _
        RadioEarnie.Click, _
        RadioIPB.Click, _
        RadioIPP.Click, _
        RadioBureau.Click

        Me.btnOK.Enabled = True
        ' Each radio button's Tag must hold a value convertible to Products, otherwise CType
        ' throws here.
        bProductSelected = CType(sender.tag, Common.Common.Products)


    End Sub

    ''' <summary>
    ''' Returns 0 when no radio button was clicked or when the dialog was cancelled.
    ''' </summary>
    Public ReadOnly Property ProductSelected()
        Get
            Return Me.bProductSelected
        End Get
    End Property

    Private Sub ProductSelection_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            ' Runs during Closing, after btnClick calls Close, so a cancelled dialog never reports
            ' an earlier choice.
            Me.bProductSelected = 0
        End If
    End Sub
End Class
