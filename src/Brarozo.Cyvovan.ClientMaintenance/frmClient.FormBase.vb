Option Strict Off
Option Explicit On 

Imports System.Data.OleDb
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Controls.Extended
Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.CCentralLicences


Partial Public Class frmClient
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

End Class
