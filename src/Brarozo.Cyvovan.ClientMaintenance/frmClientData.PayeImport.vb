' Imports PAYE business data into the client data set and keeps P11D licences in step with it. The
' get handler checks the package limit, imports, refills ClientData, takes a licence for the new
' business, then reloads the business list and tree. The refresh handler updates PAYE data and
' licences the current client if it holds none. The title box sets the gender radio buttons, and
' closing hands back licences held by unsaved rows.
Imports Brarozo.Cyvovan.CCentralLicences

Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form

#Region "Local Fields"

#End Region

#Region "Importing PAYE business"
    Private Sub btnGetPAYEdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetPAYEdata.Click
        Dim clsImport As objImport = New objImport
        Dim L As CLicencing = New CLicencing(3)
        ' Nothing is imported once no licences remain; for example, a PackageLimit1 of 5 with 5
        ' used gives 0, so only the error message appears.
        If L.PackageLimit1 - L.Used <= 0 Then
            MessageBox.Show("Unable to register business for P11D, you have reached your package limit." & Environment.NewLine & Environment.NewLine & "To add further businesses please contact BRAROZO Sales:" & Environment.NewLine & Environment.NewLine & "Businesses" & Environment.NewLine & BRAROZO_SALES_BUSINESS & Environment.NewLine & Environment.NewLine & "Accountants" & Environment.NewLine & BRAROZO_SALES_ACCOUNTANT, "Package Limit Reached", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            clsImport.ImportPAYEMASTERInfo(Me.OleDbConnection)

            ' Fill returns a row count, and a nonzero count reads as True, so the follow-up steps
            ' run only when at least one row came back.
            If daClientData.Fill(DsClientData1.ClientData) Then
                ' The id comes from the import rather than the binding, so the licence goes to the
                ' business just imported.
                m_ClientID = clsImport.NewBusinessId

                ' A failed take only warns; the imported business stays in the data.
                If L.TakeLicence(m_ClientID) = False Then
                    MsgBox("Failed to register client for P11D", MsgBoxStyle.Exclamation, "Registration")
                End If

                ' refresh the business list incase the business isn't alreay loaded
                LoadBusinesses()

                ' The tree is rebuilt from the refilled table after the business list, then its
                ' first node is selected.
                tvClient.LoadTreeView(Me, DsClientData1.ClientData)

                tvClient.SelectFirstNode()

            End If
        End If
    End Sub

    Private Sub btnRefreshPAYEdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshPAYEdata.Click

        Dim clsImport As objImport = New objImport

        Dim L As CLicencing = New CLicencing(3)
        clsImport.UpdatePAYEMasterData(Me.OleDbConnection)

        If daClientData.Fill(DsClientData1.ClientData) Then

            'BUG FIX 09/04/2010 - Check that the licences are valid after updating
            m_ClientID = CType(Me.BindingContext(DsClientData1, "ClientData").Current.item("ClientId"), Integer)
            ' Only the client at the binding's current position is checked, and here the result of
            ' TakeLicence is ignored.
            If L.IsRegistered(m_ClientID) = False Then
                L.TakeLicence(m_ClientID)
            End If

            'End BUG FIX
            ' refresh the business list incase the business isn't alreay loaded
            LoadBusinesses()

            tvClient.LoadTreeView(Me, DsClientData1.ClientData)

            tvClient.SelectFirstNode()

        End If

    End Sub

#End Region

#Region "Validation"
    Private Sub txtTitle_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.Leave
        Dim txtTitle As TextBox = CType(sender, TextBox)
        ' Matching is case-insensitive through ToUpper; any other title, including an empty one,
        ' clears both buttons.
        Select Case txtTitle.Text.ToUpper
            Case "MR"
                CType(radioMale, RadioButton).Checked = True

            Case "MRS", "MS", "MISS"
                CType(radioFemale, RadioButton).Checked = True

            Case Else
                CType(radioMale, RadioButton).Checked = False
                CType(radioFemale, RadioButton).Checked = False

        End Select

    End Sub

#End Region

    Private Sub frmClientData_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A new business never saved gives back the licence NewClient took for it (an added
        ' employee holds none), as RemoveCurrentClient does for a deleted client.
        For Each rowClient As DataRow In DsClientData1.ClientData.Select("", "", DataViewRowState.Added)
            ' Each row uses package 3, the same package the import handlers take from.
            Call New CLicencing(3).GiveLicence(rowClient("ClientId"))
        Next
    End Sub

    Private Sub tabPersonal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPersonal.Click

    End Sub

End Class
