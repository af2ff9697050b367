' Builds report tables in P11d.mdb for one tax year: a P11d, P9d or P46Cars row per employee, an
' employer-level P11db summary, CarsReport rows for extra cars, and S198/S232 claim lists.
' GenerateP11db drives the batch path. It clears P11db and P11d, lets GetP11db call GenerateP11d
' for each qualifying client, then totals the P11d rows into one P11db row. GenerateP11d and
' GenerateP9D first have cReports regenerate worksheet tables such as WS1, WS2, WS4, WS5 and WS6,
' and only then read and aggregate those rows, so that order matters. Most members share the
' cnP11d field, opening it when it is not open and closing it when done, so later steps reopen it
' as needed.
Imports Brarozo.Cyvovan.Common

Public Class cP11d
    ''' <summary>
    ''' Connection to P11d.mdb shared by most members. Each opens it when its State is not Open and
    ''' closes it afterwards, so no member can count on it staying open between calls. ClearP11db
    ''' assigns a new connection object to this field, and every later member then works through
    ''' that new object.
    ''' </summary>
    Private cnP11d As OleDb.OleDbConnection
    ''' <summary>
    ''' Connection to CentralDb.mdb. Only GenerateS232Claim uses it, to read the employer's BusName
    ''' and PAYEReference from ClientData, and it is closed again straight after that read.
    ''' </summary>
    Private cnConn As OleDb.OleDbConnection
    ''' <summary>
    ''' Class-level DataSet that GenerateP46Cars fills through FillDataSet under the table name
    ''' "cars". GenerateP9D declares a local variable with the same name, so that method never
    ''' touches this field.
    ''' </summary>
    Private ds As DataSet
    ''' <summary>
    ''' Set by GenerateP11d to True when cReports reports more than two loans. GenerateP11d then
    ''' totals every loan into one figure and leaves the per-loan columns of the P11d row unset.
    ''' Callers read the flag through PrintWs4.
    ''' </summary>
    Private bPrintWs4 As Boolean = False
    ''' <summary>
    ''' Set by GenerateP11d when WS2 holds more than two cars, which is the case in which the third
    ''' and later cars are written as separate CarsReport rows. Callers read the flag through
    ''' PrintCarsReport.
    ''' </summary>
    Private bPrintCarsReport As Boolean = False
    Private sProviderP11d As String
    Private sProviderCentral As String
    ''' <summary>
    ''' These starting dates are always replaced in the constructor. The pair bounds the window,
    ''' both ends inclusive, in which GenerateP11d accepts a fuel-withdrawn date.
    ''' </summary>
    Private dtTaxYearStart As Date = #4/6/2002#
    Private dtTaxYearEnd As Date = #4/5/2003#
    ''' <summary>
    ''' Year given to the constructor. It drives the rate suffix, the record filters and most year
    ''' branches. GenerateP11d and GenerateP46Cars also take their own _TaxYear argument, which some
    ''' of their queries and checks use instead.
    ''' </summary>
    Private m_TaxYear As Integer
    ''' <summary>
    ''' Client table handed to GenerateP11db and kept here so GetP11db can loop over it, because
    ''' GetP11db's signature takes only the progress bar and the label.
    ''' </summary>
    Private dtP11Db As DataTable
    ''' <summary>
    ''' Cancel flag. ProgressBarCancel sets it, GetP11db checks it once per client, and
    ''' GenerateP11db resets it before each run.
    ''' </summary>
    Private bCancel As Boolean

    ''' <summary>
    ''' TaxYear has no type, so it arrives as an Object and is converted on assignment and in the
    ''' arithmetic. The year named is the one the period ends in: TaxYear 2010 gives a start of 6
    ''' April 2009 and an end of 5 April 2010. Both connections are only created here, not opened.
    ''' </summary>
    Public Sub New(ByVal TaxYear)
        Dim sDirectory As String = Globals.DataPath

        ' Both connection strings append the file name straight onto Globals.DataPath, so DataPath
        ' has to end with a path separator for the files to be found.
        sProviderP11d = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"
        sProviderCentral = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Globals.DataPath & "CentralDb.mdb;"
        cnP11d = New OleDb.OleDbConnection(sProviderP11d)
        cnConn = New OleDb.OleDbConnection(sProviderCentral)
        ds = New DataSet()

        m_TaxYear = TaxYear
        dtTaxYearStart = New Date(TaxYear - 1, 4, 6)
        dtTaxYearEnd = New Date(TaxYear, 4, 5)
    End Sub
    ''' <summary>
    ''' Rebuilds the employer summary row in P11db for ClientId. It clears P11db and P11d,
    ''' regenerates a P11d row for each qualifying employee through GetP11db, and sums the benefit
    ''' columns of every P11d row into a taxable total. It then applies the Class 1a rate from
    ''' TaxRates and any adjustments stored for the employer in NICAdjustments. dtClients must carry
    ''' ClientID, ClientType, Title, FirstName, Inital and SurName columns. Returns True only when
    ''' the new row was written back.
    ''' </summary>
    Public Function GenerateP11db(ByVal Parent As Form, ByVal ClientId As Integer, ByRef dtClients As DataTable, ByRef _TaxYear As Integer) As Boolean
        Dim bSuccess As Boolean
        Dim fNicRemoved As Double, sNicRemovedDesc As String
        Dim fNicAdded As Double, sNicAddedDesc As String
        Dim bAllPayments As Boolean, bConfirmEnclosed As Boolean
        Dim dbAdjRate As Double
        Dim dAdjRate As Double, dNicsPayableEnd As Double
        Dim sSql As String
        Dim oCommandBuilder As OleDb.OleDbCommandBuilder
        Dim drNewRow As DataRow
        Dim oDbCommand As OleDb.OleDbCommand
        Dim oDbReader As OleDb.OleDbDataReader
        Dim oDbReader2 As OleDb.OleDbDataReader
        Dim oAdapter As OleDb.OleDbDataAdapter
        Dim oAdapterRates As OleDb.OleDbDataAdapter
        Dim dsP11db As DataSet
        Dim fTaxableTotal As Double, fNicDueTaxpayer As Double, dNicDueAdj As Double, dAdjustTotal As Double
        Dim sCompanyName As String
        Dim sSentTo As String
        Dim dGeneratedOn As Date
        Dim bGenerated As Boolean
        Dim frmProg As frmProgress
        Dim oClient As ClientMaintenance.objClientMaintenance

        bSuccess = False
        dtP11Db = dtClients
        Dim sDirectory As String = Globals.DataPath
        Dim sProvider As String = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"
        ' create datasets and update/insert commands and tables
        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        Try
            dsP11db = New DataSet("dsP11db")

            oAdapter = New OleDb.OleDbDataAdapter("SELECT * from P11db", cnP11d)
            oCommandBuilder = New OleDb.OleDbCommandBuilder(oAdapter)
            ' FillSchema gives the P11db table its columns and key from the database without
            ' loading any rows. NewRow later produces a row shaped for the INSERT that the command
            ' builder generates.
            oAdapter.FillSchema(dsP11db, SchemaType.Source, "P11db")

            Dim sTaxYear As String
            ' Picks the TaxRates row name by year. Years up to 2003 read 'Class_1a_NIC', 2004 to
            ' 2011 read 'Class_1a_NIC_2004', and 2012 onward read 'Class_1a_NIC_2012'. For
            ' example, m_TaxYear 2011 selects the _2004 row.
            If m_TaxYear <= 2003 Then
                sTaxYear = ""
            ElseIf m_TaxYear <= 2011 Then
                sTaxYear = "_2004"
            Else
                sTaxYear = "_2012"
            End If
            oAdapterRates = New OleDb.OleDbDataAdapter("SELECT * FROM TaxRates WHERE TaxRate = 'Class_1a_NIC" + sTaxYear + "'", cnP11d)
            ' A schema failure is only reported. Fill still runs, and it creates the TaxRates
            ' table from the query result if the schema step left none.
            Try
                oAdapterRates.FillSchema(dsP11db, SchemaType.Source, "TaxRates")
            Catch ex As Exception
                MsgBox("FillSchema failed: " & ex.Message)
            End Try
            oAdapterRates.Fill(dsP11db, "TaxRates")
            ' now clear existing database
            Dim sSqlDelete As String = "DELETE FROM P11Db"
            ' P11db is emptied before the new summary row is added, so a successful call leaves
            ' just that row in it. ClearP11d then empties P11d, so the totals below see only rows
            ' regenerated during this run. ClearP11d also leaves cnP11d closed.
            Dim oCommand As New OleDb.OleDbCommand(sSqlDelete, cnP11d)
            oCommand.ExecuteNonQuery()
            ClearP11d()
        Catch ex As Exception
            MsgBox("Setting up P11db dataset failed: " & ex.Message)
        End Try

        ' With an empty client table no progress form is shown and P11d stays empty after the
        ' clear. The taxable total below is then zero.
        If dtP11Db.Rows.Count > 0 Then
            frmProg = New frmProgress()
            ' The Cancelled event sets bCancel through ProgressBarCancel. The flag is reset before
            ' the form starts, so a cancel left over from an earlier run does not stop this one.
            AddHandler frmProg.Cancelled, AddressOf ProgressBarCancel
            bCancel = False
            ' GetP11db is passed as the work routine. For each selected client it calls
            ' GenerateP11d with bMultiple True, which deletes and rewrites only that client's P11d
            ' row. The totals below read whatever P11d rows exist when they run.
            frmProg.ShowProgressBarWithCallback(Parent, AddressOf GetP11db)
        End If

        Try
            ' ClearP11d and GetP11db both leave cnP11d closed, so it is opened again here before
            ' the summary queries.
            If cnP11d.State <> ConnectionState.Open Then
                cnP11d.Open()
            End If
            Try
                ' Thirteen benefit columns are read from every P11d row, and the loop adds each
                ' non-null value to fTaxableTotal. For example, a row with AssetsTotal 100,
                ' TotalCashEquiv 250 and nulls elsewhere adds 350, and a second row with only
                ' VansFuelCharge 50 brings the total to 400.
                sSql = "SELECT " & _
                        " AssetsTotal, LivingAccommodationTotal, TotalCashEquiv," & _
                        " TotalFuelCashEquiv, VansCashEqiv, l1CashEquiv," & _
                        " l2CashEquiv, PrivateMedicalCashEquiv, QualifyingRelocation," & _
                        " ServicesSuppliedCashEquiv, AssetsDisposalCashEquiv," & _
                        " [1OtherItemsCashEquiv], VansFuelCharge FROM P11d"
                oDbCommand = New OleDb.OleDbCommand(sSql, cnP11d)
                oDbReader = oDbCommand.ExecuteReader
                While oDbReader.Read
                    ' find the sum of all of the values here
                    If Not oDbReader.Item("AssetsTotal") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("AssetsTotal")
                    End If
                    If Not oDbReader.Item("LivingAccommodationTotal") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("LivingAccommodationTotal")
                    End If
                    If Not oDbReader.Item("TotalCashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("TotalCashEquiv")
                    End If
                    If Not oDbReader.Item("TotalFuelCashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("TotalFuelCashEquiv")
                    End If
                    If Not oDbReader.Item("VansCashEqiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("VansCashEqiv")
                    End If
                    If Not oDbReader.Item("l1CashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("l1CashEquiv")
                    End If
                    If Not oDbReader.Item("l2CashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("l2CashEquiv")
                    End If
                    If Not oDbReader.Item("PrivateMedicalCashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("PrivateMedicalCashEquiv")
                    End If
                    If Not oDbReader.Item("QualifyingRelocation") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("QualifyingRelocation")
                    End If
                    If Not oDbReader.Item("ServicesSuppliedCashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("ServicesSuppliedCashEquiv")
                    End If
                    If Not oDbReader.Item("AssetsDisposalCashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("AssetsDisposalCashEquiv")
                    End If
                    If Not oDbReader.Item("1OtherItemsCashEquiv") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("1OtherItemsCashEquiv")
                    End If
                    If Not oDbReader.Item("VansFuelCharge") Is DBNull.Value Then
                        fTaxableTotal = fTaxableTotal + oDbReader.Item("VansFuelCharge")
                    End If
                End While
            Catch ex As Exception
                MsgBox("Getting P11d failed: " & ex.Message)
            Finally
                ' Close runs in Finally so the connection is free for the NICAdjustments reader
                ' that follows, since an OleDb connection serves one open reader at a time.
                oDbReader.Close()
            End Try
            ' find the ratable group
            If dsP11db.Tables("TaxRates").Rows(0)("Rate") IsNot Nothing Then
                ' Rate is stored as a percentage and divided by 100. A stored 10 gives dbAdjRate
                ' 0.1, and a taxable total of 2,000 then gives fNicDueTaxpayer 200. If TaxRates
                ' returned no row, Rows(0) throws and the outer Catch skips the rest of the
                ' calculation. The rate, the NIC due and the adjustment figures then stay zero,
                ' while fTaxableTotal keeps its sum.
                dbAdjRate = dsP11db.Tables("TaxRates").Rows(0)("Rate") / 100
            End If
            fNicDueTaxpayer = fTaxableTotal * dbAdjRate
            ' Check if NIC has been adjusted for specified client 
            Try
                If cnP11d.State <> ConnectionState.Open Then
                    cnP11d.Open()
                End If
                ' Reads the employer's saved settings and adjustments from NICAdjustments. Only
                ' the first matching row is used; with no row, every flag stays False and every
                ' amount stays zero.
                sSql = "SELECT " & _
                        "NoPayments, AllPayments, " & _
                        "AlreadySent, SentToIROffice, " & _
                        "SentOn, NICAdjustmentAddedDesc, " & _
                        "NICAdjustmentAddedAmount, NICAdjustmentRemovedDesc, " & _
                        "NICAdjustmentRemovedAmount, IRAddress" & _
                        " FROM NICAdjustments" & _
                        " WHERE ClientID = " & ClientId
                oDbCommand = New OleDb.OleDbCommand(sSql, cnP11d)
                oDbReader2 = oDbCommand.ExecuteReader
                If oDbReader2.Read Then
                    ' get data required from db
                    If oDbReader2.Item("IRAddress") IsNot Nothing Then
                        If oDbReader2.Item("IRAddress") IsNot DBNull.Value Then
                            sCompanyName = oDbReader2.Item("IRAddress")
                        End If
                    End If
                    If oDbReader2.Item("NoPayments") IsNot Nothing Then
                        bConfirmEnclosed = oDbReader2.Item("NoPayments")
                    End If
                    If oDbReader2.Item("AllPayments") IsNot Nothing Then
                        bAllPayments = oDbReader2.Item("AllPayments")
                    End If
                    If oDbReader2.Item("AlreadySent") IsNot Nothing Then
                        bGenerated = oDbReader2.Item("AlreadySent")
                        ' SentOn is only taken when AlreadySent is True. Otherwise dGeneratedOn
                        ' stays at the default Date, which the row-building step stores as a null
                        ' SentDate.
                        If bGenerated Then
                            If oDbReader2.Item("SentOn") IsNot DBNull.Value Then
                                dGeneratedOn = oDbReader2.Item("SentOn")
                            End If
                        End If
                    End If
                    If oDbReader2.Item("SentToIROffice") IsNot DBNull.Value Then
                        sSentTo = oDbReader2.Item("SentToIROffice")
                    End If
                    If oDbReader2.Item("NICAdjustmentAddedDesc") IsNot DBNull.Value Then
                        sNicAddedDesc = oDbReader2.Item("NICAdjustmentAddedDesc")
                    End If
                    If oDbReader2.Item("NICAdjustmentAddedAmount") IsNot DBNull.Value Then
                        fNicAdded = oDbReader2.Item("NICAdjustmentAddedAmount")
                    End If
                    If oDbReader2.Item("NICAdjustmentRemovedDesc") IsNot DBNull.Value Then
                        sNicRemovedDesc = oDbReader2.Item("NICAdjustmentRemovedDesc")
                    End If
                    If oDbReader2.Item("NICAdjustmentRemovedAmount") IsNot DBNull.Value Then
                        fNicRemoved = oDbReader2.Item("NICAdjustmentRemovedAmount")
                    End If
                End If

            Catch ex As Exception
                MsgBox("Getting NIC Adjustments failed: " & ex.Message)
            Finally
                oDbReader2.Close()
            End Try
            ' calculate the value 
            If fNicAdded > 0 Or fNicRemoved > 0 Then
                ' Any positive adjustment switches to the adjusted path and zeroes the plain NIC
                ' figure. For a taxable total of 1,000, 200 added, 50 removed and a rate of 0.1,
                ' dAdjustTotal is 1,150 and dNicsPayableEnd is 115. A negative amount on its own
                ' does not trigger this branch.
                dNicDueAdj = fTaxableTotal
                fNicDueTaxpayer = 0
                dAdjustTotal = dNicDueAdj + fNicAdded - fNicRemoved
                dAdjRate = dbAdjRate
                dNicsPayableEnd = dAdjustTotal * dAdjRate
            End If
        Catch ex As Exception
            MsgBox("Calculations for P11D(b) failed: " & ex.Message)
        End Try

        ' fill in P11db in dataset and update the P11d table
        Try
            ' Employer details come from the client maintenance object. The BusName read right
            ' after GetClientDetails replaces the employer name that call returned.
            oClient = New ClientMaintenance.objClientMaintenance
            Dim sCoPayeRef As String, sCoAccountRef As String, sEmpNINo As String
            Dim sEmployersName As String, sDateOfBirth As String, sGender As String
            oClient.GetClientDetails(ClientId, sEmployersName, sCoAccountRef, sCoPayeRef, sEmpNINo, sGender, sDateOfBirth)
            oClient.GetClientField(ClientId, "BusName", sEmployersName)
            ' get client details from Client table to set employers address
            Dim sEmployerAddress As String
            oClient.GetClientField(ClientId, "Address", sEmployerAddress)
            ' add in the postcode
            Dim sEmployerPostcode As String
            oClient.GetClientField(ClientId, "Postcode", sEmployerPostcode)
            ' add values to dataRow
            drNewRow = dsP11db.Tables("P11db").NewRow

            ' If an assignment in this block throws, the row keeps the values set so far, and the
            ' next step still adds and saves that partly filled row.
            With drNewRow
                ' For 2003 the employer reference column holds the numeric ClientId; for every
                ' other year it holds the account reference from GetClientDetails.
                ' AccountsOfficeRef gets the PAYE reference in both cases.
                If m_TaxYear = 2003 Then
                    .Item("EmployerRef") = ClientId
                    .Item("AccountsOfficeRef") = sCoPayeRef
                Else
                    .Item("EmployerRef") = sCoAccountRef
                    .Item("AccountsOfficeRef") = sCoPayeRef
                End If

                .Item("EmployersName") = sEmployersName
                ' get relevant details for the client
                .Item("EmployersAddress") = sEmployerAddress
                .Item("EmployersPostcode") = sEmployerPostcode
                .Item("TaxDepAddress") = sCompanyName
                ' NIContributionsDue carries the unadjusted taxable total, not a NIC amount. The
                ' NIC amount goes to NICsPayable2002, which is zero whenever adjustments were
                ' applied; the adjusted figure goes to NICsPayableEnd instead.
                .Item("NIContributionsDue") = fTaxableTotal
                ' Are adjustments being made to the figures ?
                If fNicAdded > 0 Or fNicRemoved > 0 Then
                    .Item("AdjustFigures") = True
                End If
                .Item("ContributionsRate") = dbAdjRate
                .Item("NICsPayable2002") = fNicDueTaxpayer
                .Item("NoExpensePayments") = bConfirmEnclosed
                .Item("ConfirmEnclosed") = bAllPayments
                .Item("Forms") = bGenerated
                .Item("SentTo") = sSentTo
                ' Only show date if form has been sent
                If Not (dGeneratedOn.ToShortDateString = "01/01/0001") Then
                    .Item("SentDate") = dGeneratedOn
                Else
                    .Item("SentDate") = DBNull.Value
                End If
                .Item("TotalBenefitsLiable") = dNicDueAdj
                .Item("AdjustmentDesc") = sNicAddedDesc
                .Item("AdjustmentAmount") = fNicAdded
                .Item("DeducitonDesc") = sNicRemovedDesc
                .Item("DeductionAmount") = fNicRemoved
                .Item("TotalBenefitsDue") = dAdjustTotal
                .Item("AdjustmentRate") = dAdjRate
                .Item("NICsPayableEnd") = dNicsPayableEnd
            End With
        Catch ex As Exception
            MsgBox("Adding into datarow failed: " & ex.Message)
        End Try

        Try
            ' add row to p11d table
            dsP11db.Tables("P11db").Rows.Add(drNewRow)
            ' The command builder generates the INSERT for the added row from the P11db schema.
            ' Success is reported only if both the add and the Update complete.
            oAdapter.Update(dsP11db, "P11db")
            bSuccess = True
        Catch ex As Exception
            MsgBox("Adding row failed: " & ex.Message)
        End Try

        cnP11d.Close()
        Return bSuccess

    End Function
    ''' <summary>
    ''' Handler for the progress form's Cancelled event. GetP11db checks the flag before each
    ''' client, so the client already being generated finishes before the loop stops.
    ''' </summary>
    Private Sub ProgressBarCancel()
        ' User has pressed cancel
        bCancel = True
    End Sub
    ''' <summary>
    ''' Runs under the progress form and decides which clients get a P11d row. A row in dtP11Db
    ''' qualifies when its ClientType is '1', the client appears in one of the benefit tables
    ''' gathered by GetP11dbClients, and ClientStatus does not mark it as a P9d client. Each
    ''' qualifying client is passed to GenerateP11d.
    ''' </summary>
    Private Sub GetP11db(ByVal pgbInfo As ProgressBar, ByVal lblProgress As Label)
        Dim sSql As String
        Dim oAdapter As OleDb.OleDbDataAdapter
        Dim drData As DataRow
        Dim dtClient As New DataTable
        Dim dtP11dbClient As New DataTable
        Dim sClientName As String
        Dim iClientId As Integer

        ' get all of the clients that have details for this tax year only if P9d has not already been generated
        With pgbInfo
            ' setup progress bar
            .Minimum = 1
            ' Set Maximum to the total number of clients.
            .Maximum = dtP11Db.Rows.Count
            ' Set Value to 1 to begin with.
            .Value = 1
            ' Set Step to 1 to increment by ones.
            .Step = 1
            ' Minimum and the starting Value are both 1 and Maximum is the full row count, so a
            ' table of 40 client rows fills the bar after 39 steps. Only rows with ClientType '1'
            ' advance the bar, so other rows leave it short of full.
            .Show()
        End With

        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If
        ' ClientStatus is read whole into dtClient, and the benefit client ids into dtP11dbClient,
        ' before the loop. Each client's checks are then scans of in-memory tables instead of
        ' database queries.
        sSql = "SELECT ClientID, P9dClient " & _
                "FROM ClientStatus"
        oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
        oAdapter.Fill(dtClient)
        GetP11dbClients(dtP11dbClient)

        ' The connection is closed before the loop because GenerateP11d opens and closes cnP11d
        ' itself for each client.
        cnP11d.Close()

        For Each drData In dtP11Db.Rows
            ' DoEvents lets the form handle pending messages between clients, including a Cancel
            ' click, which is how bCancel can change while the loop runs.
            Application.DoEvents()
            If bCancel Then
                Exit For
            End If
            ' confirm is a client
            If drData.Item("ClientType") = "1" Then
                iClientId = drData.Item("ClientID")
                ' see if has p11db
                If IsP11dbClient(dtP11dbClient, iClientId) Then
                    ' check if also a P9d client
                    If Not IsP9dClient(dtClient, iClientId) Then
                        ' Clients flagged as P9d clients in ClientStatus get no P11d row, even
                        ' when they have benefit records.
                        sClientName = GetEmployeeName(drData)
                        lblProgress.Text = "Calculating Class 1a NIC for: " & sClientName
                        pgbInfo.Parent.Refresh()
                        ' bMultiple True makes GenerateP11d delete only this client's rows in P11d
                        ' and CarsReport, so rows written for earlier clients in the loop survive.
                        GenerateP11d(drData.Item("ClientId"), m_TaxYear, True)
                    End If
                End If
                pgbInfo.PerformStep()
                pgbInfo.Parent.Refresh()
            End If
        Next

    End Sub
    ''' <summary>
    ''' Appends the distinct ClientId values from six benefit tables into dt, so one client may
    ''' appear several times; IsP11dbClient needs only one match, so the repeats do no harm. Each
    ''' Fill adds to the same table rather than replacing it, and the rows are visible to the caller
    ''' because a DataTable is passed by reference. Five tables are filtered to m_TaxYear;
    ''' ClientCars is read for all years.
    ''' </summary>
    Private Sub GetP11dbClients(ByVal dt As DataTable)
        Dim sSql As String
        Dim oAdapter As OleDb.OleDbDataAdapter

        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        ' accomm records
        sSql = "SELECT DISTINCT ClientId " & _
                "FROM AccommodationRecords " & _
                "WHERE TaxYear = " & m_TaxYear
        oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
        oAdapter.Fill(dt)

        ' Cars
        sSql = "SELECT DISTINCT ClientId " & _
                "FROM ClientCars"
        oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
        oAdapter.Fill(dt)

        ' General
        sSql = "SELECT DISTINCT ClientId " & _
                "FROM [General] WHERE TaxYear = " & m_TaxYear
        oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
        oAdapter.Fill(dt)

        ' Loans
        sSql = "SELECT DISTINCT ClientId " & _
            "FROM Loans WHERE TaxYear = " & m_TaxYear
        oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
        oAdapter.Fill(dt)

        ' Mileage
        sSql = "SELECT DISTINCT ClientId " & _
            "FROM Mileage WHERE TaxYear = " & m_TaxYear
        oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
        oAdapter.Fill(dt)

        ' Relocation
        sSql = "SELECT DISTINCT ClientId " & _
            "FROM Relocation WHERE TaxYear = " & m_TaxYear
        oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
        oAdapter.Fill(dt)
    End Sub
    ''' <summary>
    ''' True when dt has any non-deleted row whose ClientId equals ClientId, found through
    ''' GetDataRow.
    ''' </summary>
    Private Function IsP11dbClient(ByVal dt As DataTable, ByVal ClientId As Integer) As Boolean
        Dim bP11dbClient As Boolean = False
        Dim drData As DataRow = GetDataRow(dt, ClientId, "ClientId")

        If drData IsNot Nothing Then
            bP11dbClient = True
        End If

        Return bP11dbClient
    End Function
    ''' <summary>
    ''' True only when the client has a ClientStatus row whose P9dClient value is non-null and True.
    ''' A missing row or a null value counts as not a P9d client.
    ''' </summary>
    Private Function IsP9dClient(ByVal dt As DataTable, ByVal ClientId As Integer) As Boolean
        Dim bP9dClient As Boolean = False
        Dim drData As DataRow = GetDataRow(dt, ClientId, "ClientId")

        If drData IsNot Nothing Then
            If drData.Item("P9dClient") IsNot DBNull.Value Then
                If drData.Item("P9dClient") Then
                    bP9dClient = True
                End If
            End If
        End If

        Return bP9dClient

    End Function
    ''' <summary>
    ''' Empties the P11db table. It first replaces the cnP11d field with a new connection built from
    ''' the same path, and every later member works through that new object.
    ''' </summary>
    Public Sub ClearP11db()
        Dim sSql As String
        Dim oCommand As OleDb.OleDbCommand
        Dim sDirectory As String = Globals.DataPath
        Dim sProvider As String
        sProvider = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"

        cnP11d = New OleDb.OleDbConnection(sProvider)

        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If
        sSql = "DELETE FROM [P11db]"
        oCommand = New OleDb.OleDbCommand(sSql, cnP11d)
        oCommand.ExecuteNonQuery()
        cnP11d.Close()

    End Sub
    ''' <summary>
    ''' Rebuilds the P46Cars table from one car allocation of the client. recordType 1 to 5 set
    ''' ProvidedCarBool, ReplacedCarBool, Provided2ndCarBool, RateIncreasedBool or WithdrawnCarBool.
    ''' The method then derives the engine category and CO2 flags and inserts a parameterised row.
    ''' Returns True once a row has reached the insert step. It returns False early, with
    ''' _HideMessage True, when a withdrawn car is the replacing registration of another of the
    ''' client's allocations.
    ''' </summary>
    Public Function GenerateP46Cars(ByRef _iClientId As Integer, ByRef _iCarsId As Integer, ByRef _TaxYear As Integer, ByRef _HideMessage As Boolean) As Boolean
        Dim Co2After98Bool As Boolean
        Dim Co2Before98Bool As Boolean
        Dim FuelProvided As Boolean
        Dim PrivateUse As Boolean
        Dim PrivateUseAmount As Double
        Dim CashContribution As Double
        Dim PriceNew As Double
        Dim AccPriceAmount As Double
        Dim ApprovedCO2 As Short
        Dim EngineCategory As Double
        Dim EngineSize As Double
        Dim ReplacedEngineSize As Short
        Dim PrivateUseFreq As Short
        Dim WithdrawnEngineSize As Short
        Dim sDateOfBirth As String
        Dim sEmployeeName As String
        Dim sNINo As String
        Dim sEmployerName As String
        Dim sTelephone As String
        Dim sPayeRef As String
        Dim sGender As String
        Dim sAccountRef As String
        Dim iEmployerId As Integer
        Dim sWorksNo As String
        Dim GetCarsDetails As Boolean = False
        Dim ProvidedCarBool As Boolean = False
        Dim ReplacedCarBool As Boolean = False
        Dim Provided2ndCarBool As Boolean = False
        Dim RateIncreasedBool As Boolean = False
        Dim WithdrawnCarBool As Boolean = False
        Dim dAvailFrom As Date
        Dim dDateOfBirth As Date
        Dim dAvailTo As Date
        Dim iGender As Integer = 0
        Dim sAvailFrom As String, sCarWithdrawnDesc As String, sfirstReg As String, sFuelType As String
        Dim sCarMake As String, sCarModel As String, sProvider As String
        Dim sCarReplacedMakeOn As String, sCarReplacedModelOn As String, sSql As String
        Dim sDirectory As String = Globals.DataPath
        sProvider = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"

        Try
            Dim sWithdrawnMake As String, sWithdrawnModel As String
            Dim oCarsDetails As ClientMaintenance.objClientMaintenance
            Dim drCar As DataRow
            Try
                ' delete old cars and data
                sSql = "DELETE FROM P46Cars"
                ' ExecuteSql opens and then closes cnP11d and reports a failure only by a message,
                ' so the load below still runs if the delete failed.
                ExecuteSql(sSql, cnP11d)

                ' The LEFT JOIN keeps the allocation even when its carsId has no cars row. The
                ' cars columns then come back null.
                sSql = "SELECT cars.regNo, cars.make, cars.model, cars.engineSize, cars.fuelType, " & _
                       "cars.co2Emmission, cars.priceNew, cars.priceAccessories, cars.dateFirstRegistered, " & _
                       "clientCars.recordType, clientCars.dateAvailable, clientCars.dateWithdrawn, " & _
                       "clientCars.yearlyMileage, clientCars.capitalContribution, clientCars.privateUseSum, " & _
                       "clientCars.PrivateFrequency, clientCars.privateUse, clientCars.privateUseFuel, " & _
                       "clientCars.replacingRegNo, clientCars.Accessories " & _
                       "FROM clientCars LEFT JOIN cars ON clientCars.carsId = cars.carsId " & _
                       "WHERE clientCars.clientid = " & _iClientId & " AND clientCars.carsId = " & _iCarsId

                ' FillDataSet returns True when filling threw, not when nothing matched. An
                ' allocation that matches no row leaves the table empty, the loop runs zero times,
                ' and the method returns False.
                If Me.FillDataSet(cnP11d, ds, "cars", sSql) Then
                    Throw New Exception("The car allocation does not exist")
                End If

                ' fill in P46 car records
                For row As Integer = 0 To (ds.Tables("Cars").Rows.Count - 1)

                    drCar = ds.Tables("cars").Rows(row)
                    ' Reset all fields
                    sCarReplacedMakeOn = " "
                    sCarReplacedModelOn = " "
                    sCarWithdrawnDesc = " "
                    sWithdrawnMake = " "
                    sWithdrawnModel = " "
                    sCarMake = " "
                    sCarModel = " "
                    sfirstReg = " "
                    sFuelType = " "
                    sAvailFrom = " "
                    ProvidedCarBool = False : ReplacedCarBool = False : Provided2ndCarBool = False : RateIncreasedBool = False : WithdrawnCarBool = False : Co2After98Bool = False : Co2Before98Bool = False
                    PriceNew = 0 : AccPriceAmount = 0 : EngineSize = 0 : ApprovedCO2 = 0 : CashContribution = 0 : PrivateUseAmount = 0 : PrivateUse = False : FuelProvided = False : ReplacedEngineSize = 0 : WithdrawnEngineSize = 0

                    oCarsDetails = New ClientMaintenance.objClientMaintenance
                    oCarsDetails.GetClientDetails(_iClientId, sEmployerName, sPayeRef, sAccountRef, sEmployeeName, sWorksNo, sNINo, sDateOfBirth, sGender)
                    ' If employers are checked use employers telephone number
                    oCarsDetails.GetClientField(_iClientId, "EmployerId", iEmployerId)
                    If Not (iEmployerId = 0) Then
                        ' get client data
                        oCarsDetails.GetClientField(iEmployerId, "Telephone", sTelephone)
                    End If

                    ' Any recordType outside 1 to 5 throws. The outer Catch shows it as a message,
                    ' and no further rows are processed.
                    Select Case drCar("recordType")
                        Case 1
                            ProvidedCarBool = True
                        Case 2
                            ReplacedCarBool = True
                        Case 3
                            Provided2ndCarBool = True
                        Case 4
                            RateIncreasedBool = True
                        Case 5
                            WithdrawnCarBool = True
                        Case Else
                            Throw New Exception("Invalid type in record")
                    End Select

                    If Not drCar("recordType") = 5 Then
                        ' Before 2008 the make box also carries the model: make 'Abc' with model
                        ' 'Xyz' gives 'Abc Xyz', cut to 50 characters. From 2008 on the make
                        ' stands alone, and the model goes only to providedModel.
                        If _TaxYear < 2008 Then
                            sCarMake = Left(drCar("make").ToString & " " & drCar("model").ToString.Trim, 50)
                        Else
                            sCarMake = Left(drCar("make").ToString, 50)
                        End If
                        sCarModel = drCar("model").ToString
                        ' The engine size is converted from its text form. A null engineSize gives
                        ' an empty string, which does not convert to Double, so the conversion
                        ' throws into the outer Catch.
                        EngineSize = drCar("engineSize").ToString
                        ' working out engine category
                        If EngineSize = 0 Then
                            EngineCategory = 3
                        ElseIf EngineSize <= 1400 Then
                            EngineCategory = 0
                        ElseIf EngineSize >= 1401 And EngineSize <= 2000 Then
                            EngineCategory = 1
                        ElseIf EngineSize >= 2001 Then
                            EngineCategory = 2
                        Else
                            EngineCategory = 3
                        End If
                        sfirstReg = Format(drCar("DateFirstRegistered"), "d")
                        sFuelType = drCar("fuelType").ToString
                        ' is car registered before 98 or after
                        If DateDiff(DateInterval.Day, #1/1/1998#, drCar("DateFirstRegistered")) > 0 Then
                            ' car registered after 98
                            ApprovedCO2 = drCar("co2Emmission").ToString
                            ' A car registered after 1998 whose CO2 figure is 0 gets
                            ' Co2After98Bool and writes co2Grams 0.
                            If ApprovedCO2 = 0 Then
                                Co2After98Bool = True
                            End If
                        Else
                            ' The DateDiff in days must be above zero for the after-1998 branch,
                            ' so a car first registered on 1 January 1998 or earlier lands here.
                            Co2Before98Bool = True
                        End If
                        ' priceNew and priceAccessories are added directly, so a null in either
                        ' makes the addition throw into the outer Catch. The separate Accessories
                        ' column, with null read as 0, is what fills the accessories price box.
                        PriceNew = drCar("priceNew") + drCar("priceAccessories")
                        ' accessories must be shown in original acc price box
                        AccPriceAmount = IIf(IsDBNull(drCar("Accessories")), 0, drCar("Accessories"))
                        ' car available from in available box
                        If drCar("Dateavailable") IsNot DBNull.Value AndAlso drCar("dateAvailable") > Now.AddYears(-50) Then
                            sAvailFrom = Format(drCar("dateAvailable"), "d")
                        End If
                        ' fill in values
                        CashContribution = drCar("capitalContribution")
                        PrivateUseAmount = drCar("privateUseSum")
                        PrivateUseFreq = drCar("privateFrequency") - 1
                        PrivateUse = drCar("privateUse")
                        FuelProvided = drCar("privateUseFuel")
                    End If
                    ' For a replaced car, the make, model and engine size of the car named in
                    ' replacingRegNo are looked up by registration. If no cars row matches, the
                    ' replaced fields keep their single-space and zero defaults.
                    If drCar("recordType") = 2 Then
                        Dim sReplacingCarSql As String = "SELECT cars.make, cars.model, cars.engineSize " & _
                                           "FROM cars WHERE cars.regNo = ?"
                        If cnP11d.State <> ConnectionState.Open Then
                            cnP11d.Open()
                        End If
                        Dim oComm As New OleDb.OleDbCommand(sReplacingCarSql, cnP11d)
                        oComm.CommandType = CommandType.Text
                        oComm.Parameters.AddWithValue("regNo", drCar("replacingRegNo"))
                        Dim oReader As OleDb.OleDbDataReader = oComm.ExecuteReader(CommandBehavior.SingleRow)
                        ' get all values from replacing car
                        If oReader.Read Then
                            sCarReplacedMakeOn = Left(oReader.Item("make").ToString, 50)
                            sCarReplacedModelOn = Left(oReader.Item("model").ToString, 50)
                            ReplacedEngineSize = oReader.Item("engineSize")
                        End If
                        ' Closing here leaves cnP11d closed until the insert below opens it again.
                        cnP11d.Close()

                        ' sAvailFrom has to hold a formatted date at this point. When
                        ' dateAvailable was null or too old it is still a single space, and CDate
                        ' throws into the outer Catch.
                        dAvailFrom = CDate(sAvailFrom)
                        dAvailTo = ds.Tables("cars").Rows(row).Item("datewithdrawn")
                    ElseIf drCar("recordType") = 5 Then
                        ' Looks through the client's other allocations for one whose
                        ' ReplacingRegNo matches this car's RegNo, comparing trimmed upper-case
                        ' text so ' ab12 ' matches 'AB12'. A match returns False with _HideMessage
                        ' True and inserts nothing, after P46Cars has already been cleared. A null
                        ' ReplacingRegNo on any other allocation makes CStr throw into the outer
                        ' Catch.
                        Dim dts As New DataSet()
                        Dim sRep As String = "SELECT ReplacingRegNo FROM ClientCars WHERE ClientId = " & _
                            _iClientId.ToString & " AND CarsId <> " & _iCarsId.ToString
                        ' Get existing replacement vehicles for this client
                        If Not FillDataSet(cnP11d, dts, "Replacements", sRep) Then
                            ' Check to see if this is a replacement vehicle
                            For Each row1 As DataRow In dts.Tables("Replacements").Rows
                                If CStr(row1.Item("ReplacingRegNo")).Trim.ToUpper = CStr(drCar("RegNo")).Trim.ToUpper Then
                                    _HideMessage = True
                                    Return False
                                End If
                            Next
                        End If
                        ' Withdrawn records set the engine category and the use frequency to -1
                        ' and fill only the withdrawn fields, leaving the provided-car fields at
                        ' their defaults.
                        EngineCategory = -1
                        PrivateUseFreq = -1
                        If drCar("dateWithdrawn") IsNot DBNull.Value Then
                            sCarWithdrawnDesc = Format(drCar("dateWithdrawn"), "d")
                        End If
                        sWithdrawnMake = Left(drCar("make").ToString, 50)
                        sWithdrawnModel = Left(drCar("model").ToString, 50)
                        WithdrawnEngineSize = drCar("engineSize")
                    End If

                    ' reset dataRow, for next row
                    drCar = Nothing

                    ' The date-of-birth text is parsed by CDate under the current culture and
                    ' rewritten as dd/MM/yyyy. A value CDate cannot read throws into the outer
                    ' Catch.
                    If Not sDateOfBirth = "" Then
                        dDateOfBirth = CDate(sDateOfBirth)
                        sDateOfBirth = dDateOfBirth.ToString("dd/MM/yyyy")
                    End If

                    ' Only 'M', in either case, gives Gender 1; every other value, including an
                    ' empty string, gives 0.
                    If sGender.ToUpper = "M" Then
                        iGender = 1
                    Else
                        iGender = 0
                    End If

                    ' The 36 columns in this list and the 36 question marks match the 36
                    ' parameters added below, one for one.
                    sSql = "INSERT INTO P46Cars" & _
                            "(employersName, eployerPhone, employerRef, employeeName, employeeNINo, providedCar," & _
                            " replacedCar, replacedMake, replacedModel, replacedEngineSize," & _
                            " provided2ndCar, rateIncreased, withdrawnCar, dateWithdrawn," & _
                            " withdrawnMake, withdrawnModel, withdrawnEngineSize, providedMake," & _
                            " providedEngineSize, providedEngineCategory, providedDateRegistered," & _
                            " providedFuel, co2Grams, co2before98, co2After98, priceCar," & _
                            " priceAccessories, dateMadeAvailable, capitalcontribution, privateUse," & _
                            " useFrequency, fuelPrivate, fuelPayByEmpee, DateOfBirth, Gender, providedModel)" & _
                        " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?," & _
                        " ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                    Dim oInsert As New OleDb.OleDbCommand(sSql, cnP11d)
                    oInsert.CommandType = CommandType.Text
                    ' OleDb binds '?' placeholders by position, not by name, so these AddWithValue
                    ' calls must stay in the same order as the column list; the names passed are
                    ' only labels. Each If(x, "") turns a Nothing string into an empty one.
                    With oInsert.Parameters
                        .AddWithValue("employersName", If(sEmployerName, ""))
                        .AddWithValue("eployerPhone", If(sTelephone, ""))
                        .AddWithValue("employerRef", If(sPayeRef, ""))
                        .AddWithValue("employeeName", If(sEmployeeName, ""))
                        .AddWithValue("employeeNINo", If(sNINo, ""))
                        .AddWithValue("providedCar", ProvidedCarBool)
                        .AddWithValue("replacedCar", ReplacedCarBool)
                        .AddWithValue("replacedMake", If(sCarReplacedMakeOn, ""))
                        .AddWithValue("replacedModel", If(sCarReplacedModelOn, ""))
                        .AddWithValue("replacedEngineSize", ReplacedEngineSize)
                        .AddWithValue("provided2ndCar", Provided2ndCarBool)
                        .AddWithValue("rateIncreased", RateIncreasedBool)
                        .AddWithValue("withdrawnCar", WithdrawnCarBool)
                        .AddWithValue("dateWithdrawn", If(sCarWithdrawnDesc, ""))
                        .AddWithValue("withdrawnMake", If(sWithdrawnMake, ""))
                        .AddWithValue("withdrawnModel", If(sWithdrawnModel, ""))
                        .AddWithValue("withdrawnEngineSize", WithdrawnEngineSize)
                        .AddWithValue("providedMake", If(sCarMake, ""))
                        .AddWithValue("providedEngineSize", EngineSize)
                        .AddWithValue("providedEngineCategory", EngineCategory)
                        .AddWithValue("providedDateRegistered", If(sfirstReg, ""))
                        .AddWithValue("providedFuel", If(sFuelType, ""))
                        .AddWithValue("co2Grams", ApprovedCO2)
                        .AddWithValue("co2before98", Co2Before98Bool)
                        .AddWithValue("co2After98", Co2After98Bool)
                        .AddWithValue("priceCar", PriceNew)
                        .AddWithValue("priceAccessories", AccPriceAmount)
                        .AddWithValue("dateMadeAvailable", If(sAvailFrom, ""))
                        .AddWithValue("capitalcontribution", CashContribution)
                        .AddWithValue("privateUse", PrivateUseAmount)
                        .AddWithValue("useFrequency", PrivateUseFreq)
                        .AddWithValue("fuelPrivate", PrivateUse)
                        .AddWithValue("fuelPayByEmpee", FuelProvided)
                        .AddWithValue("DateOfBirth", If(sDateOfBirth, ""))
                        .AddWithValue("Gender", iGender)
                        .AddWithValue("providedModel", If(sCarModel, ""))
                    End With
                    ' An insert failure is shown and the loop continues. GetCarsDetails is still
                    ' set True for that row, so the return value does not prove a row was stored.
                    Try
                        If cnP11d.State <> ConnectionState.Open Then
                            cnP11d.Open()
                        End If
                        oInsert.ExecuteNonQuery()
                    Catch exInsert As Exception
                        MessageBox.Show(exInsert.Message)
                    Finally
                        cnP11d.Close()
                    End Try
                    ' we now have a car
                    GetCarsDetails = True
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Finally
            ' This Finally closes cnP11d on every exit, including the early Return False for a
            ' matched replacement.
            cnP11d.Close()
        End Try
        Return GetCarsDetails
    End Function
    ''' <summary>
    ''' Empties P46Cars through a local connection that has the same name as the field, so the
    ''' shared cnP11d field is left untouched.
    ''' </summary>
    Public Sub ClearP46Cars()
        Dim cnP11d As OleDb.OleDbConnection
        Dim sSql As String
        Dim oCommand As OleDb.OleDbCommand
        ' open required database
        Dim sDirectory As String = Globals.DataPath
        Dim sProvider As String
        sProvider = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"

        cnP11d = New OleDb.OleDbConnection(sProvider)

        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If
        sSql = "DELETE FROM [P46Cars]"
        oCommand = New OleDb.OleDbCommand(sSql, cnP11d)
        oCommand.ExecuteNonQuery()
        cnP11d.Close()

    End Sub
    ''' <summary>
    ''' Read-only views of the flags GenerateP11d sets, so callers can decide whether to print the
    ''' separate loans and cars reports.
    ''' </summary>
    Public ReadOnly Property PrintWs4() As Boolean
        Get
            Return bPrintWs4
        End Get
    End Property
    Public ReadOnly Property PrintCarsReport() As Boolean
        Get
            Return bPrintCarsReport
        End Get
    End Property
    ''' <summary>
    ''' Builds one P11d row for a client. It has cReports regenerate WS1, WS2, WS4, WS5 and WS6,
    ''' deletes old P11d and CarsReport rows, and folds the client's General benefits into totals by
    ''' BenefitID. It then reads living accommodation from WS1, cars and fuel from WS2, loans from
    ''' WS4, expenses from WS5 and tax payable from WS6, and writes the assembled row. With
    ''' bMultiple True only this client's old rows are deleted; otherwise both tables are emptied.
    ''' Returns True only when the row was saved.
    ''' </summary>
    Public Function GenerateP11d(ByRef _iclientsId As Integer, ByRef _TaxYear As Integer, Optional ByVal bMultiple As Boolean = False) As Boolean
        ' WS2
        Dim C1CarsString As String, C2CarsString As String
        Dim C1EngineSize As Double, C2EngineSize As Double
        Dim C1AvailFrom As Date, C2AvailFrom As Date
        Dim C1AvailTo As Date, C2AvailTo As Date
        Dim C1CO2Emission As Double, C2CO2Emission As Double
        Dim NoApprovedCO2 As Boolean, NoApprovedCO22 As Boolean
        Dim C1Fuel As String, C2Fuel As String
        Dim C1ListPrice As Double, C2ListPrice As Double
        Dim C1AccessoriesAtPurchase As Double, C2AccessoriesAtPurchase As Double
        Dim C1AccessoriesAdded As Double, C2AccessoriesAdded As Double
        Dim C1CapitalContributions As Double, C2CapitalContributions As Double
        Dim C1PaidByEmployee As Double, C2PaidByEmployee As Double
        Dim c1CashEquiv As Double, c2CashEquiv As Double
        Dim c1FuelCashEquiv As Double, c2FuelCashEquiv As Double
        Dim TotCashEquiv As Double, TotFuelCashEquiv As Double
        Dim FuelReinstatedBool As Boolean, FuelReinstated1Bool As Boolean, FuelReinstated2Bool As Boolean
        Dim DateFuelWithdrawn1 As Date, DateFuelWithdrawn2 As Date

        ' WS4
        Dim L1JointBorrowers As Double, L2JointBorrowers As Double
        Dim Loan1AmountMade As Double, Loan2AmountMade As Double
        Dim Loan1AmountDischarged As Double, Loan2AmountDischarged As Double
        Dim dLoan1AmtMade As Date, dLoan2AmtMade As Date
        Dim dLoan1AmtDischarged As Date, dLoan2AmtDischarged As Date
        Dim Loan1Max As Double, Loan2Max As Double
        Dim Loan1K As Double, Loan2K As Double
        Dim dEndWs4Loan As Double, dTotalLoanBenefitsWs4 As Double
        Dim iCarsCount As Integer

        ' General benefits
        Dim sBenfitInKind As String
        Dim dummycost As Double, dummyamtgtothers As Double, dummycashequiv_98 As Double
        Dim dSecondCol As Double, dBenefitId As Double
        Dim AdditionalPrivateCheck As Boolean, PrivateUseCheck As Boolean
        Dim sAssetsDesc As String, sPaymentsDesc As String, sDisposalDesc As String
        Dim sOther1Desc As String, sOther2Desc As String, sExpOtherDesc As String
        Dim sEntertainment As String
        Dim dAssetsCost As Double, dAssetsDeduction As Double, dAssetsTotal As Double
        Dim dPaymentsTotalA As Double, dPaymentsTotalB As Double
        Dim dVouchersGross As Double, dVouchersDeduction As Double, dVouchersTotal As Double
        Dim dServicesCost As Double, dServicesDed As Double, dServicesCashEquiv As Double
        Dim dMedicalCost As Double, dMedicalDed As Double, dMedicalCashEquiv As Double
        Dim dTravelCost As Double, dTravelDed As Double, dTravelCashEquiv As Double
        Dim dEntertainmentCost As Double, dEntertainmentDed As Double, dEntertainmentCashEquiv As Double
        Dim dExpOtherCost As Double, dExpOtherDed As Double, dExpOtherCashEquiv As Double
        Dim dPhoneCost As Double, dPhoneDed As Double, dPhoneCashEquiv As Double
        Dim dGeneralCost As Double, dGeneralDed As Double, dGeneralCashEquiv As Double
        Dim dRelocationCost As Double, dRelocationDed As Double, dRelocationCashEquiv As Double
        Dim dDisposalAnnualValue As Double, dDisposalDed As Double, dDisposalCashEquiv As Double
        Dim dOther1Cost As Double, dOther1Ded As Double, dOther1CashEquiv As Double
        Dim dOther2Cost As Double, dOther2Ded As Double, dOther2CashEquiv As Double
        Dim dTaxPaid As Double
        Dim dVansAmount As Double, dVanFuelCharge As Double
        Dim SharesCheck As Boolean

        Dim dLivingAccommodation As Double
        Dim TotalExpensesWs5 As Double
        Dim dTaxPayable As Double

        Dim sSql As String
        Dim oDbCommand As OleDb.OleDbCommand
        Dim oDbCommand1 As OleDb.OleDbCommand
        Dim oDbCommand2 As OleDb.OleDbCommand
        Dim oDbCommand3 As OleDb.OleDbCommand
        Dim oDbCommand4 As OleDb.OleDbCommand
        Dim oDbCommand5 As OleDb.OleDbCommand
        Dim oAdapter As OleDb.OleDbDataAdapter, oAdapterCars As OleDb.OleDbDataAdapter
        Dim oCommandBuilder As OleDb.OleDbCommandBuilder
        Dim oCommandBuilderCars As OleDb.OleDbCommandBuilder
        Dim oDbReader As OleDb.OleDbDataReader
        Dim oDbReader1 As OleDb.OleDbDataReader
        Dim oDbReader2 As OleDb.OleDbDataReader
        Dim oDbReader3 As OleDb.OleDbDataReader
        Dim oDbReader4 As OleDb.OleDbDataReader
        Dim oDbReader5 As OleDb.OleDbDataReader
        Dim dsP11d As DataSet
        Dim oWs1 As cReports
        Dim oCommand As OleDb.OleDbCommand
        Dim oCommandCars As OleDb.OleDbCommand
        Dim sSource As String
        Dim drP11d As DataRow
        Dim drCarsReport As DataRow
        Dim sCompanyName As String
        Dim sPayeRef As String
        Dim sAccountsRef As String
        Dim sEmpName As String
        Dim sWorksNo As String
        Dim sNINo As String
        Dim sDateOfBirth As String
        Dim sGender As String
        Dim dDateOfBirth As Date
        Dim bIsDirector As Boolean
        Dim bSuccess As Boolean = False

        Dim C1DateReg As Date = Nothing
        Dim C2DateReg As Date = Nothing
        Dim DateFuelWithdrawn As Date = Nothing

        ' Initialise variables
        C1AvailFrom = Nothing
        C2AvailFrom = Nothing
        C1AvailTo = Nothing
        C2AvailTo = Nothing
        FuelReinstatedBool = False
        dLoan1AmtMade = Nothing
        dLoan2AmtMade = Nothing
        dLoan1AmtDischarged = Nothing
        dLoan2AmtDischarged = Nothing

        ' Get client details and director field from client
        Dim oClientObject As New ClientMaintenance.objClientMaintenance
        sDateOfBirth = ""
        sGender = ""
        ' Director status decides whether General benefit 19 adds to OtherItemsTaxPaid.
        oClientObject.GetClientDetails(_iclientsId, sCompanyName, sPayeRef, sAccountsRef, sEmpName, sWorksNo, sNINo, sDateOfBirth, sGender)
        oClientObject.GetClientField(_iclientsId, "Director", bIsDirector)

        ' Worksheet1 in P11d
        oWs1 = New cReports(m_TaxYear)
        ' Each worksheet generator runs in its own Try, so a failing one is reported and the rest
        ' still run. The reads below use whatever rows the worksheet tables hold at that point.
        Try
            Call oWs1.GenerateWS1(_iclientsId, _TaxYear)
        Catch ex As Exception
            MsgBox("Error in GenerateWS1: " & ex.Message)
        End Try
        Try
            Call oWs1.GenerateWS2(_iclientsId, _TaxYear)
            ' more than two cars go on the separate cars report
            If oWs1.Ws2CarsCount > 2 Then
                bPrintCarsReport = True
            Else
                bPrintCarsReport = False
            End If
        Catch ex As Exception
            MsgBox("Error in GenerateWS2: " & ex.Message)
        End Try
        Try
            ' bPrintWs4 comes from the loan count, and the same Ws4LoanCount is kept in iCarsCount
            ' for the LoansCount column. With three loans bPrintWs4 becomes True, and the WS4 read
            ' then totals every loan into l1CashEquiv.
            Call oWs1.GenerateWS4(_iclientsId, _TaxYear, "", bMultiple)
            bPrintWs4 = oWs1.Ws4LoanCount > 2
            iCarsCount = oWs1.Ws4LoanCount
        Catch ex As Exception
            MsgBox("Error in GenerateWS4: " & ex.Message)
        End Try
        Try
            Call oWs1.GenerateWS5(_iclientsId, _TaxYear)
        Catch ex As Exception
            MsgBox("Error in GenerateWS5: " & ex.Message)
        End Try
        Try
            Call oWs1.GenerateWS6(_iclientsId, _TaxYear, -1)
        Catch ex As Exception
            MsgBox("Error in GenerateWS6: " & ex.Message)
        End Try

        ' open required database
        Dim sDirectory As String = Globals.DataPath
        sProviderP11d = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"
        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        ' set up P11d tables
        Try
            dsP11d = New DataSet("dsP11d")

            oAdapter = New OleDb.OleDbDataAdapter("SELECT * from P11d", cnP11d)
            oCommandBuilder = New OleDb.OleDbCommandBuilder(oAdapter)
            oAdapter.FillSchema(dsP11d, SchemaType.Source, "P11d")

            ' With bMultiple True only this client's CarsReport and P11d rows are deleted, so
            ' GetP11db can build rows for many clients in turn. A single-client run empties both
            ' tables.
            If bMultiple Then
                sSource = "DELETE FROM CarsReport WHERE ClientId = " & _iclientsId
            Else
                sSource = "DELETE FROM CarsReport"
            End If
            oCommandCars = New OleDb.OleDbCommand(sSource, cnP11d)
            oCommandCars.ExecuteNonQuery()

            ' now do the same with the cars
            oAdapterCars = New OleDb.OleDbDataAdapter("SELECT * from CarsReport", cnP11d)
            oCommandBuilderCars = New OleDb.OleDbCommandBuilder(oAdapterCars)
            ' The CarsReport schema is loaded after the delete. Rows for the third car onward go
            ' into this table and are saved in the Finally block of the WS2 read.
            oAdapterCars.FillSchema(dsP11d, SchemaType.Source, "CarsReport")

            If bMultiple Then
                sSource = "DELETE FROM [P11d] WHERE ClientId = " & _iclientsId
            Else
                sSource = "DELETE FROM [P11d]"
            End If
            oCommand = New OleDb.OleDbCommand(sSource, cnP11d)
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Setting up P11D dataset failed: " & ex.Message)
        End Try

        ' Get General Benefits
        Try
            ' Each General row is added into one set of running totals, chosen by BenefitID; ids
            ' not listed in the Select Case are read but ignored. Null Cost, AmountGood, Total and
            ' FuelCharge count as 0. A null BenefitID keeps the previous row's id, so such a row
            ' joins the previous row's category.
            sSql = "SELECT BenefitDescription, BenefitID, Cost, " & _
                    "AmountGood, Total, YesNo, Trading, FuelCharge" & _
                    " FROM [General]" & _
                    " WHERE ClientID = " & _iclientsId & _
                    " AND TaxYear = " & _TaxYear
            oDbCommand = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbReader = oDbCommand.ExecuteReader
            While oDbReader.Read
                If Not oDbReader.Item("BenefitDescription") Is DBNull.Value Then
                    sBenfitInKind = oDbReader.Item("BenefitDescription")
                Else
                    sBenfitInKind = ""
                End If
                If Not oDbReader.Item("Cost") Is DBNull.Value Then
                    dummycost = oDbReader.Item("Cost")
                Else
                    dummycost = 0
                End If
                If Not oDbReader.Item("AmountGood") Is DBNull.Value Then
                    dummyamtgtothers = oDbReader.Item("AmountGood")
                Else
                    dummyamtgtothers = 0
                End If
                If Not oDbReader.Item("Total") Is DBNull.Value Then
                    dummycashequiv_98 = oDbReader.Item("Total")
                Else
                    dummycashequiv_98 = 0
                End If
                If Not oDbReader.Item("BenefitID") Is DBNull.Value Then
                    dBenefitId = oDbReader.Item("BenefitID")
                End If
                If Not oDbReader.Item("YesNo") Is DBNull.Value Then
                    AdditionalPrivateCheck = oDbReader.Item("YesNo")
                Else
                    AdditionalPrivateCheck = False
                End If
                If Not oDbReader.Item("Trading") Is DBNull.Value Then
                    PrivateUseCheck = oDbReader.Item("Trading")
                Else
                    PrivateUseCheck = False
                End If
                If Not oDbReader.Item("FuelCharge") Is DBNull.Value Then
                    dSecondCol = oDbReader.Item("FuelCharge")
                Else
                    dSecondCol = 0
                End If
                Select Case dBenefitId
                    ' Rows with YesNo True go to the first other-items line and the rest to the
                    ' second. A line's description is the first row's text, and any further row on
                    ' that line turns it into 'Various', even when the text is the same. Cost,
                    ' deduction and total keep adding on both lines.
                    Case 0, 5, 6, 7, 12, 13, 22
                        If AdditionalPrivateCheck Then
                            ' other items, first line
                            If sOther1Desc = "" Then
                                sOther1Desc = sBenfitInKind
                            ElseIf sOther1Desc <> "Various" Then
                                sOther1Desc = "Various"
                            End If
                            dOther1Cost += dummycost
                            dOther1Ded += dummyamtgtothers
                            dOther1CashEquiv += dummycashequiv_98
                        Else
                            ' other items, second line
                            If sOther2Desc = "" Then
                                sOther2Desc = sBenfitInKind
                            ElseIf sOther2Desc <> "Various" Then
                                sOther2Desc = "Various"
                            End If
                            dOther2Cost += dummycost
                            dOther2Ded += dummyamtgtothers
                            dOther2CashEquiv += dummycashequiv_98
                        End If
                    Case 1
                        ' Relocation expenses
                        dRelocationCost += dummycost
                        dRelocationDed += dummyamtgtothers
                        dRelocationCashEquiv += dummycashequiv_98
                    ' The description is the first row's text; a second or later row replaces it
                    ' with 'SEE ATTACHED SCHEDULE'. All three amounts keep adding.
                    Case 2, 24
                        ' Assets transferred
                        If sAssetsDesc = "" Then
                            sAssetsDesc = sBenfitInKind
                        ElseIf sAssetsDesc <> "SEE ATTACHED SCHEDULE" Then
                            sAssetsDesc = "SEE ATTACHED SCHEDULE"
                        End If
                        dAssetsCost += dummycost
                        dAssetsDeduction += dummyamtgtothers
                        dAssetsTotal += dummycashequiv_98
                    ' Only the first description is kept. Cost adds to PaymentsTotalA and
                    ' AmountGood to PaymentsTotalB, while Total is not used for this benefit.
                    Case 3
                        ' Payments made on behalf of employee
                        If sPaymentsDesc = "" Then
                            sPaymentsDesc = sBenfitInKind
                        End If
                        dPaymentsTotalA += dummycost
                        dPaymentsTotalB += dummyamtgtothers
                    Case 4
                        ' Assets placed at the employee's disposal
                        If sDisposalDesc = "" Then
                            sDisposalDesc = sBenfitInKind
                        End If
                        dDisposalAnnualValue += dummycost
                        dDisposalDed += dummyamtgtothers
                        dDisposalCashEquiv += dummycashequiv_98
                    Case 8, 9
                        ' Vouchers
                        dVouchersGross += dummycost
                        dVouchersDeduction += dummyamtgtothers
                        dVouchersTotal += dummycashequiv_98
                    Case 10
                        ' Services supplied
                        dServicesCost += dummycost
                        dServicesDed += dummyamtgtothers
                        dServicesCashEquiv += dummycashequiv_98
                    Case 11
                        ' Medical
                        dMedicalCost += dummycost
                        dMedicalDed += dummyamtgtothers
                        dMedicalCashEquiv += dummycashequiv_98
                    Case 14
                        ' Travelling
                        dTravelCost += dummycost
                        dTravelDed += dummyamtgtothers
                        dTravelCashEquiv += dummycashequiv_98
                    ' Entertainment yields one flag from the rows in read order: Trading and YesNo
                    ' both True give 'D', Trading alone gives 'T', and neither gives 'N'. A row
                    ' after a 'D' resets the flag to 'N'. So (True, True) followed by (False,
                    ' False) ends as 'N', and three (True, True) rows go 'D', 'N', 'D'.
                    Case 15
                        ' Entertainment
                        If sEntertainment <> "D" Then
                            If PrivateUseCheck Then
                                If AdditionalPrivateCheck Then
                                    sEntertainment = "D"
                                Else
                                    sEntertainment = "T"
                                End If
                            Else
                                sEntertainment = "N"
                            End If
                        Else
                            sEntertainment = "N"
                        End If
                        dEntertainmentCost += dummycost
                        dEntertainmentDed += dummyamtgtothers
                        dEntertainmentCashEquiv += dummycashequiv_98
                    Case 16, 21, 26
                        ' Other expenses
                        If sExpOtherDesc = "" Then
                            sExpOtherDesc = sBenfitInKind
                        End If
                        dExpOtherCost += dummycost
                        dExpOtherDed += dummyamtgtothers
                        dExpOtherCashEquiv += dummycashequiv_98
                    Case 17, 18
                        ' Phone
                        dPhoneCost += dummycost
                        dPhoneDed += dummyamtgtothers
                        dPhoneCashEquiv += dummycashequiv_98
                    ' Only AmountGood counts, and only for directors; for other clients, benefit
                    ' 19 rows add nothing.
                    Case 19
                        ' Tax paid on the director's behalf
                        If bIsDirector Then
                            dTaxPaid += dummyamtgtothers
                        End If
                    Case 20
                        ' Shares tick box
                        SharesCheck = True
                    Case 23
                        ' General Expenses
                        dGeneralCost += dummycost
                        dGeneralDed += dummyamtgtothers
                        dGeneralCashEquiv += dummycashequiv_98
                    ' Van rows put Cost into the van amount and FuelCharge into the van fuel
                    ' charge; AmountGood and Total are not used.
                    Case 25
                        ' Vans
                        dVansAmount += dummycost
                        dVanFuelCharge += dSecondCol
                End Select
            End While
        Catch ex As Exception
            MsgBox("Getting all general benefits failed: " & ex.Message)
        Finally
            oDbReader.Close()
        End Try

        ' now get WS1 totals
        Try
            ' Each WS1 row adds RCalc when it is non-zero and ECalc otherwise. Rows (RCalc 0,
            ' ECalc 300) and (RCalc 500, ECalc 200) give 800.
            sSql = "SELECT ECalc, RCalc" & _
                " FROM WS1" & _
                " WHERE ClientID = " & _iclientsId
            oDbCommand1 = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbReader1 = oDbCommand1.ExecuteReader
            While oDbReader1.Read
                If oDbReader1.Item("RCalc") <> 0 Then
                    dLivingAccommodation = dLivingAccommodation + oDbReader1.Item("RCalc")
                Else
                    dLivingAccommodation = dLivingAccommodation + oDbReader1.Item("ECalc")
                End If
            End While
        Catch ex As Exception
            MsgBox("Getting WS1 failed: " & ex.Message)
        Finally
            oDbReader1.Close()
        End Try

        ' now get WS2 totals
        Try
            ' Rows are numbered in read order. The first two fill the car 1 and car 2 fields of
            ' the P11d row, and every later row becomes its own CarsReport row through
            ' BuildCarsReport. The cash-equivalent totals after the branch include every car.
            sSql = "SELECT CarMake, CarModel, FirstReg," & _
                " approvedEmissions, engineCapacity, [3FuelType], AvailFrom, AvailTo, [2ListPrice]," & _
                " [2Accessories], [2B], [2D], [6X], [5T], [5U], [9V], [9Z], [FuelReinstated], [dateFuelWithdrawn]" & _
                " FROM WS2" & _
                " WHERE ClientID = " & _iclientsId
            oDbCommand2 = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbReader2 = oDbCommand2.ExecuteReader
            Dim count As Integer = 0
            While oDbReader2.Read
                count += 1
                If count = 1 Then
                    ' car 1
                    C1CarsString = oDbReader2.Item("CarMake") & " " & oDbReader2.Item("CarModel")
                    If Not oDbReader2.Item("FirstReg") Is DBNull.Value Then
                        C1DateReg = oDbReader2.Item("FirstReg")
                    End If
                    If Not oDbReader2.Item("approvedEmissions") Is DBNull.Value Then
                        C1CO2Emission = oDbReader2.Item("approvedEmissions")
                        ' A CO2 figure that rounds to 0, or a null figure, marks the car as having
                        ' no approved CO2 figure. CInt rounds, so 0.4 also counts as none.
                        If CInt(C1CO2Emission) = 0 Then
                            NoApprovedCO2 = True
                        End If
                    Else
                        NoApprovedCO2 = True
                    End If
                    If Not oDbReader2.Item("engineCapacity") Is DBNull.Value Then
                        C1EngineSize = oDbReader2.Item("engineCapacity")
                    End If
                    If Not oDbReader2.Item("3FuelType") Is DBNull.Value Then
                        C1Fuel = oDbReader2.Item("3FuelType")
                    End If
                    If Not oDbReader2.Item("AvailFrom") Is DBNull.Value Then
                        C1AvailFrom = oDbReader2.Item("AvailFrom")
                    End If
                    If Not oDbReader2.Item("AvailTo") Is DBNull.Value Then
                        C1AvailTo = oDbReader2.Item("AvailTo")
                    End If
                    If Not oDbReader2.Item("2ListPrice") Is DBNull.Value Then
                        C1ListPrice = oDbReader2.Item("2ListPrice")
                    End If
                    If Not oDbReader2.Item("2Accessories") Is DBNull.Value Then
                        C1AccessoriesAtPurchase = oDbReader2.Item("2Accessories")
                    End If
                    If Not oDbReader2.Item("2B") Is DBNull.Value Then
                        C1AccessoriesAdded = oDbReader2.Item("2B")
                    End If
                    If Not oDbReader2.Item("2D") Is DBNull.Value Then
                        C1CapitalContributions = oDbReader2.Item("2D")
                    End If
                    If Not oDbReader2.Item("5T") Is DBNull.Value Then
                        C1PaidByEmployee = oDbReader2.Item("5T")
                    End If
                    If Not oDbReader2.Item("5U") Is DBNull.Value Then
                        c1CashEquiv = oDbReader2.Item("5U")
                    End If
                    ' For 2003 the car's fuel figure comes from 6X, and for every other year from
                    ' 9Z.
                    If m_TaxYear = 2003 Then
                        If Not oDbReader2.Item("6X") Is DBNull.Value Then
                            c1FuelCashEquiv = oDbReader2.Item("6X")
                        End If
                    Else
                        If Not oDbReader2.Item("9Z") Is DBNull.Value Then
                            c1FuelCashEquiv = oDbReader2.Item("9Z")
                        End If
                    End If
                    ' Dates Fuel Withdrawn
                    If m_TaxYear >= 2005 Then
                        ' From 2005 the car's fuel-withdrawn date is kept only when it lies
                        ' between dtTaxYearStart and dtTaxYearEnd inclusive; for 2010 that window
                        ' is 6 April 2009 to 5 April 2010. A date outside it leaves Date.MinValue.
                        If (oDbReader2.Item("dateFuelWithdrawn") >= dtTaxYearStart) And (oDbReader2.Item("dateFuelWithdrawn") <= dtTaxYearEnd) Then
                            If CDate(oDbReader2.Item("dateFuelWithdrawn")) > DateFuelWithdrawn1 Then
                                DateFuelWithdrawn1 = oDbReader2.Item("dateFuelWithdrawn")
                            End If
                        Else
                            DateFuelWithdrawn1 = Date.MinValue
                        End If
                        ' fuel Reinstated
                        If oDbReader2.Item("FuelReinstated") = True Then
                            FuelReinstated1Bool = True
                        End If
                    End If

                ElseIf count = 2 Then
                    ' car 2
                    C2CarsString = oDbReader2.Item("CarMake") & " " & oDbReader2.Item("CarModel")
                    If Not oDbReader2.Item("FirstReg") Is DBNull.Value Then
                        C2DateReg = oDbReader2.Item("FirstReg")
                    End If
                    If Not oDbReader2.Item("approvedEmissions") Is DBNull.Value Then
                        C2CO2Emission = oDbReader2.Item("approvedEmissions")
                        If CInt(C2CO2Emission) = 0 Then
                            NoApprovedCO22 = True
                        End If
                    Else
                        NoApprovedCO22 = True
                    End If
                    If Not oDbReader2.Item("engineCapacity") Is DBNull.Value Then
                        C2EngineSize = oDbReader2.Item("engineCapacity")
                    End If
                    If Not oDbReader2.Item("3FuelType") Is DBNull.Value Then
                        C2Fuel = oDbReader2.Item("3FuelType")
                    End If
                    If Not oDbReader2.Item("AvailFrom") Is DBNull.Value Then
                        C2AvailFrom = oDbReader2.Item("AvailFrom")
                    End If
                    If Not oDbReader2.Item("AvailTo") Is DBNull.Value Then
                        C2AvailTo = oDbReader2.Item("AvailTo")
                    End If
                    If Not oDbReader2.Item("2ListPrice") Is DBNull.Value Then
                        C2ListPrice = oDbReader2.Item("2ListPrice")
                    End If
                    If Not oDbReader2.Item("2Accessories") Is DBNull.Value Then
                        C2AccessoriesAtPurchase = oDbReader2.Item("2Accessories")
                    End If
                    If Not oDbReader2.Item("2B") Is DBNull.Value Then
                        C2AccessoriesAdded = oDbReader2.Item("2B")
                    End If
                    If Not oDbReader2.Item("2D") Is DBNull.Value Then
                        C2CapitalContributions = oDbReader2.Item("2D")
                    End If
                    If Not oDbReader2.Item("5T") Is DBNull.Value Then
                        C2PaidByEmployee = oDbReader2.Item("5T")
                    End If
                    If Not oDbReader2.Item("5U") Is DBNull.Value Then
                        c2CashEquiv = oDbReader2.Item("5U")
                    End If
                    If m_TaxYear = 2003 Then
                        If Not oDbReader2.Item("6X") Is DBNull.Value Then
                            c2FuelCashEquiv = oDbReader2.Item("6X")
                        End If
                    Else
                        If Not oDbReader2.Item("9Z") Is DBNull.Value Then
                            c2FuelCashEquiv = oDbReader2.Item("9Z")
                        End If
                    End If
                    ' Dates Fuel Withdrawn
                    If m_TaxYear >= 2005 Then
                        ' Car 2 follows the same in-year rule and the same reinstated check as car
                        ' 1.
                        If (oDbReader2.Item("dateFuelWithdrawn") >= dtTaxYearStart) And (oDbReader2.Item("dateFuelWithdrawn") <= dtTaxYearEnd) Then
                            If CDate(oDbReader2.Item("dateFuelWithdrawn")) > DateFuelWithdrawn2 Then
                                DateFuelWithdrawn2 = oDbReader2.Item("dateFuelWithdrawn")
                            End If
                        Else
                            DateFuelWithdrawn2 = Date.MinValue
                        End If

                        ' fuel Reinstated
                        If oDbReader2.Item("FuelReinstated") = True Then
                            FuelReinstated2Bool = True
                        End If
                    End If
                Else
                    ' Car 3 onwards
                    drCarsReport = dsP11d.Tables("CarsReport").NewRow()
                    BuildCarsReport(oDbReader2, drCarsReport, _iclientsId, sCompanyName, sPayeRef, sEmpName, sWorksNo, sNINo, bIsDirector)
                    dsP11d.Tables("CarsReport").Rows.Add(drCarsReport)

                End If

                ' Before 2004 the fuel total sums 6X. From 2004 it sums 9Z and also collects the
                ' overall reinstated flag and the overall fuel-withdrawn date across all cars.
                If m_TaxYear < 2004 Then
                    If Not oDbReader2.Item("5U") Is DBNull.Value Then
                        TotCashEquiv = TotCashEquiv + oDbReader2.Item("5U")
                    End If
                    If Not oDbReader2.Item("6X") Is DBNull.Value Then
                        TotFuelCashEquiv = TotFuelCashEquiv + oDbReader2.Item("6X")
                    End If
                Else
                    If Not oDbReader2.Item("5U") Is DBNull.Value Then
                        TotCashEquiv = TotCashEquiv + oDbReader2.Item("5U")
                    End If
                    If Not oDbReader2.Item("9Z") Is DBNull.Value Then
                        TotFuelCashEquiv = TotFuelCashEquiv + oDbReader2.Item("9Z")
                    End If

                    ' fuel Reinstated
                    If oDbReader2.Item("FuelReinstated") = True Then
                        FuelReinstatedBool = True
                    End If

                    ' Dates Fuel Withdrawn: the latest in the year over all cars; a car's date
                    ' outside the year leaves Date.MinValue only where no car had one inside it.
                    If (oDbReader2.Item("dateFuelWithdrawn") >= dtTaxYearStart) And (oDbReader2.Item("dateFuelWithdrawn") <= dtTaxYearEnd) Then
                        If CDate(oDbReader2.Item("dateFuelWithdrawn")) > DateFuelWithdrawn Then
                            DateFuelWithdrawn = oDbReader2.Item("dateFuelWithdrawn")
                        End If
                    ElseIf DateFuelWithdrawn < dtTaxYearStart Then
                        DateFuelWithdrawn = Date.MinValue
                    End If
                End If
            End While
        Catch ex As Exception
            MsgBox("Getting WS2 failed: " & ex.Message)
        Finally
            oDbReader2.Close()
            ' CarsReport rows are saved in Finally, so rows for the third car onward that were
            ' collected before a failure are still written.
            If dsP11d.Tables("CarsReport").Rows.Count > 0 Then
                oAdapterCars.Update(dsP11d.Tables("CarsReport"))
            End If
        End Try

        ' get WS4
        Try
            ' WS4 is read whole. How its loan values are used depends on bPrintWs4, which was set
            ' from the loan count.
            sSql = "SELECT * FROM WS4" & _
                        " WHERE ClientID = " & _iclientsId
            oDbCommand3 = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbReader3 = oDbCommand3.ExecuteReader
            dEndWs4Loan = 0
            While oDbReader3.Read
                ' Up to two loans: loan details go into the row's per-loan fields. Loan1L of the
                ' first row that has a non-zero value sets dEndWs4Loan. Loan1L of a later row
                ' replaces dTotalLoanBenefitsWs4, and Loan2L to Loan5L add to it. With one row
                ' holding Loan1L 400 and Loan2L 150, l1CashEquiv is 400 and l2CashEquiv is 150.
                If Not bPrintWs4 Then
                    If Not oDbReader3.Item("Loan1JointBorrowers") Is DBNull.Value Then
                        L1JointBorrowers = oDbReader3.Item("Loan1JointBorrowers")
                    End If
                    If Not oDbReader3.Item("Loan2JointBorrowers") Is DBNull.Value Then
                        L2JointBorrowers = oDbReader3.Item("Loan2JointBorrowers")
                    End If
                    If Not oDbReader3.Item("Loan1DateStart") Is DBNull.Value Then
                        dLoan1AmtMade = oDbReader3.Item("Loan1DateStart")
                    End If
                    If Not oDbReader3.Item("Loan1DateEnd") Is DBNull.Value Then
                        dLoan1AmtDischarged = oDbReader3.Item("Loan1DateEnd")
                    End If
                    If Not oDbReader3.Item("Loan2DateStart") Is DBNull.Value Then
                        dLoan2AmtMade = oDbReader3.Item("Loan2DateStart")
                    End If
                    If Not oDbReader3.Item("Loan2DateEnd") Is DBNull.Value Then
                        dLoan2AmtDischarged = oDbReader3.Item("Loan2DateEnd")
                    End If
                    If Not oDbReader3.Item("Loan1A") Is DBNull.Value Then
                        Loan1AmountMade = oDbReader3.Item("Loan1A")
                    End If
                    If Not oDbReader3.Item("Loan2A") Is DBNull.Value Then
                        Loan2AmountMade = oDbReader3.Item("Loan2A")
                    End If
                    If Not oDbReader3.Item("Loan1B") Is DBNull.Value Then
                        Loan1AmountDischarged = oDbReader3.Item("Loan1B")
                    End If
                    If Not oDbReader3.Item("Loan2B") Is DBNull.Value Then
                        Loan2AmountDischarged = oDbReader3.Item("Loan2B")
                    End If
                    If Not oDbReader3.Item("Loan1Max") Is DBNull.Value Then
                        Loan1Max = oDbReader3.Item("Loan1Max")
                    End If
                    If Not oDbReader3.Item("Loan2Max") Is DBNull.Value Then
                        Loan2Max = oDbReader3.Item("Loan2Max")
                    End If
                    If Not oDbReader3.Item("Loan1K") Is DBNull.Value Then
                        Loan1K = oDbReader3.Item("Loan1K")
                    End If
                    If Not oDbReader3.Item("Loan2K") Is DBNull.Value Then
                        Loan2K = oDbReader3.Item("Loan2K")
                    End If
                    ' loan 1
                    If Not oDbReader3.Item("Loan1L") Is DBNull.Value Then
                        ' setup the total ws4 for the benefits
                        If dEndWs4Loan = 0 Then
                            dEndWs4Loan = oDbReader3.Item("Loan1L")
                        Else
                            dTotalLoanBenefitsWs4 = oDbReader3.Item("Loan1L")
                        End If
                    End If
                    ' loan 2
                    If Not oDbReader3.Item("Loan2L") Is DBNull.Value Then
                        dTotalLoanBenefitsWs4 = (dTotalLoanBenefitsWs4 + oDbReader3.Item("Loan2L"))
                    End If
                    ' loan 3
                    If Not oDbReader3.Item("Loan3L") Is DBNull.Value Then
                        dTotalLoanBenefitsWs4 = (dTotalLoanBenefitsWs4 + oDbReader3.Item("Loan3L"))
                    End If
                    ' loan 4
                    If Not oDbReader3.Item("Loan4L") Is DBNull.Value Then
                        dTotalLoanBenefitsWs4 = (dTotalLoanBenefitsWs4 + oDbReader3.Item("Loan4L"))
                    End If
                    ' loan 5
                    If Not oDbReader3.Item("Loan5L") Is DBNull.Value Then
                        dTotalLoanBenefitsWs4 = (dTotalLoanBenefitsWs4 + oDbReader3.Item("Loan5L"))
                    End If
                Else
                    ' need overview of total loan benefits
                    ' loan 1
                    If Not oDbReader3.Item("Loan1L") Is DBNull.Value Then
                        ' More than two loans: every LoanNL value of every row adds into
                        ' dEndWs4Loan, which becomes l1CashEquiv. l2CashEquiv and the loan dates
                        ' are then left unset.
                        dEndWs4Loan = (dEndWs4Loan + oDbReader3.Item("Loan1L"))
                    End If
                    ' loan 2
                    If Not oDbReader3.Item("Loan2L") Is DBNull.Value Then
                        dEndWs4Loan = (dEndWs4Loan + oDbReader3.Item("Loan2L"))
                    End If
                    ' loan 3
                    If Not oDbReader3.Item("Loan3L") Is DBNull.Value Then
                        dEndWs4Loan = (dEndWs4Loan + oDbReader3.Item("Loan3L"))
                    End If
                    ' loan 4
                    If Not oDbReader3.Item("Loan4L") Is DBNull.Value Then
                        dEndWs4Loan = (dEndWs4Loan + oDbReader3.Item("Loan4L"))
                    End If
                    ' loan 5
                    If Not oDbReader3.Item("Loan5L") Is DBNull.Value Then
                        dEndWs4Loan = (dEndWs4Loan + oDbReader3.Item("Loan5L"))
                    End If
                End If

            End While
        Catch ex As Exception
            MsgBox("Getting WS4 failed: " & ex.Message)
        Finally
            oDbReader3.Close()
        End Try

        ' get WS5
        Try
            ' All TotalExpenses2 values for the client are summed, and the sum is stored as
            ' QualifyingRelocation.
            sSql = "SELECT TotalExpenses2" & _
            " FROM WS5" & _
            " WHERE ClientID = " & _iclientsId
            oDbCommand4 = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbReader4 = oDbCommand4.ExecuteReader
            While oDbReader4.Read
                ' total expenses
                If Not oDbReader4.Item("TotalExpenses2") Is DBNull.Value Then
                    TotalExpensesWs5 = TotalExpensesWs5 + oDbReader4.Item("TotalExpenses2")
                End If
            End While
        Catch ex As Exception
            MsgBox("Getting WS5 failed: " & ex.Message)
        Finally
            oDbReader4.Close()
        End Try
        ' get WS6
        Try
            ' All TotalTaxPayable values for the client are summed, and the sum is stored as
            ' MileageAllowanceTotal.
            sSql = "SELECT TotalTaxPayable" & _
              " FROM WS6" & _
              " WHERE ClientID = " & _iclientsId
            oDbCommand5 = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbReader5 = oDbCommand5.ExecuteReader
            While oDbReader5.Read
                ' total tax payable
                If Not oDbReader5.Item("TotalTaxPayable") Is DBNull.Value Then
                    dTaxPayable = dTaxPayable + oDbReader5.Item("TotalTaxPayable")
                End If
            End While
        Catch ex As Exception
            MsgBox("Getting WS6 failed: " & ex.Message)
        Finally
            oDbReader5.Close()
        End Try

        ' format date of birth
        If sDateOfBirth <> "" Then
            ' CDate parses the date-of-birth text under the current culture, and the value is
            ' rewritten as dd/MM/yyyy.
            dDateOfBirth = CDate(sDateOfBirth)
            sDateOfBirth = dDateOfBirth.ToString("dd/MM/yyyy")
        End If
        ' Fill P11d db
        Try
            ' As in GenerateP11db, if an assignment here throws, the partly filled row is still
            ' added and saved by the next step.
            drP11d = dsP11d.Tables("P11d").NewRow
            With drP11d
                .Item("ClientId") = _iclientsId
                .Item("EmployersName") = sCompanyName
                .Item("PAYETaxRef") = sPayeRef
                .Item("EmployeesName") = sEmpName
                .Item("WorksNo") = sWorksNo
                .Item("NINo") = sNINo
                .Item("IsDirector") = bIsDirector
                .Item("DateOfBirth") = sDateOfBirth
                .Item("Gender") = sGender

                '  benefit items
                .Item("AssetsDesc") = sAssetsDesc
                .Item("AssetsCost") = dAssetsCost
                .Item("AssetsDeduction") = dAssetsDeduction
                .Item("AssetsTotal") = dAssetsTotal
                .Item("PaymentsDesc") = sPaymentsDesc
                .Item("PaymentsTotalA") = dPaymentsTotalA
                .Item("PaymentsTotalB") = dPaymentsTotalB
                .Item("VouchersGross") = dVouchersGross
                .Item("VouchersDeduction") = dVouchersDeduction
                .Item("VouchersTotal") = dVouchersTotal
                .Item("LivingAccommodationTotal") = dLivingAccommodation
                .Item("MileageAllowanceTotal") = dTaxPayable
                ' cars information
                .Item("C1Make") = Left(C1CarsString, 50)
                .Item("C2Make") = Left(C2CarsString, 50)
                ' A Date that holds Nothing equals Date.MinValue, so these tests leave a date
                ' column unset when the source was null or no such car exists.
                If C1DateReg <> Nothing Then
                    .Item("C1DateReg") = C1DateReg
                End If
                If C2DateReg <> Nothing Then
                    .Item("C2DateReg") = C2DateReg
                End If
                If C1AvailFrom <> Nothing Then
                    .Item("C1AvailFrom") = C1AvailFrom
                End If
                If C2AvailFrom <> Nothing Then
                    .Item("C2AvailFrom") = C2AvailFrom
                End If
                If C1AvailTo <> Nothing Then
                    .Item("C1AvailTo") = C1AvailTo
                End If
                If C2AvailTo <> Nothing Then
                    .Item("C2Avail") = C2AvailTo
                End If
                .Item("C1CO2Emission") = C1CO2Emission
                .Item("C2CO2Emission") = C2CO2Emission
                .Item("c1NoApprovedCO2") = NoApprovedCO2
                .Item("c2NoApprovedCO2") = NoApprovedCO22
                .Item("C1EngineSize") = C1EngineSize
                .Item("C2EngineSize") = C2EngineSize
                .Item("C1Fuel") = C1Fuel
                .Item("C2Fuel") = C2Fuel
                .Item("c1ListPrice") = C1ListPrice
                .Item("c2ListPrice") = C2ListPrice
                .Item("c1AccessoriesAtPurchase") = C1AccessoriesAtPurchase
                .Item("c2AccessoriesAtPurchase") = C2AccessoriesAtPurchase
                .Item("c1AccessoriesAdded") = C1AccessoriesAdded
                .Item("c2AccessoriesAdded") = C2AccessoriesAdded
                .Item("c1CapitalContributions") = C1CapitalContributions
                .Item("c2CapitalContributions") = C2CapitalContributions
                .Item("c1PaidByEmployee") = C1PaidByEmployee
                .Item("c2PaidByEmployee") = C2PaidByEmployee
                .Item("c1CashEquiv") = c1CashEquiv
                .Item("c2CashEquiv") = c2CashEquiv
                .Item("TotalCashEquiv") = TotCashEquiv
                .Item("c1FuelCashEquiv") = c1FuelCashEquiv
                .Item("c2FuelCashEquiv") = c2FuelCashEquiv
                .Item("TotalFuelCashEquiv") = TotFuelCashEquiv

                ' From 2005 the overall and per-car fuel-withdrawn dates and reinstated flags are
                ' written, with Date.MinValue where no date was found. Earlier years write only
                ' the overall date and flag, and set both per-car dates to Date.MinValue.
                If m_TaxYear >= 2005 Then
                    If DateFuelWithdrawn <> Nothing Then
                        .Item("DateFuelWithdrawn") = DateFuelWithdrawn
                    Else
                        .Item("DateFuelWithdrawn") = Date.MinValue
                    End If
                    If DateFuelWithdrawn1 <> Nothing Then
                        .Item("c1DateFuelWithdrawn") = DateFuelWithdrawn1
                    Else
                        .Item("c1DateFuelWithdrawn") = Date.MinValue
                    End If
                    If DateFuelWithdrawn2 <> Nothing Then
                        .Item("c2DateFuelWithdrawn") = DateFuelWithdrawn2
                    Else
                        .Item("c2DateFuelWithdrawn") = Date.MinValue
                    End If
                    .Item("Reinstated") = FuelReinstatedBool
                    .Item("c1Reinstated") = FuelReinstated1Bool
                    .Item("c2Reinstated") = FuelReinstated2Bool
                Else
                    If DateFuelWithdrawn <> Nothing Then
                        .Item("DateFuelWithdrawn") = DateFuelWithdrawn
                    Else
                        .Item("DateFuelWithdrawn") = Date.MinValue
                    End If
                    .Item("c1DateFuelWithdrawn") = Date.MinValue
                    .Item("c2DateFuelWithdrawn") = Date.MinValue
                    .Item("Reinstated") = FuelReinstatedBool
                End If

                .Item("VansCashEqiv") = dVansAmount
                .Item("VansFuelCharge") = dVanFuelCharge
                ' With more than two loans the per-loan amount columns are left unset, and the
                ' total of every loan goes to l1CashEquiv.
                If Not bPrintWs4 Then
                    .Item("l1JointBorrowers") = L1JointBorrowers
                    .Item("l2JointBorrowers") = L2JointBorrowers
                    .Item("l1AmmtLoanMade") = Loan1AmountMade
                    .Item("l2AmmtLoanMade") = Loan2AmountMade
                    .Item("l1AmmtLoanDisharged") = Loan1AmountDischarged
                    .Item("l2AmmtLoanDisharged") = Loan2AmountDischarged
                    .Item("l1MaxAmmtOutstanding") = Loan1Max
                    .Item("l2MaxAmmtOutstanding") = Loan2Max
                    .Item("l1TotalIntPaid") = Loan1K
                    .Item("l2TotalIntPaid") = Loan2K
                End If
                If dLoan1AmtMade <> Nothing Then
                    .Item("l1DateLoanMade") = dLoan1AmtMade
                End If
                If dLoan2AmtMade <> Nothing Then
                    .Item("l2DateLoanMade") = dLoan2AmtMade
                End If
                If dLoan1AmtDischarged <> Nothing Then
                    .Item("l1DateLoanDischarged") = dLoan1AmtDischarged
                End If
                If dLoan2AmtDischarged <> Nothing Then
                    .Item("l2DateLoanDischarged") = dLoan2AmtDischarged
                End If
                .Item("l1CashEquiv") = dEndWs4Loan
                If Not bPrintWs4 Then
                    .Item("l2CashEquiv") = dTotalLoanBenefitsWs4
                End If
                ' LoansCount takes the WS4 loan count that was kept in iCarsCount.
                .Item("LoansCount") = iCarsCount
                .Item("PrivateMedicalCost") = dMedicalCost
                .Item("PrivateMedicalDed") = dMedicalDed
                .Item("PrivateMedicalCashEquiv") = dMedicalCashEquiv
                .Item("QualifyingRelocation") = TotalExpensesWs5
                .Item("ServicesSuppliedCost") = dServicesCost
                .Item("ServicesSuppliedDed") = dServicesDed
                .Item("ServicesSuppliedCashEquiv") = dServicesCashEquiv

                .Item("AssetsDisposalDesc") = sDisposalDesc
                .Item("AssetsDisposalAnnualValue") = dDisposalAnnualValue
                .Item("AssetsDisposalDed") = dDisposalDed
                .Item("AssetsDisposalCashEquiv") = dDisposalCashEquiv
                .Item("Shares") = SharesCheck
                .Item("1OtherItemsDesc") = sOther1Desc
                .Item("1OtherItemsCost") = dOther1Cost
                .Item("1OtherItemsDed") = dOther1Ded
                .Item("1OtherItemsCashEquiv") = dOther1CashEquiv
                .Item("2OtherItemsDesc") = sOther2Desc
                .Item("2OtherItemsCost") = dOther2Cost
                .Item("2OtherItemsDed") = dOther2Ded
                .Item("2OtherItemsCashEquiv") = dOther2CashEquiv
                .Item("OtherItemsTaxPaid") = dTaxPaid
                .Item("ExpPayTravelleingCost") = dTravelCost
                .Item("ExpPayTavellingDed") = dTravelDed
                .Item("ExpPayTravellingCashEquiv") = dTravelCashEquiv
                .Item("ExpPayEntertainmentYes") = sEntertainment
                .Item("ExpPayEntertainmentCost") = dEntertainmentCost
                .Item("ExpPayEntertainmentDed") = dEntertainmentDed
                .Item("ExpPayEntertainmentCashEquiv") = dEntertainmentCashEquiv
                .Item("ExpPayGeneralCost") = dGeneralCost
                .Item("ExpPayGeneralDed") = dGeneralDed
                .Item("ExpPayGeneralCashEquiv") = dGeneralCashEquiv
                .Item("ExpPayPhoneCost") = dPhoneCost
                .Item("ExpPayPhoneDed") = dPhoneDed
                .Item("ExpPayPhoneCashEquiv") = dPhoneCashEquiv
                .Item("ExpPayRelocationCost") = dRelocationCost
                .Item("ExpPayRelocationDed") = dRelocationDed
                .Item("ExpPayRelocationCashEquiv") = dRelocationCashEquiv
                .Item("ExpPayOtherDesc") = sExpOtherDesc
                .Item("ExpPayOtherCost") = dExpOtherCost
                .Item("ExpPayOtherDed") = dExpOtherDed
                .Item("ExpPayOtherCashEquiv") = dExpOtherCashEquiv
            End With
        Catch ex As Exception
            MsgBox("Adding into datarow failed: " & ex.Message)
        End Try

        Try
            ' add row to p11d table
            dsP11d.Tables("P11d").Rows.Add(drP11d)
            oAdapter.Update(dsP11d, "P11d")
            bSuccess = True
        Catch ex As Exception
            MsgBox("Adding row failed: " & ex.Message)
        End Try
        cnP11d.Close()
        Return bSuccess
    End Function
    ''' <summary>
    ''' Empties the P11d table through the shared cnP11d and leaves the connection closed.
    ''' GenerateP11db calls this before regenerating rows, so its totals start from an empty table.
    ''' </summary>
    Public Sub ClearP11d()
        Dim sSql As String
        Dim oCommand As OleDb.OleDbCommand
        ' open required database
        Dim sDirectory As String = Globals.DataPath
        Dim sProvider As String
        sProvider = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"

        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If
        sSql = "DELETE FROM [P11d]"
        oCommand = New OleDb.OleDbCommand(sSql, cnP11d)
        oCommand.ExecuteNonQuery()
        cnP11d.Close()

    End Sub
    ''' <summary>
    ''' Builds one P9d row for a client. It sums Cost and Total from General per BenefitID and
    ''' SubBenefitId and sorts the sums into the P9d columns. It then regenerates WS1 and WS5
    ''' through cReports, reads accommodation and expense figures from them, and writes the row.
    ''' With Multiple True only this client's earlier P9d rows are deleted; otherwise the table is
    ''' emptied. Returns True when the row was saved.
    ''' </summary>
    Public Function GenerateP9D(ByRef _iClientId As Integer, ByRef _TaxYear As Integer, Optional ByVal Multiple As Boolean = False) As Boolean
        ' vars for storing vars in db
        Dim CashValue As Double
        Dim oAdapter As OleDb.OleDbDataAdapter
        Dim Econtributions As Double
        Dim Eightd As Double
        Dim dmisce_u8e As Double
        Dim BEightd As Double
        Dim EightC17 As Double
        Dim EigthV As Double
        Dim BU17 As Double
        Dim eightg17 As Double
        Dim BT17 As Double
        Dim dRate As Double
        Dim oDbReader As OleDb.OleDbDataReader
        Dim dRent As Double
        ' This local ds has the same name as the class field, so P9d work never touches the
        ' DataSet used by GenerateP46Cars.
        Dim ds As DataSet
        Dim AThreev As Double
        Dim cashequiv As Double
        Dim Address As String
        Dim sAccountsRef As String, sWorksNumber As String, sEmployeeName As String
        Dim sCompanyName As String, sNINo As String, sPayeRef As String
        Dim bSuccess As Boolean = False
        Dim oDbCommandBuilder As OleDb.OleDbCommandBuilder
        Dim oDbCommand As OleDb.OleDbCommand
        Dim oDbCommand1 As OleDb.OleDbCommand
        Dim oDbCommand2 As OleDb.OleDbCommand
        Dim dCostAmount As Double
        Dim drNewRow As DataRow
        Dim oDbReader1 As OleDb.OleDbDataReader
        Dim oDbReader2 As OleDb.OleDbDataReader
        Dim dAmount As Double
        Dim iBenefitId As Integer
        Dim iSubBenefitId As Integer
        Dim sDirectory As String = Globals.DataPath
        Dim sProvider As String = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"

        ' first open all required dbs
        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        Dim sSql As String, sSqlWs1 As String, sSqlWs5 As String
        ' set up P9d table
        Try
            ds = New DataSet()
            oAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM P9d", cnP11d)
            oDbCommandBuilder = New OleDb.OleDbCommandBuilder(oAdapter)
            oAdapter.FillSchema(ds, SchemaType.Source, "P9d")
        Catch ex As Exception
            MessageBox.Show("Create objects for adding records to table P9D" & vbCrLf & ex.Message)
        End Try

        ' delete p9d database if requested
        Try
            Dim sSource As String
            If Multiple Then
                sSource = "DELETE FROM [P9d] WHERE ClientId = " & _iClientId
            Else
                sSource = "DELETE FROM [P9d]"
            End If

            oDbCommand1 = New OleDb.OleDbCommand(sSource, cnP11d)
            oDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("Delete existing rows from table P9D" & vbCrLf & ex.Message)
        End Try

        ' connection to client benefit db, for getting benefits
        Try
            ' The query groups by BenefitID and SubBenefitId, so each reader row is already a
            ' total. Two General rows for benefit 8, sub id 1, with Total 10 and 15 arrive as one
            ' row with amount 25.
            sSql = "SELECT BenefitID, SubBenefitId, sum(Cost) as costamount, sum(Total) as amount" & _
                   " FROM([General]) WHERE clientId = " & _iClientId & " AND TaxYear = " & _TaxYear & _
                   " GROUP BY BenefitID, SubBenefitId"
            oDbCommand = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbCommand.CommandType = CommandType.Text
            oDbReader = oDbCommand.ExecuteReader
        Catch ex As Exception
            MessageBox.Show("Set up connection and dataReader of benefit db:" & vbCrLf & ex.Message)
        End Try

        Dim oWs1 As cReports
        ' process benefit records
        Try
            While oDbReader.Read

                If oDbReader.Item("BenefitID") IsNot DBNull.Value Then
                    iBenefitId = oDbReader.Item("BenefitID")
                Else
                    iBenefitId = 0
                End If
                If oDbReader.Item("SubBenefitId") IsNot DBNull.Value Then
                    iSubBenefitId = oDbReader.Item("SubBenefitId")
                Else
                    iSubBenefitId = 0
                End If
                If oDbReader.Item("amount") IsNot DBNull.Value Then
                    dAmount = oDbReader.Item("amount")
                Else
                    dAmount = 0
                End If
                If oDbReader.Item("costamount") IsNot DBNull.Value Then
                    dCostAmount = oDbReader.Item("costamount")
                Else
                    dCostAmount = 0
                End If
                ' Most benefit ids use the summed Total, but benefit 3 uses the summed Cost. Ids
                ' not listed, and sub ids outside the cases shown, are ignored.
                Select Case iBenefitId
                    Case 1, 14, 15, 16, 17, 18, 19, 21, 22, 23
                        Eightd += dAmount
                    Case 2
                        EightC17 += dAmount
                    Case 24
                        dmisce_u8e += dAmount
                    Case 3
                        ' SubBenefitId is zero-based, so adding 1 maps sub id 0 to Case 1. For
                        ' benefit 3, sub ids 0, 1 and 2 feed three separate totals.
                        Select Case iSubBenefitId + 1
                            Case 1
                                BU17 += dCostAmount
                            Case 2
                                AThreev += dCostAmount
                            Case 3
                                eightg17 += dCostAmount
                        End Select
                    Case 8
                        ' Benefit 8 splits the same way over sub ids 0 to 3, but using the summed
                        ' Total.
                        Select Case iSubBenefitId + 1
                            Case 1
                                cashequiv += dAmount
                            Case 2
                                BEightd += dAmount
                            Case 3
                                EigthV += dAmount
                            Case 4
                                BT17 += dAmount
                        End Select
                    Case 9
                        Econtributions += dAmount
                End Select
            End While
            oDbReader.Close()

            ' get WS1 database information
            oWs1 = New cReports(m_TaxYear)
            ' WS1 is regenerated for this client before it is read. Only the first WS1 row is used
            ' here, whereas GenerateP11d sums every WS1 row.
            oWs1.GenerateWS1(_iClientId, _TaxYear)

            sSqlWs1 = "SELECT Address, rent, accomodation, ECalc, RCalc, RateableValue" & _
                   " FROM WS1" & _
                   " WHERE clientId = " & _iClientId
            oDbCommand1 = New OleDb.OleDbCommand(sSqlWs1, cnP11d)
            oDbCommand1.CommandType = CommandType.Text
            oDbReader1 = oDbCommand1.ExecuteReader(CommandBehavior.SingleRow)
            If oDbReader1.Read Then
                If Not oDbReader1.Item("Address") Is DBNull.Value Then
                    Address = oDbReader1.Item("Address")
                Else
                    Address = ""
                End If
                If Not oDbReader1.Item("ECalc") Is DBNull.Value Then
                    dRate = oDbReader1.Item("ECalc")
                Else
                    dRate = 0
                End If
                If Not oDbReader1.Item("RCalc") Is DBNull.Value Then
                    ' dRate ends as the larger of ECalc and RCalc, so ECalc 200 with RCalc 350
                    ' gives 350. CashValue then takes 350 when the rent is 300, and 400 when the
                    ' rent is 400.
                    dRate = IIf(oDbReader1.Item("RCalc") > dRate, oDbReader1.Item("RCalc"), dRate)
                End If
                If Not oDbReader1.Item("rent") Is DBNull.Value Then
                    dRent = oDbReader1.Item("rent")
                Else
                    dRent = 0
                End If
                ' Use the higher of the rate and the rent
                CashValue = IIf(dRate < dRent, dRent, dRate)
            Else
                dRate = 0
                dRent = 0
                CashValue = 0
            End If
            oDbReader1.Close()
            ' get WS5 database information for expense totals
            oWs1.GenerateWS5(_iClientId, _TaxYear)
            sSqlWs5 = "SELECT TotalExpenses2" & _
                   " FROM WS5" & _
                   " WHERE clientId = " & _iClientId
            oDbCommand2 = New OleDb.OleDbCommand(sSqlWs5, cnP11d)
            oDbCommand2.CommandType = CommandType.Text
            oDbReader2 = oDbCommand2.ExecuteReader
            While oDbReader2.Read
                If Not oDbReader2.Item("TotalExpenses2") Is DBNull.Value Then
                    ' WS5 expense totals are added to the figure from General benefits 1, 14 to 19
                    ' and 21 to 23, forming one amount before the threshold below is applied.
                    Eightd = Eightd + oDbReader2.Item("TotalExpenses2")
                End If
            End While
            oDbReader2.Close()

            ' expense payments of 25 or less are not reported
            Eightd = IIf(Eightd <= 25, 0, Eightd)
        Catch ex As Exception
            MessageBox.Show("Error processing the benefit records" & vbCrLf & ex.Message)
        Finally
            oDbReader.Close()
        End Try

        ' add records to this row
        Try
            drNewRow = ds.Tables("P9d").NewRow
            ' get additional client details from ClientData table
            Dim oClientObject As New ClientMaintenance.objClientMaintenance
            Dim sBirthDate As String = "", sGender As String = ""
            oClientObject.GetClientDetails(_iClientId, sCompanyName, sPayeRef, sAccountsRef, sEmployeeName, sWorksNumber, sNINo, sBirthDate, sGender)
            ' The birth-date text needs at least 10 characters, with day, month and year at
            ' positions 0, 3 and 6; '01-02-1980' becomes '01/02/1980'. A shorter value makes
            ' Substring throw, and the Catch then skips the row.
            If Not sBirthDate = "" Then
                sBirthDate = sBirthDate.Substring(0, 2) & "/" & sBirthDate.Substring(3, 2) & "/" & sBirthDate.Substring(6, 4)
            End If
            With drNewRow
                .Item("ClientId") = _iClientId
                .Item("employersName") = sCompanyName
                .Item("PAYETaxRef") = sPayeRef
                .Item("EmplyeeName") = sEmployeeName
                .Item("WorksNumber") = sWorksNumber
                .Item("EmployeeNINo") = sNINo
                .Item("ExpensePacyments") = Eightd
                .Item("OtherNIContributions") = BU17
                .Item("OtherPHBills") = AThreev
                .Item("OtherGifts") = dmisce_u8e
                .Item("OtherNotMarketValue") = EightC17
                .Item("AnyOtherPayment") = eightg17
                .Item("TravelVouchers") = cashequiv
                .Item("GiftVouchers") = BEightd
                .Item("MealVouchers") = EigthV
                .Item("OtherVouchers") = BT17
                .Item("CreditCardsProvided") = Econtributions
                ' An empty address leaves the column unset rather than storing an empty string.
                If Not (Address = "") Then
                    .Item("Address") = Address
                End If
                .Item("Rate") = dRate
                .Item("Rent") = dRent
                .Item("CashValue") = CashValue
                .Item("OtherPaymentDescription") = " "
                ' add date of birth details 
                .Item("DateOfBirth") = sBirthDate
                .Item("Gender") = sGender
            End With

            ' add row to p9d table
            ds.Tables("P9d").Rows.Add(drNewRow)
            oAdapter.Update(ds, "P9d")

            bSuccess = True
        Catch ex As Exception
            MessageBox.Show("Add record to dataSet" & vbCrLf & ex.Message)
        End Try
        cnP11d.Close()

        ' return success of code
        Return bSuccess

    End Function
    ''' <summary>
    ''' Empties P9d through a local connection that has the same name as the field, leaving cnP11d
    ''' untouched.
    ''' </summary>
    Public Sub ClearP9d()
        Dim oCommand As OleDb.OleDbCommand
        Dim cnP11d As OleDb.OleDbConnection
        Dim sProvider As String, sSql As String
        ' open required database
        Dim sDirectory As String = Globals.DataPath
        sProvider = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"

        cnP11d = New OleDb.OleDbConnection(sProvider)

        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If
        sSql = "DELETE FROM [P9d]"
        oCommand = New OleDb.OleDbCommand(sSql, cnP11d)
        oCommand.ExecuteNonQuery()
        cnP11d.Close()

    End Sub
    ' clear old cars report records at the beginning for the individual cars
    Public Sub ClearCarsReport()
        Dim Commands As OleDb.OleDbCommand
        Dim cnP11d As OleDb.OleDbConnection
        Dim sProvider As String, sSql As String
        ' open required database
        Dim sDirectory As String = Globals.DataPath
        sProvider = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDirectory & "P11d.mdb"

        ' Uses a local connection, like ClearP9d, so the shared cnP11d field is not affected.
        cnP11d = New OleDb.OleDbConnection(sProvider)

        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If
        sSql = "DELETE FROM CarsReport"
        Commands = New OleDb.OleDbCommand(sSql, cnP11d)
        Commands.ExecuteNonQuery()
        cnP11d.Close()
    End Sub
    ''' <summary>
    ''' Copies the client details and one WS2 car into a CarsReport row, using the C1 columns for
    ''' every car. It applies the same null and CO2 rules as the car 1 fields in GenerateP11d, and
    ''' columns whose WS2 value is null stay unset. The reader must already be on the car's row, and
    ''' the caller adds the row to the table.
    ''' </summary>
    Private Sub BuildCarsReport(ByVal drCar As OleDb.OleDbDataReader, ByVal drCurrent As DataRow, ByVal _iclientsId As Integer, ByVal EmployerName As String, _
                ByVal sPAYERef As String, ByVal EmployeeName As String, ByVal WorksNumber As String, ByVal NINo As String, ByVal bIsDirector As Boolean)
        Dim sCarString As String
        With drCurrent
            .Item("ClientId") = _iclientsId
            .Item("EmployersName") = EmployerName
            .Item("PAYETaxRef") = sPAYERef
            .Item("EmployeesName") = EmployeeName
            .Item("WorksNo") = WorksNumber
            .Item("NINo") = NINo
            .Item("IsDirector") = bIsDirector
            sCarString = drCar("CarMake") & " " & drCar("CarModel")
            .Item("C1Make") = sCarString
            If Not drCar("FirstReg") Is DBNull.Value Then
                .Item("C1DateReg") = drCar("FirstReg")
            End If
            If Not drCar("approvedEmissions") Is DBNull.Value Then
                .Item("C1CO2Emission") = drCar("approvedEmissions")
                If CInt(.Item("C1CO2Emission")) = 0 Then
                    .Item("c1NoApprovedCO2") = True
                End If
            Else
                .Item("c1NoApprovedCO2") = True
            End If
            If Not drCar("engineCapacity") Is DBNull.Value Then
                .Item("C1EngineSize") = drCar("engineCapacity")
            End If
            If Not drCar("3FuelType") Is DBNull.Value Then
                .Item("C1Fuel") = drCar("3FuelType")
            End If
            If Not drCar("AvailFrom") Is DBNull.Value Then
                .Item("C1AvailFrom") = drCar("AvailFrom")
            End If
            If Not drCar("AvailTo") Is DBNull.Value Then
                .Item("C1AvailTo") = drCar("AvailTo")
            End If
            If Not drCar("2ListPrice") Is DBNull.Value Then
                .Item("c1ListPrice") = drCar("2ListPrice")
            End If
            If Not drCar("2Accessories") Is DBNull.Value Then
                .Item("c1AccessoriesAtPurchase") = drCar("2Accessories")
            End If
            If Not drCar("2B") Is DBNull.Value Then
                .Item("c1AccessoriesAdded") = drCar("2B")
            End If
            If Not drCar("2D") Is DBNull.Value Then
                .Item("c1CapitalContributions") = drCar("2D")
            End If
            If Not drCar("5T") Is DBNull.Value Then
                .Item("c1PaidByEmployee") = drCar("5T")
            End If
            If Not drCar("5U") Is DBNull.Value Then
                .Item("c1CashEquiv") = drCar("5U")
            End If
            If m_TaxYear = 2003 Then
                If Not drCar("6X") Is DBNull.Value Then
                    .Item("c1FuelCashEquiv") = drCar("6X")
                End If
            Else
                If Not drCar("9Z") Is DBNull.Value Then
                    .Item("c1FuelCashEquiv") = drCar("9Z")
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes one S198Claim row for each employee in dtEmployees who has a General row for
    ''' m_TaxYear with S198Claim True. Claim ids run from 1 in the order employees are listed, and
    ''' every row carries the IRAddress stored in NICAdjustments for EmployerID. S198Claim is not
    ''' cleared here; ClearS198 empties it. Returns True only when at least one row was added and
    ''' saved.
    ''' </summary>
    Public Function GenerateS198S336Claim(ByVal EmployerID As Integer, ByVal dtEmployees As DataTable) As Boolean
        Dim bSuccess As Boolean = False
        Dim oCommandBuilder As OleDb.OleDbCommandBuilder
        Dim oCommand As OleDb.OleDbCommand
        Dim oAdapter As OleDb.OleDbDataAdapter, oAdapterClaim As OleDb.OleDbDataAdapter = Nothing
        Dim drData As DataRow, drNewRow As DataRow
        Dim oDbDataReader As OleDb.OleDbDataReader
        Dim dsS198S336Claim As DataSet = New DataSet()
        Dim S198ClaimId As Integer
        Dim EmployerAddress As String = " "

        ' Initialise variables
        S198ClaimId = 1

        ' Get the clients which have a S198 claim
        Dim sSql As String
        Try
            ' DISTINCTROW returns each ClientID once, and the tax year is bound as a positional
            ' parameter. Fill opens and closes the connection itself when it is closed.
            sSql = "SELECT DISTINCTROW ClientID FROM [General]" & _
                    " WHERE S198Claim = TRUE AND TaxYear = ?"
            oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
            oAdapter.SelectCommand.Parameters.AddWithValue("TaxYear", m_TaxYear)
            oAdapter.Fill(dsS198S336Claim, "General")
        Catch ex As Exception
            MessageBox.Show("Set up connection and dataReader of benefit db:" & vbCrLf & ex.Message)
        End Try

        ' Get Employers Address from NICAdjustments
        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        ' The IsNot Nothing test lets DBNull through, and assigning DBNull to the String then
        ' throws. The empty Catch keeps the single-space default, as it does for any other failure
        ' here.
        Try
            sSql = "SELECT IRAddress FROM NICAdjustments WHERE ClientID = " & EmployerID
            oCommand = New OleDb.OleDbCommand(sSql, cnP11d)
            oDbDataReader = oCommand.ExecuteReader
            If oDbDataReader.Read Then
                If Not oDbDataReader.Item("IRAddress") Is Nothing Then
                    EmployerAddress = oDbDataReader.Item("IRAddress")
                End If
            End If
        Catch ex As Exception
        End Try

        cnP11d.Close()


        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        Try
            oAdapterClaim = New OleDb.OleDbDataAdapter("SELECT * FROM S198Claim", cnP11d)
            oCommandBuilder = New OleDb.OleDbCommandBuilder(oAdapterClaim)
            oAdapterClaim.FillSchema(dsS198S336Claim, SchemaType.Source, "S198Claim")
        Catch ex As Exception
            MessageBox.Show("Create objects for adding records to table S198Claim" & vbCrLf & ex.Message)
        End Try

        ' dtEmployees must have ClientId, FirstName, Surname, NINO and TaxCode columns. For each
        ' employee, IsS198 scans the fetched General rows.
        For Each drData In dtEmployees.Rows
            If IsS198(drData.Item("ClientId"), dsS198S336Claim.Tables("General")) Then
                drNewRow = dsS198S336Claim.Tables("S198Claim").NewRow
                drNewRow.Item("ClientId") = drData.Item("ClientId")
                drNewRow.Item("ClientName") = drData.Item("FirstName") & " " & drData.Item("Surname")
                drNewRow.Item("NINO") = drData.Item("NINO")
                drNewRow.Item("IRAddress") = EmployerAddress         ' otherwise set to inital value
                drNewRow.Item("TaxCode") = drData.Item("TaxCode")
                drNewRow.Item("S198ClaimId") = S198ClaimId
                drNewRow.Item("TaxYear") = m_TaxYear

                ' add row to claim table
                dsS198S336Claim.Tables("S198Claim").Rows.Add(drNewRow)
                S198ClaimId += 1
            End If
        Next

        ' The counter starts at 1 and rises with each added row, so a value above 1 means at least
        ' one claim row exists to save.
        If S198ClaimId > 1 Then
            oAdapterClaim.Update(dsS198S336Claim, "S198Claim")
            bSuccess = True
        End If

        cnP11d.Close()

        Return bSuccess

    End Function
    ''' <summary>
    ''' Writes one S232Claim row for each employee in dtEmployees who has a Mileage row for
    ''' m_TaxYear with S232Claim True. Each row is stamped with the employer's BusName and
    ''' PAYEReference read from ClientData in CentralDb.mdb. Claim ids run from 1 in list order, and
    ''' True is returned only when at least one row was saved.
    ''' </summary>
    Public Function GenerateS232Claim(ByVal EmployerID As Integer, ByVal dtEmployees As DataTable) As Boolean
        Dim oAdapterClaim As OleDb.OleDbDataAdapter = Nothing
        Dim EmployerName As String
        Dim PAYERef As String
        Dim bSuccess As Boolean = False
        Dim oCommandBuilder As OleDb.OleDbCommandBuilder
        Dim oCommand As OleDb.OleDbCommand
        Dim oAdapter As OleDb.OleDbDataAdapter
        Dim oDbDataReader As OleDb.OleDbDataReader
        Dim drData As DataRow, drNewRow As DataRow
        Dim dsS232Claim As DataSet
        Dim S232ClaimId As Integer
        Dim oClient As New ClientMaintenance.objClientMaintenance

        ' Initialise variables
        dsS232Claim = New DataSet()
        S232ClaimId = 1

        ' Get ClientId for Mileage taxYear = x which have a S232 claim
        Try
            Dim sSql As String = "SELECT DISTINCTROW ClientID FROM [Mileage]" & _
                    " WHERE S232Claim = TRUE" & _
                    " AND TaxYear =" & m_TaxYear
            oAdapter = New OleDb.OleDbDataAdapter(sSql, cnP11d)
            oAdapter.Fill(dsS232Claim, "Mileage")
        Catch ex As Exception
            MessageBox.Show("Set up connection and dataReader of benefit db:" & vbCrLf & ex.Message)
        End Try

        ' Get cnp11d connection required
        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        Try
            oAdapterClaim = New OleDb.OleDbDataAdapter("SELECT * FROM S232Claim", cnP11d)
            oCommandBuilder = New OleDb.OleDbCommandBuilder(oAdapterClaim)
            oAdapterClaim.FillSchema(dsS232Claim, SchemaType.Source, "S232Claim")
        Catch ex As Exception
            MessageBox.Show("Create objects for adding records to table S232Claim" & vbCrLf & ex.Message)
        End Try

        ' Retrieve Employer Details
        If cnConn.State <> ConnectionState.Open Then
            ' cnConn is opened here and closed in the Finally below, so it stays open only for
            ' this one read.
            cnConn.Open()
        End If
        Try
            ' A null BusName or PAYEReference makes its String assignment throw. The error is
            ' shown, and any value not yet read stays Nothing for every claim row.
            Dim sSqlEmployer As String = "SELECT BusName, PAYEReference, Address FROM ClientData" & _
                        " WHERE ClientID = " & _
                        EmployerID
            oCommand = New OleDb.OleDbCommand(sSqlEmployer, cnConn)
            oDbDataReader = oCommand.ExecuteReader
            If oDbDataReader.Read Then
                EmployerName = oDbDataReader.Item("BusName")
                PAYERef = oDbDataReader.Item("PAYEReference")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cnConn.Close()
        End Try


        ' add a claim row for every employee who received a mileage allowance with a claim
        For Each drData In dtEmployees.Rows
            ' Column names are matched without regard to case, so 'ClientiD' finds ClientId.
            ' dtEmployees must also supply Title, FirstName, Surname, Address and NINO.
            If IsS232(drData.Item("ClientiD"), dsS232Claim.Tables("Mileage")) Then
                drNewRow = dsS232Claim.Tables("S232Claim").NewRow
                drNewRow.Item("ClientId") = drData.Item("ClientId")
                drNewRow.Item("ClientName") = drData.Item("Title") & " " & drData.Item("FirstName") & " " & _
                drData.Item("Surname")
                drNewRow.Item("ClientAddress") = drData.Item("Address")
                drNewRow.Item("NINO") = drData.Item("NINO")
                drNewRow.Item("EmployerName") = EmployerName
                drNewRow.Item("PAYERef") = PAYERef
                drNewRow.Item("S232ClaimId") = S232ClaimId
                drNewRow.Item("TaxYear") = m_TaxYear

                ' add row to claim table
                dsS232Claim.Tables("S232Claim").Rows.Add(drNewRow)
                S232ClaimId += 1
            End If
        Next


        If S232ClaimId > 1 Then
            oAdapterClaim.Update(dsS232Claim, "S232Claim")
            bSuccess = True
        End If

        cnP11d.Close()

        Return bSuccess

    End Function
    ''' <summary>
    ''' Linear scan of the distinct ClientID rows. ClientId arrives as a String and is compared with
    ''' the column value through late-bound conversion, so '42' matches 42.
    ''' </summary>
    Private Function IsS198(ByVal ClientId As String, ByVal dtS198 As DataTable) As Boolean
        Dim bS198 As Boolean = False
        Dim drData As DataRow

        For Each drData In dtS198.Rows
            If drData.Item("ClientID") = ClientId Then
                bS198 = True
                Exit For
            End If
        Next

        Return bS198

    End Function
    ''' <summary>
    ''' Same scan as IsS198, run over the Mileage client ids.
    ''' </summary>
    Private Function IsS232(ByVal ClientId As String, ByVal dtS232 As DataTable) As Boolean
        Dim bS232 As Boolean = False
        Dim drData As DataRow

        For Each drData In dtS232.Rows
            If drData.Item("ClientiD") = ClientId Then
                bS232 = True
                Exit For
            End If
        Next

        Return bS232

    End Function
    ''' <summary>
    ''' Empties S232Claim through the shared cnP11d and leaves it closed; GenerateS232Claim only
    ''' adds rows, so this is what removes old claims.
    ''' </summary>
    Public Sub ClearS232()
        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        Dim oDbCommand As OleDb.OleDbCommand
        Dim sSql As String = "DELETE FROM [S232Claim]"
        oDbCommand = New OleDb.OleDbCommand(sSql, cnP11d)
        oDbCommand.ExecuteNonQuery()
        cnP11d.Close()
    End Sub
    ''' <summary>
    ''' Empties S198Claim through the shared cnP11d and leaves it closed; GenerateS198S336Claim only
    ''' adds rows.
    ''' </summary>
    Public Sub ClearS198()
        If cnP11d.State <> ConnectionState.Open Then
            cnP11d.Open()
        End If

        Dim oDbCommand As OleDb.OleDbCommand
        Dim sSql As String = "DELETE FROM [S198Claim]"
        oDbCommand = New OleDb.OleDbCommand(sSql, cnP11d)
        oDbCommand.ExecuteNonQuery()
        cnP11d.Close()
    End Sub
    ' execute sql command against the database
    Public Function ExecuteSql(ByRef _sSql As String, ByRef _cnDatabase As OleDb.OleDbConnection) As Integer
        ' Runs a non-query on the given connection and returns the rows affected, or 0 after
        ' showing the error. The connection is closed in Finally whatever its state before, so a
        ' caller that had it open must reopen it.
        Dim oCommand As OleDb.OleDbCommand
        Dim iRowsAffected As Integer
        Try
            If _cnDatabase.State <> ConnectionState.Open Then
                _cnDatabase.Open()
            End If

            oCommand = New OleDb.OleDbCommand
            oCommand.Connection = _cnDatabase
            oCommand.CommandType = CommandType.Text
            oCommand.CommandText = _sSql
            iRowsAffected = oCommand.ExecuteNonQuery
        Catch ex As Exception
            iRowsAffected = 0
            MessageBox.Show(ex.Message)
        Finally
            _cnDatabase.Close()
            oCommand = Nothing
        End Try
        Return iRowsAffected
    End Function
    ' function to fill a dataset which is dependant on the SQL; returns True on error
    Public Function FillDataSet(ByRef _cnDatabase As OleDb.OleDbConnection, ByRef _dsToFill As DataSet, ByRef _sTable As String, ByRef _sSql As String) As Boolean
        Dim BError As Boolean
        Dim oAdapter As OleDb.OleDbDataAdapter
        ' Any existing table of that name is cleared first, so repeated calls replace rows instead
        ' of adding to them. An empty result is not an error: it returns False with an empty
        ' table. The connection is always closed afterwards.
        Try
            If Not _dsToFill.Tables(_sTable) Is Nothing Then
                _dsToFill.Tables(_sTable).Clear()
            End If

            If _cnDatabase.State <> ConnectionState.Open Then
                _cnDatabase.Open()
            End If
            oAdapter = New OleDb.OleDbDataAdapter(_sSql, _cnDatabase)
            oAdapter.Fill(_dsToFill, _sTable)
            BError = False
        Catch ex As Exception
            BError = True
        Finally
            oAdapter = Nothing
            _cnDatabase.Close()
        End Try
        Return BError
    End Function
    ''' <summary>
    ''' Builds 'Title FirstName Inital. SurName' from the parts that are not blank: 'Dr', 'Abc',
    ''' 'D', 'Xyz' gives 'Dr Abc D. Xyz'. With only a surname the result is just that surname. A
    ''' blank surname leaves a trailing space or '. ', and if all four parts are blank the result is
    ''' Nothing.
    ''' </summary>
    Private Function GetEmployeeName(ByVal drEmployee As DataRow) As Object
        Dim sName As String
        Dim sPart As String = drEmployee("Title").ToString
        If sPart.Trim <> "" Then
            sName = sPart & " "
        End If
        sPart = drEmployee("FirstName").ToString
        If sPart.Trim <> "" Then
            sName = sName & sPart & " "
        End If
        sPart = drEmployee("Inital").ToString
        If sPart.Trim <> "" Then
            sName = sName & sPart & ". "
        End If
        sPart = drEmployee("SurName").ToString
        If sPart.Trim <> "" Then
            sName &= sPart
        End If
        Return sName
    End Function
    ''' <summary>
    ''' Returns the first non-deleted row whose IdName column equals Id, or Nothing. A null id reads
    ''' as -1, so a search for -1 also matches rows with a null id. The found flag is needed because
    ''' after a loop that runs to the end without Exit For, drRow still holds the last row visited.
    ''' </summary>
    Private Function GetDataRow(ByVal Table As DataTable, ByVal Id As Integer, ByVal IdName As String) As DataRow
        Dim drRow As DataRow
        Dim bFound As Boolean = False

        For Each drRow In Table.Rows
            If drRow.RowState <> DataRowState.Deleted Then
                Dim iRowId As Integer
                If drRow(IdName) IsNot DBNull.Value Then
                    iRowId = drRow(IdName)
                Else
                    iRowId = -1
                End If
                If iRowId = Id Then
                    bFound = True
                    Exit For
                End If
            End If
        Next

        If Not bFound Then
            drRow = Nothing
        End If
        Return drRow
    End Function
End Class
