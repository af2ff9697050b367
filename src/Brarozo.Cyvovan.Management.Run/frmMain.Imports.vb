Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Accommodation

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

End Class
