Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Utilities

Imports Brarozo.Cyvovan.CCentralLicences


Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
