Imports Brarozo.Cyvovan.Common

''' <summary>
''' Adds, edits or deletes one row of the Cars table. frmMain opens it with ShowForm: a CarsId of
''' -1 adds a car to the business OwnerId; any other id edits that car, or deletes it (with its
''' allocations) when bDelete is True.
''' </summary>
Public Class frmCars
    Private cCars As CarsCollection
    Private cCar As Car
    Private m_bDelete As Boolean
    Private sProviderCars As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        sProviderCars = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Globals.DataPath & "P11d.mdb"
    End Sub

    Public Sub ShowForm(ByVal CarsId As Integer, ByVal OwnerId As Integer, ByVal bDelete As Boolean)
        m_bDelete = bDelete
        ' An owner of -1 loads every business's cars, so an edit finds the car wherever it is.
        cCars = New CarsCollection(sProviderCars, If(OwnerId = -1, 0, OwnerId))
        If CarsId = -1 Then
            cCar = New Car
            cCar.BusinessId = OwnerId
            cboFuelType.SelectedIndex = 0
        Else
            cCar = cCars.GetCar(CarsId)
            If cCar Is Nothing Then
                MsgBox("The car was not found.")
                Return
            End If
            txtRegNo.Text = cCar.RegNo
            txtMake.Text = cCar.Make
            txtModel.Text = cCar.Model
            If cCar.DateFirstRegistered <> "" Then dtpFirstRegistered.Text = CDate(cCar.DateFirstRegistered)
            txtPriceNew.Text = cCar.PriceNew
            txtPriceAccessories.Text = cCar.PriceAccessories
            txtEngineSize.Text = cCar.EngineSize
            cboFuelType.SelectedItem = cCar.FuelType
            txtCO2.Text = cCar.CO2Emmission
        End If
        If bDelete Then
            btnSave.Text = "&Delete"
            For Each ctl As Control In Controls
                If Not TypeOf ctl Is Button Then ctl.Enabled = False
            Next
        End If
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' A car needs a registration number, a date first registered and a fuel type; the figures
    ''' must be numbers. Shows what is missing and returns False.
    ''' </summary>
    Private Function CanSave() As Boolean
        If txtRegNo.Text.Trim = "" Then
            MsgBox("Please enter the registration number.")
        ElseIf Not IsDate(dtpFirstRegistered.Text) Then
            MsgBox("Please enter the date the car was first registered.")
        ElseIf cboFuelType.SelectedIndex = -1 Then
            MsgBox("Please select the fuel type.")
        ElseIf Not (IsNumeric(txtPriceNew.Text) And IsNumeric(txtPriceAccessories.Text) And IsNumeric(txtEngineSize.Text) And IsNumeric(txtCO2.Text)) Then
            MsgBox("Please enter the prices, engine size and CO2 emissions as numbers.")
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub Save()
        cCar.RegNo = txtRegNo.Text.Trim
        cCar.Make = txtMake.Text
        cCar.Model = txtModel.Text
        cCar.DateFirstRegistered = dtpFirstRegistered.Text
        cCar.PriceNew = CDec(txtPriceNew.Text)
        cCar.PriceAccessories = CDec(txtPriceAccessories.Text)
        cCar.EngineSize = CInt(txtEngineSize.Text)
        cCar.FuelType = cboFuelType.SelectedItem
        cCar.CO2Emmission = CInt(txtCO2.Text)
        ' A new car keeps CarsId 0, so SaveCars inserts it and the database numbers it.
        If cCar.CarsId = 0 Then cCars.Add(cCar)
        cCars.SaveCars()
    End Sub

    Private Sub Delete()
        If MessageBox.Show("Delete car registration: " & cCar.RegNo & " and its allocations?", "Cars", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim cn As New OleDb.OleDbConnection(sProviderCars)
            cn.Open()
            Try
                For Each sSql As String In New String() {"DELETE FROM ClientCars WHERE CarsId = ?", "DELETE FROM Cars WHERE CarsId = ?"}
                    Dim cmd As New OleDb.OleDbCommand(sSql, cn)
                    cmd.Parameters.AddWithValue("CarsId", cCar.CarsId)
                    cmd.ExecuteNonQuery()
                Next
            Finally
                cn.Close()
            End Try
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If m_bDelete Then
                Delete()
            ElseIf CanSave() Then
                Save()
            Else
                Return
            End If
            Me.Close()
        Catch oEx As Exception
            MsgBox(oEx.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
