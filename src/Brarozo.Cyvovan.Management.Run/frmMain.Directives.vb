#Region "Directives"

Imports Brarozo.Cyvovan
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Cars.clsCars
Imports Brarozo.Cyvovan.Loans
Imports Brarozo.Cyvovan.Loans.clsLoans
Imports Brarozo.Cyvovan.Company
Imports Brarozo.Cyvovan.Company.clsCompany
Imports Brarozo.Cyvovan.Reports
Imports Brarozo.Cyvovan.Reports.ReportGlobals
Imports Brarozo.Cyvovan.Reports.clsPrintPDF
Imports Brarozo.Cyvovan.Employees
Imports Brarozo.Cyvovan.Employees.clsEmployees
Imports Brarozo.Cyvovan.MileageAllowance
Imports Brarozo.Cyvovan.MileageAllowance.clsMileageAllowance
Imports Brarozo.Cyvovan.Accommodation.clsAccommodation
Imports Brarozo.Cyvovan.Relocation
Imports Brarozo.Cyvovan.Tasks
Imports Brarozo.Cyvovan.Tasks.clsTasks
Imports Brarozo.Cyvovan.RentARoom
Imports Brarozo.Cyvovan.Management
Imports Brarozo.Cyvovan.ContactInformation
Imports Brarozo.Cyvovan.Scotland
Imports Brarozo.Cyvovan.Payroll
Imports Brarozo.Cyvovan.WhatNext
Imports VB = Microsoft.VisualBasic
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Resources

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

End Class
