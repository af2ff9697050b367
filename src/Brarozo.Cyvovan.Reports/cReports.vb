' Builds the worksheet tables WS1 to WS6 of a Jet database for one client: accommodation, company
' cars, vans, loans, relocation and mileage. Each GenerateWSn method empties its table, reads the
' client's source records, works the figures out box by box and writes rows back. The constructor
' fixes the tax year's start, end and day count, and the worksheet methods take their dates and
' rate tables from that year, so one instance serves one tax year. WS1 rows go in as INSERT
' statements through ExecuteSql; the other sheets build rows in a DataSet, and a data adapter's
' command builder inserts them. The main connection is opened on demand and closed at method end,
' and ExecuteSql and FillDataSet also close it after every call, so a caller reopens it before its
' next command.
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Date bounds, day count and rate choices all come from the year given to the constructor, while
''' the Generate methods use their own _TaxYear argument only in their SQL filters, so callers pass
''' the same year to both. Each worksheet table keeps only the last run's rows, except that
''' GenerateWS4 can keep other clients' rows when asked.
''' </summary>
Public Class cReports

    ''' <summary>
    ''' Main connection for every worksheet method. Methods open it when it is not already open and
    ''' close it when they finish, and ExecuteSql and FillDataSet close it after each call too.
    ''' </summary>
    Dim cnP11d As OleDbConnection
    ''' <summary>
    ''' Second connection to the same database. Only GenerateWS2 uses it, to keep a second reader
    ''' over the car query open beside the first, which a single OleDb connection does not allow.
    ''' </summary>
    Dim cnP11dClone As OleDbConnection
    ''' <summary>
    ''' Jet provider string shared by both connections, built once in the constructor.
    ''' </summary>
    Dim sProviderP11d As String

    ''' <summary>
    ''' These literal dates only hold until the constructor runs, which replaces each of them from
    ''' TaxYear.
    ''' </summary>
    Private dtTaxYearStart As Date = #4/6/2002#
    Private dtTaxYearEnd As Date = #4/5/2003#
    Private dtIncTaxYearStart As Date = #4/5/2002#
    Private dtIncTaxYearEnd As Date = #4/4/2003#
    Private dtTaxYearEndPlus As Date = #4/6/2003#

    ''' <summary>
    ''' Year in which the tax year ends, e.g. 2013 for 6 April 2012 to 5 April 2013. The percentage
    ''' rules, rate tables and mileage rates below all branch on it.
    ''' </summary>
    Private m_TaxYear As Integer
    ''' <summary>
    ''' Inclusive days from dtTaxYearStart to dtTaxYearEnd, 365 or 366. It is the denominator of
    ''' every proration by days in this class.
    ''' </summary>
    Private m_DaysInYear As Integer

    ''' <summary>
    ''' Changes only when a GenerateWS2 run counts more than two in-year cars; otherwise it keeps
    ''' whatever an earlier run left, starting from 0.
    ''' </summary>
    Private iWs2CarsCount As Integer = 0
    ''' <summary>
    ''' Set by GenerateWS4 only when the last row ends with more than two loans, or to 6 once loans
    ''' overflowed onto a second row; otherwise it keeps its earlier value.
    ''' </summary>
    Private iWs4LoanCount As Integer = 0

    Public Sub New(ByVal TaxYear As Integer)
        'Set up database connection 
        Dim p11dPath As String = Brarozo.Cyvovan.Common.Globals.DataPath
        ' DataPath is joined straight to the file name, so it has to end with a path separator for
        ' P11d.mdb to be found.
        sProviderP11d = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & p11dPath & "P11d.mdb"
        cnP11d = New OleDbConnection(sProviderP11d)
        ' Both connections share one connection string but are opened and closed independently.
        cnP11dClone = New OleDbConnection(sProviderP11d)

        'Set the tax year variable and amend the date parameters
        m_TaxYear = TaxYear
        ' The tax year runs from 6 April of the year before TaxYear to 5 April of TaxYear, both
        ' days included: TaxYear 2013 gives 6 Apr 2012 to 5 Apr 2013. dtTaxYearEndPlus is the day
        ' after the year ends.
        dtTaxYearStart = New Date(TaxYear - 1, 4, 6)
        dtTaxYearEnd = New Date(TaxYear, 4, 5)
        dtIncTaxYearEnd = New Date(TaxYear, 4, 5)
        dtIncTaxYearStart = New Date(TaxYear - 1, 4, 4)
        dtTaxYearEndPlus = New Date(TaxYear, 4, 6)

        'Work out the number of days in the tax year
        Dim tsYear As System.TimeSpan
        ' Subtract gives the gap between the dates, one short of an inclusive count, hence the +
        ' 1. For TaxYear 2012 the gap from 6 Apr 2011 to 5 Apr 2012 is 365 and the year has 366
        ' days because it contains 29 Feb 2012; for 2013 it is 364 + 1 = 365.
        tsYear = dtTaxYearEnd.Subtract(dtTaxYearStart)
        m_DaysInYear = tsYear.Days + 1

    End Sub

    ''' <summary>
    ''' Writes one WS1 row per AccommodationRecords row of the client and tax year. It returns False
    ''' when there are no records or when anything throws (after a message box), True otherwise. WS1
    ''' is emptied for all clients before reading, so even a False run leaves it empty. Each row
    ''' carries the annual value or rent figure, the made-good amount and, when the cost is over
    ''' 75,000, the interest-based additional charge.
    ''' </summary>
    Public Function GenerateWS1(ByRef _iClientId As Integer, ByRef _TaxYear As Integer) As Boolean
        'insert rows into the WS1 table for each record that relates to the client id & tax year
        Try
            'Open database connection
            If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()
            ' Jet accepts the DELETE * FROM form. ExecuteSql closes the connection when it
            ' finishes, which is why the same open check is repeated before the select.
            Dim clearQuery As String = "DELETE * FROM WS1"
            ExecuteSql(clearQuery, cnP11d)

            'Open database connection
            If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()
            'Write command to select record from table
            Dim sSql As String = "SELECT AccommodationRecords.Reference, " & _
                          "AccommodationRecords.ClientID, " & _
                          "AccommodationRecords.Description, " & _
                          "AccommodationRecords.PropertyAddress, " & _
                          "AccommodationRecords.EmployerRentpaid, " & _
                          "AccommodationRecords.AnnualValue, " & _
                          "AccommodationRecords.madeGood, " & _
                          "AccommodationRecords.AccommodationCost, " & _
                          "AccommodationRecords.paymentsMadeToCost, " & _
                          "AccommodationRecords.RentpaidByEmployee, " & _
                          "AccommodationRecords.CashEquivalent, " & _
                          "AccommodationRecords.FromDate, " & _
                          "AccommodationRecords.ToDate, " & _
                          "AccommodationRecords.OtherDescription, " & _
                          "AccommodationRecords.FullTaxYear, " & _
                          "AccommodationRecords.Expenses, " & _
                          "AccommodationRecords.Heating, " & _
                          "AccommodationRecords.Lighting, " & _
                          "AccommodationRecords.Repairs, " & _
                          "AccommodationRecords.Other, " & _
                          "AccommodationRecords.FurnitureVal, " & _
                          "AccommodationRecords.FurnitureBen, " & _
                          "AccommodationRecords.RateableValue " & _
                           "FROM AccommodationRecords " & _
                           "WHERE ClientId = """ & _iClientId & """ " & _
                             "And TaxYear = " & _TaxYear
            ' One DataSet holds both the accommodation rows and the InterestRate rows, under
            ' separate table names.
            Dim dsAccommodation As New DataSet
            'Use function to fill the dataset
            FillDataSet(cnP11d, dsAccommodation, "AccommodationRecords", sSql)

            ' Jet reads dates between # signs month first, so the date is formatted MM/dd/yyyy
            ' whatever the machine's regional settings are.
            sSql = "SELECT * FROM InterestRate WHERE DateFrom = #" & dtTaxYearStart.ToString("MM/dd/yyyy") & "#"
            FillDataSet(cnP11d, dsAccommodation, "InterestRate", sSql)
            ' The rate used below is picked by tax year alone: before 2010 it is 6.25, for 2010 it
            ' is 4.75, and from 2011 on it is 4. For m_TaxYear 2012 an excess of 125,000 therefore
            ' gives 125,000 × 4 / 100 = 5,000 of interest.
            Dim interestRate As Decimal
            If m_TaxYear < 2010 Then
                interestRate = CType(6.25, Decimal)
            ElseIf m_TaxYear < 2011 Then
                interestRate = CType(4.75, Decimal)
            Else ' 2011
                interestRate = CType(4, Decimal)
            End If

            'Fill the data table
            If dsAccommodation.Tables("AccommodationRecords").Rows.Count = 0 Then
                ' No accommodation rows: nothing is inserted and False is returned. The Finally
                ' block still closes the connection.
                Return False
            Else
                'Make a local variable for each column in the database
                Dim Cost As Decimal
                Dim Expenses As Boolean
                Dim Heating As Boolean
                Dim Lighting As Boolean
                Dim Repairs As Boolean
                Dim Other As Boolean
                Dim FurnitureVal As Boolean
                Dim FurnitureBen As Boolean
                Dim sAddress As String
                Dim sEmployeeName As String
                Dim sEmployer As String
                Dim sPAYETaxRef As String
                Dim sNINo As String
                Dim sClientID As String
                Dim sEEAddress As String
                Dim sEEFrequency As String
                Dim sEEOther As String
                Dim cAnnualValue As Decimal
                Dim cEmployerRentPaid As Decimal
                Dim cMadeGood As Decimal
                Dim cPaymentsToCost As Decimal
                Dim cContributions As Decimal
                Dim cRentByEmployee As Decimal
                Dim cShareOfCost As Decimal
                Dim cTempExcess As Decimal
                Dim cExcess As Decimal
                Dim cCalcInterest As Decimal
                Dim cRentPaidbyEmployer As Decimal
                Dim cCalcRentPaid As Decimal
                Dim cTempCalcRentPaid As Decimal
                Dim cInterestBenefit As Decimal
                Dim cRentAccom As Decimal
                Dim cTotalBenefit As Decimal
                Dim iDays As Int16
                Dim sDescription As String
                Dim bFullYear As Boolean
                Dim sEESurname As String
                Dim sEEForename As String
                Dim iRecords As Integer
                Dim iCounter As Integer
                Dim dtFromDate As Date
                Dim dtToDate As Date
                Dim sWorksNumber As String
                Dim cr As DataRow
                Dim drAccommodation As DataRow

                Dim cRateableValue As Decimal

                iRecords = dsAccommodation.Tables("AccommodationRecords").Rows.Count

                For iCounter = 0 To iRecords - 1
                    'Get details from the current row in the table. 
                    drAccommodation = dsAccommodation.Tables("AccommodationRecords").Rows(iCounter)
                    ' Each record's flags and description start clear, not as the record before left them.
                    Expenses = False : Heating = False : Lighting = False : Repairs = False : Other = False : FurnitureVal = False : FurnitureBen = False : sDescription = ""

                    ' A fresh lookup object is made for each record. The employer, PAYE reference,
                    ' employee, works number, NI number and name strings passed to it are the ones
                    ' written into this record's INSERT.
                    Dim clientdetails As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance()
                    clientdetails.GetClientDetails(_iClientId, sEmployer, sPAYETaxRef, sEEAddress, sEmployeeName, sWorksNumber, sNINo, sEEFrequency, sEEOther, sEESurname, sEEForename)

                    ' cr is the same row as drAccommodation; all the field reads below go through
                    ' cr.
                    cr = dsAccommodation.Tables("AccommodationRecords").Rows(iCounter)
                    ' ClientID is placed in the INSERT without quotes, so the stored value has to
                    ' be numeric for the statement to parse.
                    sClientID = cr("ClientID").ToString
                    'Street name 
                    sAddress = cr("PropertyAddress").ToString
                    'start month
                    If Not cr("FromDate") Is System.DBNull.Value Then
                        ' A missing FromDate counts as the tax-year start.
                        dtFromDate = cr("FromDate")
                    Else
                        dtFromDate = dtTaxYearStart
                    End If

                    'end month
                    If Not cr("ToDate") Is System.DBNull.Value Then
                        dtToDate = cr("ToDate")
                    Else
                        ' A missing ToDate counts as the tax-year end.
                        dtToDate = dtTaxYearEnd
                    End If
                    'Deal with the scenario where the assignment starts before start of tax yr
                    If dtFromDate < dtTaxYearStart Then
                        ' Clamping both ends to the tax year means the day count below can never
                        ' exceed m_DaysInYear.
                        dtFromDate = dtTaxYearStart
                    End If

                    'Deal with the scenario where the assignment ends after end of tax yr
                    If dtToDate > dtTaxYearEnd Then
                        dtToDate = dtTaxYearEnd
                    End If

                    'Work out duration of assignment
                    iDays = DateDiff(DateInterval.Day, dtFromDate, dtToDate) + 1

                    ' The day count just taken is inclusive, because DateDiff counts day
                    ' boundaries crossed and the + 1 adds the first day: 6 Apr to 5 Oct 2012 gives
                    ' 182 + 1 = 183. A count that reaches m_DaysInYear is a full year. iDays is
                    ' then set to 0, which later makes the interest step skip proration, and 0 is
                    ' what the INSERT writes as Days.
                    If iDays >= m_DaysInYear Then
                        iDays = 0
                        bFullYear = True
                    Else
                        bFullYear = False
                    End If

                    'If they work for full year then use annual value otherwise calculate annual value based on number of days 
                    'For whole of tax yr Calculated value is same as Annual value 

                    If Not bFullYear Then  'If they lived there for less than a full year calc this way 
                        If cr("AnnualValue").ToString <> "" Then
                            ' A part-year annual value is prorated by days: 183 of 366 days on an
                            ' annual value of 2,000 gives 1,000. The / operator on the two
                            ' integers yields a Double, which is converted back to Decimal on
                            ' assignment.
                            cAnnualValue = iDays / m_DaysInYear * CDec(cr("AnnualValue").ToString)
                        Else
                            cAnnualValue = 0
                        End If
                    Else  '     if nothing there then 0 AnnualValue - from hmrc ex example 6 
                        If cr("AnnualValue").ToString <> "" Then
                            ' A full year keeps the stored annual value. The text is converted to
                            ' Decimal implicitly, so a non-numeric value throws into the Catch.
                            cAnnualValue = cr("AnnualValue").ToString
                        Else
                            cAnnualValue = 0
                        End If
                    End If
                    'Employer rent paid 
                    If cr("EmployerRentPaid").ToString <> "" Then
                        ' Null rent counts as 0, because DBNull.ToString gives an empty string.
                        cEmployerRentPaid = cr("EmployerRentPaid").ToString
                    Else
                        cEmployerRentPaid = 0
                    End If
                    'A is the higher of cAnnualValue, cEmployerRentPaid
                    If cAnnualValue > cEmployerRentPaid Then
                        ' A is the greater of the (prorated) annual value and the rent the
                        ' employer paid; on a tie the rent is taken, which is the same amount.
                        cRentByEmployee = cAnnualValue
                    Else
                        cRentByEmployee = cEmployerRentPaid
                    End If
                    If cr("MadeGood").ToString <> "" Then
                        cMadeGood = cr("MadeGood").ToString
                    Else
                        cMadeGood = 0
                    End If

                    ' Made good is capped at A, so an overpayment takes B down to 0 rather than
                    ' below it: A 1,200 with 1,500 made good gives C 1,200 and B 0.
                    cMadeGood = IIf(cMadeGood < cRentByEmployee, cMadeGood, cRentByEmployee)

                    'B = A - C 
                    cContributions = cRentByEmployee - cMadeGood
                    If cContributions < 0 Then
                        cContributions = 0
                    End If

                    'Accommodation cost 
                    If cr("AccommodationCost").ToString <> "" Then
                        ' The cost decides whether the additional charge is worked out at all; a
                        ' blank cost counts as 0 and so skips it.
                        Cost = cr("AccommodationCost").ToString
                    Else
                        Cost = 0
                    End If

                    ' The additional charge applies only when the cost exceeds 75,000. At or
                    ' below that figure, Cost, iDays and the additional-charge figures are written as 0.
                    If Cost > 75000 Then
                        ' Payments towards the cost and the employee's share are only read when
                        ' the charge applies; otherwise they are zeroed in the Else branch.
                        If cr("PaymentsMadeToCost").ToString <> "" Then
                            cPaymentsToCost = cr("PaymentsMadeToCost").ToString
                        Else
                            cPaymentsToCost = 0
                        End If
                        If cr("RentpaidByEmployee").ToString <> "" Then
                            cShareOfCost = cr("RentpaidByEmployee").ToString
                        Else
                            cShareOfCost = 0
                        End If

                        ' Worked through: a cost of 200,000 with 20,000 paid towards it gives
                        ' 180,000, an excess of 105,000 over 75,000, and at a rate of 4 an
                        ' interest figure of 4,200.
                        cTempExcess = Cost - cPaymentsToCost
                        cExcess = cTempExcess - 75000
                        cCalcInterest = cExcess * (interestRate / 100)
                        cRentPaidbyEmployer = cMadeGood
                        ' cRentPaidbyEmployer is the capped made-good amount, so the rent set
                        ' against the interest is RentpaidByEmployee less made good, floored at 0:
                        ' 1,000 less 400 gives 600.
                        cCalcRentPaid = cShareOfCost - cRentPaidbyEmployer
                        If cCalcRentPaid < 0 Then
                            cCalcRentPaid = 0
                        End If
                        If iDays > 0 Then
                            ' Part year: the interest is prorated by days before the rent is taken
                            ' off, so 183 of 366 days on 4,200 gives 2,100, less 600 leaves 1,500.
                            ' A full year (iDays 0) uses the whole 4,200 less 600, which is 3,600.
                            cTempCalcRentPaid = iDays / m_DaysInYear * cCalcInterest
                            cInterestBenefit = cTempCalcRentPaid - cCalcRentPaid
                        Else
                            cInterestBenefit = cCalcInterest - cCalcRentPaid
                        End If

                        ' The interest part is floored at 0 before B is added, so rent above the
                        ' interest does not reduce B.
                        If cInterestBenefit < 0 Then
                            cInterestBenefit = 0
                        End If
                        cRentAccom = cContributions
                        ' The total is the interest part plus B: with B at 800 and the part-year
                        ' figure above, 1,500 + 800 = 2,300.
                        cTotalBenefit = cInterestBenefit + cRentAccom
                        If cTotalBenefit < 0 Then
                            cTotalBenefit = 0
                        End If
                    Else
                        Cost = 0
                        iDays = 0
                        ' Every additional-charge figure is zeroed, so the INSERT writes 0 for
                        ' them rather than values from an earlier record. B itself is kept and is
                        ' still written to ECalc, though the total (RCalc) is 0 on this path.
                        cPaymentsToCost = 0 : cShareOfCost = 0 : cTempExcess = 0 : cExcess = 0 : cCalcInterest = 0 : cRentPaidbyEmployer = 0 : cCalcRentPaid = 0 : cTempCalcRentPaid = 0 : cInterestBenefit = 0 : cRentAccom = 0 : cTotalBenefit = 0
                    End If

                    'Expenses 
                    If Not cr("expenses") Is System.DBNull.Value Then
                        ' Each amount column only sets a flag; the amount itself is not carried
                        ' into WS1. A null or zero amount leaves the flag False from the
                        ' per-record reset.
                        If cr("expenses") > 0 Then
                            Expenses = True
                        End If
                    End If
                    'heating 
                    If Not cr("heating") Is System.DBNull.Value Then
                        If cr("heating") > 0 Then
                            Heating = True
                        End If
                    End If
                    'lighting
                    If Not cr("Lighting") Is System.DBNull.Value Then
                        If cr("Lighting") > 0 Then
                            Lighting = True
                        End If
                    End If
                    'repairs 
                    If Not cr("Repairs") Is System.DBNull.Value Then
                        If cr("Repairs") > 0 Then
                            Repairs = True
                        End If
                    End If
                    'other 
                    If Not cr("Other") Is System.DBNull.Value Then
                        If cr("Other") > 0 Then
                            Other = True
                        End If
                    End If
                    'furniture
                    If Not cr("FurnitureVal") Is System.DBNull.Value Then
                        ' FurnitureVal is tested as a Boolean rather than with > 0; a stored
                        ' number converts to True when it is not zero.
                        If cr("FurnitureVal") Then
                            FurnitureVal = True
                        End If
                    End If
                    'furniture ben
                    If Not cr("FurnitureBen") Is System.DBNull.Value Then
                        If cr("FurnitureBen") > 0 Then
                            FurnitureBen = True
                        End If
                    End If

                    'OtherDescription 
                    If Not cr("OtherDescription") Is System.DBNull.Value Then
                        sDescription = cr("OtherDescription").ToString
                    End If

                    ' The rateable value is only passed through to WS1; it plays no part in the
                    ' figures above.
                    If Not cr("RateableValue") Is System.DBNull.Value Then
                        cRateableValue = cr("RateableValue").ToString
                    Else
                        cRateableValue = 0
                    End If

                    ' Clearing these references does not touch the DataSet, which still holds the
                    ' row.
                    cr = Nothing

                    drAccommodation = Nothing

                    ' Text values are wrapped in double quotes with any embedded double quote
                    ' doubled, which is how Jet escapes them, so a name containing a quote does
                    ' not end the literal early. Numbers go in as their string form and Booleans
                    ' as True or False. The VALUES order must match the column list one for one:
                    ' RCalc takes the total, ECalc takes B, RentAccom takes A, KCalc the interest,
                    ' LCalc the prorated interest, QResult the interest part and FromE takes B
                    ' again.
                    Dim sSSS As String = "INSERT INTO WS1(CostAccom, Accomodation, RCalc, Days, EmployeeName, NINo, WorkNumber, EmployerName, Rent, PAYETaxRef, ECalc, Excess, RentAccom, KCalc, LCalc, AmountGood, Payments, PCalc, Address, QResult, RentM, HCalc, IncludedRent, FromE, bFullTaxYear,OtherBenefits, bExpenses, bHeating, bLighting, bRepairs, bOther, bFurnitureVal,bFurnitureBen, RateableValue, ClientID, EESurname, EEForename) VALUES (" & _
                        Cost & ", " & cAnnualValue & ", " & cTotalBenefit & ", " & iDays & ", """ & _
                        Replace(sEmployeeName, """", """""") & """, """ & Replace(sNINo, """", """""") & """, """ & _
                        Replace(sWorksNumber, """", """""") & """, """ & Replace(sEmployer, """", """""") & """, " & _
                        cEmployerRentPaid & ", """ & Replace(sPAYETaxRef, """", """""") & """, " & _
                        cContributions & ", " & cExcess & ", " & cRentByEmployee & ", " & cCalcInterest & ", " & _
                        cTempCalcRentPaid & ", " & cMadeGood & ", " & cPaymentsToCost & ", " & cCalcRentPaid & ", """ & _
                        Replace(sAddress, """", """""") & """, " & _
                        cInterestBenefit & ", " & cShareOfCost & ", " & cTempExcess & ", " & cRentPaidbyEmployer & ", " & _
                        cRentAccom & ", " & bFullYear & ", """ & Replace(sDescription, """", """""") & """, " & _
                        Expenses & ", " & Heating & ", " & Lighting & ", " & Repairs & ", " & Other & ", " & _
                        FurnitureVal & ", " & FurnitureBen & ", " & cRateableValue & ", " & sClientID & ", """ & _
                        Replace(sEESurname, """", """""") & """, """ & Replace(sEEForename, """", """""") & """)"
                    ' ExecuteSql opens the connection, runs this INSERT and closes the connection
                    ' again for every record. If the INSERT fails it shows the error and returns
                    ' 0, and the loop moves on to the next record.
                    ExecuteSql(sSSS, cnP11d)
                Next
            End If

        Catch ex As Exception

            ' Any exception from the select, a conversion or the client lookup ends the run with
            ' this message and False; rows already inserted stay in WS1.
            MessageBox.Show("An error occurred whilst generating Worksheet 1." & System.Environment.NewLine & System.Environment.NewLine & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        Finally
            ' Closes the connection on every exit, the early Return False included.
            cnP11d.Close()
        End Try
        ' Reached only when records existed and no exception left the Try block.
        Return True
    End Function

    ''' <summary>
    ''' Fills WS1 from the same accommodation records with the same box formulas as GenerateWS1. It
    ''' takes the interest rate from the first InterestRate row dated at the tax-year start (5 when
    ''' there is none), gets the day count from Helper.CalculateNumberOfDays, calls GetClientDetails
    ''' with seven arguments and writes no surname or forename columns. With no records it returns
    ''' False.
    ''' </summary>
    Function xxxGenerateWS1(ByRef _iClientId As Integer, ByRef _TaxYear As Integer) As Boolean

        Dim bRet As Boolean = False

        'insert rows into the WS1 table for each record that relates to the client id & tax year
        Try
            'Open database connection
            If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()
            Dim clearQuery As String = "DELETE * FROM WS1"
            ExecuteSql(clearQuery, cnP11d)

            'Open database connection
            If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()
            'Write command to select record from table
            Dim sSql As String = "SELECT AccommodationRecords.Reference, " & _
                          "AccommodationRecords.ClientID, " & _
                          "AccommodationRecords.Description, " & _
                          "AccommodationRecords.PropertyAddress, " & _
                          "AccommodationRecords.EmployerRentpaid, " & _
                          "AccommodationRecords.AnnualValue, " & _
                          "AccommodationRecords.madeGood, " & _
                          "AccommodationRecords.AccommodationCost, " & _
                          "AccommodationRecords.paymentsMadeToCost, " & _
                          "AccommodationRecords.RentpaidByEmployee, " & _
                          "AccommodationRecords.CashEquivalent, " & _
                          "AccommodationRecords.FromDate, " & _
                          "AccommodationRecords.ToDate, " & _
                          "AccommodationRecords.OtherDescription, " & _
                          "AccommodationRecords.FullTaxYear, " & _
                          "AccommodationRecords.Expenses, " & _
                          "AccommodationRecords.Heating, " & _
                          "AccommodationRecords.Lighting, " & _
                          "AccommodationRecords.Repairs, " & _
                          "AccommodationRecords.Other, " & _
                          "AccommodationRecords.FurnitureVal, " & _
                          "AccommodationRecords.FurnitureBen, " & _
                          "AccommodationRecords.RateableValue " & _
                           "FROM AccommodationRecords " & _
                           "WHERE ClientId = """ & _iClientId & """ " & _
                             "And TaxYear = " & _TaxYear
            Dim dsAccommodation As New DataSet
            'Use function to fill the dataset
            FillDataSet(cnP11d, dsAccommodation, "AccommodationRecords", sSql)

            ' Here the date is concatenated inside single quotes in the current culture's short
            ' format.
            sSql = "SELECT * FROM InterestRate WHERE DateFrom = '" & dtTaxYearStart & "'"
            FillDataSet(cnP11d, dsAccommodation, "InterestRate", sSql)
            Dim interestRate As Decimal
            ' Rows.Count is used as the condition, so any non-zero count counts as True and the
            ' InterestRate column of the first row is taken.
            If dsAccommodation.Tables("InterestRate").Rows.Count Then
                interestRate = dsAccommodation.Tables("InterestRate").Rows(0)("InterestRate")
            Else
                'should never get here
                interestRate = 5
            End If

            'Fill the data table
            If dsAccommodation.Tables("AccommodationRecords").Rows.Count = 0 Then
                ' bRet is still False here, so a client with no records gets False.
                Return bRet
            Else
                'Make a local variable for each column in the database
                Dim Cost As Decimal
                Dim Expenses As Boolean
                Dim Heating As Boolean
                Dim Lighting As Boolean
                Dim Repairs As Boolean
                Dim Other As Boolean
                Dim FurnitureVal As Boolean
                Dim FurnitureBen As Boolean
                Dim sAddress As String
                Dim sEmployeeName As String
                Dim sEmployer As String
                Dim sPAYETaxRef As String
                Dim sNINo As String
                Dim sClientID As String
                Dim sEEAddress As String
                Dim cAnnualValue As Decimal
                Dim cEmployerRentPaid As Decimal
                Dim cMadeGood As Decimal
                Dim cPaymentsToCost As Decimal
                Dim cContributions As Decimal
                Dim cRentByEmployee As Decimal
                Dim cShareOfCost As Decimal
                Dim cTempExcess As Decimal
                Dim cExcess As Decimal
                Dim cCalcInterest As Decimal
                Dim cRentPaidbyEmployer As Decimal
                Dim cCalcRentPaid As Decimal
                Dim cTempCalcRentPaid As Decimal
                Dim cInterestBenefit As Decimal
                Dim cRentAccom As Decimal
                Dim cTotalBenefit As Decimal
                Dim iDays As Int16
                Dim sDescription As String
                Dim bFullYear As Boolean
                Dim iRecords As Integer
                Dim iCounter As Integer
                Dim dtFromDate As Date
                Dim dtToDate As Date
                Dim sWorksNumber As String
                Dim cr As DataRow
                Dim drAccommodation As DataRow

                Dim cRateableValue As Decimal

                iRecords = dsAccommodation.Tables("AccommodationRecords").Rows.Count

                For iCounter = 0 To iRecords - 1
                    'Get details from the current row in the table. 
                    drAccommodation = dsAccommodation.Tables("AccommodationRecords").Rows(iCounter)

                    Dim clientdetails As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance()
                    ' The seven-argument form of the lookup; the frequency, surname and forename
                    ' strings are not requested.
                    clientdetails.GetClientDetails(_iClientId, sEmployer, sPAYETaxRef, sEEAddress, sEmployeeName, sWorksNumber, sNINo)

                    cr = dsAccommodation.Tables("AccommodationRecords").Rows(iCounter)
                    sClientID = cr("ClientID").ToString
                    'Street name 
                    sAddress = cr("PropertyAddress").ToString
                    'start month
                    If Not cr("FromDate") Is System.DBNull.Value Then
                        dtFromDate = cr("FromDate")
                    Else
                        dtFromDate = dtTaxYearStart
                    End If

                    'end month
                    If Not cr("ToDate") Is System.DBNull.Value Then
                        dtToDate = cr("ToDate")
                    Else
                        dtToDate = dtTaxYearEnd
                    End If
                    'Deal with the scenario where the assignment starts before start of tax yr
                    If dtFromDate < dtTaxYearStart Then
                        dtFromDate = dtTaxYearStart
                    End If

                    'Deal with the scenario where the assignment ends after end of tax yr
                    If dtToDate > dtTaxYearEnd Then
                        dtToDate = dtTaxYearEnd
                    End If

                    'Work out duration of assignment
                    iDays = Helper.CalculateNumberOfDays(dtFromDate, dtToDate)

                    ' As in GenerateWS1, a count that reaches m_DaysInYear is a full year and is
                    ' stored as 0 days from here on.
                    If iDays >= m_DaysInYear Then
                        iDays = 0
                        bFullYear = True
                    Else
                        bFullYear = False
                    End If

                    'If they work for full year then use annual value otherwise calculate annual value based on number of days 
                    'For whole of tax yr Calculated value is same as Annual value 

                    If Not bFullYear Then  'If they lived there for less than a full year calc this way 
                        If cr("AnnualValue").ToString <> "" Then
                            cAnnualValue = iDays / m_DaysInYear * CDec(cr("AnnualValue").ToString)
                        Else
                            cAnnualValue = 0
                        End If
                    Else  '     if nothing there then 0 AnnualValue - from hmrc ex example 6 
                        If cr("AnnualValue").ToString <> "" Then
                            cAnnualValue = cr("AnnualValue").ToString
                        Else
                            cAnnualValue = 0
                        End If
                    End If
                    'Employer rent paid 
                    If cr("EmployerRentPaid").ToString <> "" Then
                        cEmployerRentPaid = cr("EmployerRentPaid").ToString
                    Else
                        cEmployerRentPaid = 0
                    End If
                    'A is the higher of cAnnualValue, cEmployerRentPaid
                    If cAnnualValue > cEmployerRentPaid Then
                        cRentByEmployee = cAnnualValue
                    Else
                        cRentByEmployee = cEmployerRentPaid
                    End If
                    If cr("MadeGood").ToString <> "" Then
                        cMadeGood = cr("MadeGood").ToString
                    Else
                        cMadeGood = 0
                    End If

                    cMadeGood = IIf(cMadeGood < cRentByEmployee, cMadeGood, cRentByEmployee)

                    'B = A - C 
                    cContributions = cRentByEmployee - cMadeGood
                    If cContributions < 0 Then
                        cContributions = 0
                    End If

                    'Accommodation cost 
                    If cr("AccommodationCost").ToString <> "" Then
                        Cost = cr("AccommodationCost").ToString
                    Else
                        Cost = 0
                    End If

                    If Cost > 75000 Then
                        'E = D - 75000
                        'F =  interest on E
                        'L = max(iDays/m_DaysInYear * Interest) - G, 0 ) 
                        If cr("PaymentsMadeToCost").ToString <> "" Then
                            cPaymentsToCost = cr("PaymentsMadeToCost").ToString
                        Else
                            cPaymentsToCost = 0
                        End If
                        If cr("RentpaidByEmployee").ToString <> "" Then
                            cShareOfCost = cr("RentpaidByEmployee").ToString
                        Else
                            cShareOfCost = 0
                        End If

                        cTempExcess = Cost - cPaymentsToCost
                        cExcess = cTempExcess - 75000
                        cCalcInterest = cExcess * (interestRate / 100)
                        cRentPaidbyEmployer = cMadeGood
                        cCalcRentPaid = cShareOfCost - cRentPaidbyEmployer
                        If cCalcRentPaid < 0 Then
                            cCalcRentPaid = 0
                        End If
                        If iDays > 0 Then
                            cTempCalcRentPaid = iDays / m_DaysInYear * cCalcInterest
                            cInterestBenefit = cTempCalcRentPaid - cCalcRentPaid
                        Else
                            cInterestBenefit = cCalcInterest - cCalcRentPaid
                        End If

                        If cInterestBenefit < 0 Then
                            cInterestBenefit = 0
                        End If
                        cRentAccom = cContributions
                        cTotalBenefit = cInterestBenefit + cRentAccom
                        If cTotalBenefit < 0 Then
                            cTotalBenefit = 0
                        End If
                    Else
                        Cost = 0
                        iDays = 0

                    End If

                    'Expenses 
                    If Not cr("expenses") Is System.DBNull.Value Then
                        If cr("expenses") > 0 Then
                            Expenses = True
                        End If
                    End If
                    'heating 
                    If Not cr("heating") Is System.DBNull.Value Then
                        If cr("heating") > 0 Then
                            Heating = True
                        End If
                    End If
                    'lighting
                    If Not cr("Lighting") Is System.DBNull.Value Then
                        If cr("Lighting") > 0 Then
                            Lighting = True
                        End If
                    End If
                    'repairs 
                    If Not cr("Repairs") Is System.DBNull.Value Then
                        If cr("Repairs") > 0 Then
                            Repairs = True
                        End If
                    End If
                    'other 
                    If Not cr("Other") Is System.DBNull.Value Then
                        If cr("Other") > 0 Then
                            Other = True
                        End If
                    End If
                    'furniture
                    If Not cr("FurnitureVal") Is System.DBNull.Value Then
                        If cr("FurnitureVal") Then
                            FurnitureVal = True
                        End If
                    End If
                    'furniture ben
                    If Not cr("FurnitureBen") Is System.DBNull.Value Then
                        If cr("FurnitureBen") > 0 Then
                            FurnitureBen = True
                        End If
                    End If

                    'OtherDescription 
                    If Not cr("OtherDescription") Is System.DBNull.Value Then
                        sDescription = cr("OtherDescription").ToString
                    End If

                    If Not cr("RateableValue") Is System.DBNull.Value Then
                        cRateableValue = cr("RateableValue").ToString
                    Else
                        cRateableValue = 0
                    End If

                    cr = Nothing

                    drAccommodation = Nothing

                    ' Same text escaping as the INSERT in GenerateWS1, over 35 columns ending with
                    ' ClientID.
                    Dim sSSS As String = "INSERT INTO WS1(CostAccom, Accomodation, RCalc, Days, EmployeeName, NINo, WorkNumber, EmployerName, Rent, PAYETaxRef, ECalc, Excess, RentAccom, KCalc, LCalc, AmountGood, Payments, PCalc, Address, QResult, RentM, HCalc, IncludedRent, FromE, bFullTaxYear,OtherBenefits, bExpenses, bHeating, bLighting, bRepairs, bOther, bFurnitureVal, bFurnitureBen, RateableValue, ClientID) VALUES (" & _
                        Cost & ", " & cAnnualValue & ", " & cTotalBenefit & ", " & iDays & ", """ & _
                        Replace(sEmployeeName, """", """""") & """, """ & Replace(sNINo, """", """""") & """, """ & _
                        Replace(sWorksNumber, """", """""") & """, """ & Replace(sEmployer, """", """""") & """, " & _
                        cEmployerRentPaid & ", """ & Replace(sPAYETaxRef, """", """""") & """, " & _
                        cContributions & ", " & cExcess & ", " & cRentByEmployee & ", " & cCalcInterest & ", " & _
                        cTempCalcRentPaid & ", " & cMadeGood & ", " & cPaymentsToCost & ", " & cCalcRentPaid & ", """ & _
                        Replace(sAddress, """", """""") & """, " & _
                        cInterestBenefit & ", " & cShareOfCost & ", " & cTempExcess & ", " & cRentPaidbyEmployer & ", " & _
                        cRentAccom & ", " & bFullYear & ", """ & Replace(sDescription, """", """""") & """, " & _
                        Expenses & ", " & Heating & ", " & Lighting & ", " & Repairs & ", " & Other & ", " & _
                        FurnitureVal & ", " & FurnitureBen & ", " & cRateableValue & ", " & sClientID & ")"
                    ' One ExecuteSql call per record, each of which opens and closes the
                    ' connection.
                    ExecuteSql(sSSS, cnP11d)

                Next

            End If

        Catch ex As Exception

            ' Errors show the bare exception message.
            MessageBox.Show(ex.Message)

        Finally
            cnP11d.Close()

            bRet = True
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Read it after GenerateWS2, the only method that changes it.
    ''' </summary>
    Public ReadOnly Property Ws2CarsCount() As Integer
        Get
            Return iWs2CarsCount
        End Get
    End Property

    ''' <summary>
    ''' Builds ws2 with one row per company car of the client whose withdrawal date is not before
    ''' the tax-year start. Each car goes through price boxes (2A–2E) and one percentage branch
    ''' chosen by registration date, CO2 figure and fuel type: the CO2 tables (4a), the no-CO2
    ''' engine bands (4b), a fixed low-emission percentage (5cc) or the pre-1998 engine bands (4c).
    ''' Then come the reduction for days unavailable and private-use payments (5R–5U, 7R) and the
    ''' fuel figures (6V–6X, 9Q–9Z). Rows are inserted through the command builder at the end.
    ''' Returns True when at least one car was in the year.
    ''' </summary>
    Function GenerateWS2(ByRef _iClientId As Integer, ByRef _TaxYear As Integer) As Boolean

        Dim bRet As Boolean = False
        ' Fuel withdrawal state for the current car: False when a withdrawal date inside the tax
        ' year counts, True when none does or, before 2005, when fuel was reinstated in the same
        ' year.
        Dim bWithDrawn2 As Boolean = False
        ' CO2 figure that separates the low-emission branch from the full CO2 branch, set per car
        ' below: 95 from 2013, 121 before.
        Dim iCo2UsedCarId As Short = 0

        'Open database connection
        If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()
        ' Both connections are opened up front: the DELETEs and the main reader use the first, the
        ' second reader uses the clone.
        If cnP11dClone.State <> ConnectionState.Open Then cnP11dClone.Open()

        Dim sTempEmployerName As String
        Dim sTempEmployeeName As String
        Dim sTempPAYETaxRef As String
        Dim sTempNINo As String
        Dim sTempAddress As String
        Dim sWorksNumber As String
        Dim sTempFrequency As String
        Dim sTempOther As String
        Dim sTempEESurname As String
        Dim sTempEEForename As String
        Dim sCarMake As String
        Dim sCarModel As String
        Dim sApprovedEmissions As String
        Dim sTempDateUnavail As String
        Dim sTempDateEndofUse As String
        Dim sFuelType As String
        Dim dtCarWithdrawn As Date
        Dim dtTempDateReturned As Date
        Dim dtFuelWithdrawn As Date
        Dim registrationDate As Date
        Dim bInTaxYear As Boolean
        Dim bAvailable As Boolean
        Dim bWithdrawn As Boolean
        Dim bWholeYear As Boolean
        Dim bWSCheck As Boolean
        Dim bReInstated As Boolean
        Dim bPetrol As Boolean
        Dim bDiesel As Boolean
        Dim iSCount As Integer
        Dim iWsCount As Short
        Dim iFreqMult As Integer
        Dim iTempCalc As Short
        Dim iCo2Emmission As Short
        Dim iCo2 As Short
        Dim sDTN As Short
        Dim iPercentage As Short
        Dim i4aK As Short
        Dim dEngineSize As Double
        Dim dListPrice As Double
        Dim dListPriceAcc As Double

        'Worksheet boxes
        Dim dA, dB, dC, dD, dE As Double
        Dim s4aF As String
        Dim s4aG1 As String
        Dim s4aG2 As String
        Dim s4aM As String
        Dim s4bG1 As String
        Dim s4bG2 As String
        Dim dH, dK, dJ, dM, dReductionTD, dL, dN, dP As Double
        Dim dQ, dR, dS, dT, d4bJ2, d4bJ3, d4bQ As Double
        Dim d4cQ1, d4cQ2, d4cQ3 As Double
        Dim d5aH, utilisationBandPercentage, d5aN, dUseChargeFuel, d5bJ, d5bN, d5cN As Double
        Dim c5ccN As Decimal
        Dim d5N, d5R, d5S, dTempMontlhUse, d5U As Double
        Dim dBaseFuel, dTempFuelCharge, d6X As Double
        Dim c7R As Decimal
        Dim d9V As Double
        Dim c9Q, c9W, c9Y, c9Z As Decimal
        Dim dFFTW As Decimal

        Dim sSqlString As String

        'Fetch details of all company cars for this client that relate to this tax year that have not been withdrawn
        sSqlString = "SELECT clientCars.dateAvailable, " & _
                    "clientCars.dateWithdrawn, " & _
                     "clientCars.CapitalContribution, " & _
                     "clientCars.YearlyMileage, " & _
                     "clientCars.PrivateUseSum, " & _
                     "clientCars.PrivateFrequency, " & _
                     "clientCars.capitalContribution, " & _
                     "clientCars.privateUseFuel, " & _
                     "clientCars.privateUse, " & _
                     "clientCars.DateFuelWithdrawn, " & _
                     "clientCars.dateFuelReinstated, " & _
                     "clientCars.AdditionalDays, " & _
                     "clientCars.Accessories  ," & _
                     "cars.regno, " & _
                     "cars.make, " & _
                     "cars.model, " & _
                     "cars.dateFirstRegistered, " & _
                     "cars.priceNew, " & _
                     "cars.priceAccessories, " & _
                     "cars.engineSize, " & _
                     "cars.FuelType, " & _
                     "cars.co2Emmission " & _
                     "FROM clientCars LEFT JOIN cars ON clientCars.carsId = cars.carsId " & _
                     "WHERE clientCars.clientid = " & _iClientId & " " & _
                     "AND (clientCars.dateWithdrawn IS NULL " & _
                     "OR clientCars.dateWithdrawn <= " & DateAdd(DateInterval.Year, -50, Now).ToShortDateString & " " & _
                     "OR clientCars.dateWithdrawn >= " & Format$(dtTaxYearEnd, "d") & ")"

        'Perform query
        Dim cmdP11d As New OleDbCommand(sSqlString, cnP11d)
        ' The car query joins clientCars to cars for this client. Throughout this method a
        ' withdrawal or availability date more than fifty years before today stands for no date,
        ' and the reader loop separately drops cars withdrawn before the tax-year start. The clone
        ' command runs the identical SQL on the second connection.
        Dim cmdP11dClone As New OleDbCommand(sSqlString, cnP11dClone)

        Dim sSqlStr As String
        Dim tdsA As New DataSet("ws2")
        ' FillSchema gives tdsA an empty ws2 table with the database's columns and no rows, so
        ' every row added later becomes an INSERT when Update runs; the command builder supplies
        ' that INSERT.
        Dim daFiles As New OleDbDataAdapter("select * from ws2", cnP11d)

        Dim cbFiles As New OleDbCommandBuilder(daFiles)
        daFiles.FillSchema(tdsA, SchemaType.Source, "ws2")
        ' ws2 is emptied for all clients before any car is read, so a run with no cars in the year
        ' leaves it empty.
        Dim daCopy As New OleDbCommand("DELETE FROM ws2", cnP11d)
        'clear the whole table
        daCopy.ExecuteNonQuery()

        ' CarsReport is emptied as well; this method writes nothing back to it.
        sSqlStr = "DELETE FROM CarsReport"
        daCopy = New OleDbCommand(sSqlStr, cnP11d)
        daCopy.ExecuteNonQuery()

        Dim drCar As OleDbDataReader
        Dim drCarClone As OleDbDataReader
        Dim xInsert As DataRow
        Dim rowWs2 As DataRow

        Try
            drCar = cmdP11d.ExecuteReader()
            drCarClone = cmdP11dClone.ExecuteReader
        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

        Dim clientdetails As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance()

        ' Client details are fetched once and copied into every car row.
        clientdetails.GetClientDetails(_iClientId, sTempEmployerName, sTempPAYETaxRef, sTempAddress, sTempEmployeeName, sWorksNumber, sTempNINo, sTempFrequency, sTempOther, sTempEESurname, sTempEEForename)

        Try
        'read in first record 
        drCarClone.Read()
        ' The clone was read once before the loop and is read once more per car, so while drCar is
        ' on one car the clone is on the car after it.
        Do While (drCar.Read())

            bInTaxYear = True

            If (Not drCar("dateWithdrawn") Is System.DBNull.Value) Then
                ' A withdrawal date counts only when it lies within the last fifty years; such a
                ' date before the tax-year start takes the car out of this run, e.g. one withdrawn
                ' 1 Mar 2012 for the year from 6 Apr 2012.
                If drCar("dateWithdrawn") > Now.AddYears(-50) And drCar("dateWithdrawn") < dtTaxYearStart Then
                    bInTaxYear = False
                End If
            End If

            If (bInTaxYear) Then
                ' A single car in the year is enough for the method to return True.
                bRet = True

                ' Every box is reset per car, so a value set by an earlier car's branch cannot
                ' reach this car's row. The % strings are blank placeholders that a branch
                ' overwrites with its percentage.
                sApprovedEmissions = " "
                dListPrice = 0
                dListPriceAcc = 0
                dB = 0
                dA = 0
                dC = 0
                dD = 0
                dE = 0
                sFuelType = " "
                s4aF = " "
                s4aG1 = "%"
                s4aG2 = "%"
                dH = 0
                dK = 0
                dJ = 0
                dM = 0
                i4aK = 0
                dReductionTD = 0
                s4aM = "%"
                dL = 0
                dN = 0
                dP = 0
                s4bG1 = "%"
                s4bG2 = "%"
                dQ = 0
                dR = 0
                dS = 0
                dT = 0
                d4bJ2 = 0
                d4bJ3 = 0
                d4bQ = 0
                d4cQ1 = 0
                d4cQ2 = 0
                d4cQ3 = 0
                d5aH = 0
                utilisationBandPercentage = 0
                d5aN = 0
                dUseChargeFuel = 0
                d5bJ = 0
                d5bN = 0
                d5cN = 0
                d5N = 0
                d5R = 0
                d5S = 0
                dTempMontlhUse = 0
                d5U = 0

                'Approved emissions  set initial values to zero then update with values from the table
                bPetrol = False
                bDiesel = False

                dEngineSize = 0
                dBaseFuel = 0
                dTempFuelCharge = 0
                d6X = 0
                iCo2Emmission = 0
                sDTN = 0
                iPercentage = 0
                c7R = 0
                d9V = 0
                c9Q = 0
                c9W = 0
                c9Y = 0
                c9Z = 0
                bReInstated = False
                dtFuelWithdrawn = Nothing
                dFFTW = 0
                c5ccN = 0

                ' Counts in-year cars only. After the loop the count becomes WsCount on every row
                ' and decides bOnlyCar.
                iSCount = iSCount + 1

                ' A fresh row is created again just before filling, and only that later row is
                ' added to the table, so nothing set on this one is written.
                xInsert = tdsA.Tables("ws2").NewRow

                If Not drCar("EngineSize") Is System.DBNull.Value Then
                    dEngineSize = drCar("EngineSize")
                Else
                    dEngineSize = 0
                End If
                ' A missing CO2 figure becomes 0, which sends a car registered from 1998 down the
                ' no-CO2 branch.
                If Not drCar("co2emmission") Is System.DBNull.Value Then
                    sApprovedEmissions = drCar("co2emmission")
                    iCo2Emmission = drCar("co2emmission")
                Else
                    sApprovedEmissions = CStr(0)
                    iCo2Emmission = 0
                End If

                sCarMake = drCar("make").ToString
                ' Make and model keep at most their first 50 characters; shorter text is left
                ' whole.
                sCarMake = sCarMake.Substring(0, Math.Min(50, sCarMake.Length))
                sCarModel = drCar("model").ToString
                sCarModel = sCarModel.Substring(0, Math.Min(50, sCarModel.Length))

                If Not drCar("dateFirstRegistered") Is System.DBNull.Value Then
                    registrationDate = drCar("dateFirstRegistered")
                Else
                    ' A missing first-registration date is treated as 1 Jan 1998, which passes the
                    ' registered-from-1998 test of the percentage branches.
                    registrationDate = #1/1/1998#
                End If

                ' dtCarWithdrawn holds the date the car became available. No date, or one over
                ' fifty years old, means available from the tax-year start; any other date is
                ' taken as it is and bAvailable becomes False.
                If drCar("dateAvailable") Is System.DBNull.Value Then
                    bAvailable = True
                    dtCarWithdrawn = dtTaxYearStart
                    sTempDateUnavail = " "
                ElseIf drCar("dateAvailable") < Now.AddYears(-50) Then
                    bAvailable = True
                    dtCarWithdrawn = dtTaxYearStart
                    sTempDateUnavail = " "
                Else
                    bAvailable = False
                    dtCarWithdrawn = drCar("dateAvailable")
                End If

                ' Turning the date into a short date string and back through the implicit
                ' conversion drops any time of day, so the day counts below work on whole dates.
                dtCarWithdrawn = dtCarWithdrawn.ToShortDateString

                ' dtTempDateReturned is the last day of use. No withdrawal date, or one over fifty
                ' years old, means the tax-year end, with bWithdrawn True.
                If drCar("dateWithdrawn") Is System.DBNull.Value Then
                    bWithdrawn = True
                    dtTempDateReturned = dtTaxYearEnd
                    sTempDateEndofUse = " "
                ElseIf drCar("dateWithdrawn") < Now.AddYears(-50) Then
                    bWithdrawn = True
                    dtTempDateReturned = dtTaxYearEnd
                    sTempDateEndofUse = " "
                Else
                    bWithdrawn = False
                    dtTempDateReturned = drCar("dateWithdrawn")
                End If

                dtTempDateReturned = dtTempDateReturned.ToShortDateString

                ' Whole year when the car was there from the start (available on or before the
                ' year start, or no date) and until the end (no end date, or one on or after the
                ' year end). Otherwise iTempCalc counts the days it was unavailable.
                If (dtCarWithdrawn <= dtTaxYearStart Or bAvailable) And (bWithdrawn Or dtTempDateReturned >= dtTaxYearEnd) Then
                    bWholeYear = True
                    iTempCalc = 0
                Else
                    iTempCalc = 0
                    bWholeYear = False

                    sTempDateUnavail = dtCarWithdrawn.ToShortDateString
                    sTempDateEndofUse = dtTempDateReturned.ToShortDateString

                    If dtCarWithdrawn >= dtTaxYearStart Then
                        ' Days before the car arrived: available from 6 Jul 2012 in the year from
                        ' 6 Apr 2012 gives 91, capped at the length of the year.
                        iTempCalc = iTempCalc + DateDiff(DateInterval.Day, dtTaxYearStart, dtCarWithdrawn)
                        If iTempCalc > m_DaysInYear Then
                            iTempCalc = m_DaysInYear
                        End If
                    End If
                    If dtTempDateReturned < dtTaxYearEnd Then
                        ' Days after the car went: returned 5 Jan 2013 adds 90 more up to 5 Apr
                        ' 2013, so iTempCalc is 181 for the example.
                        iTempCalc = iTempCalc + DateDiff(DateInterval.Day, dtTempDateReturned, dtTaxYearEnd)
                    End If
                End If

                'If it is withdrawn / reassigned within the year then flag up the fact its been reassigned
                If drCarClone.Read Then
                    If dtTempDateReturned <> drCarClone("dateAvailable") Then
                        If iTempCalc < 30 Then
                        End If
                    End If
                End If

                ' priceNew and capitalContribution are read without a null check. A null in
                ' either throws out of the method after ws2 has been emptied; the readers are
                ' closed on the way out.
                dListPrice = drCar("priceNew")
                If Not drCar("priceAccessories") Is System.DBNull.Value Then
                    dListPriceAcc = drCar("priceAccessories")
                End If

                If Not drCar("Accessories") Is System.DBNull.Value Then
                    If drCar("Accessories") > 100 Then
                        dA = drCar("Accessories")
                    End If
                End If

                ' Worked through: a list price of 20,000 and accessories of 500 give B 20,500. An
                ' Accessories value of 300 on the client's car then makes C 20,800; values of 100
                ' or less there are ignored.
                dB = dListPrice + dListPriceAcc

                'C = total of listprice, accessories, and adaptations gross
                dC = dB + dA

                'D is contribution
                dD = drCar("capitalContribution")

                ' The capital contribution is capped at 5,000: 6,000 paid gives D 5,000 and E =
                ' 20,800 − 5,000 = 15,800 in the example.
                If dD > 5000 Then
                    dD = 5000
                End If

                'E = C - D
                dE = dC - dD

                sFuelType = drCar("FuelType")

                ' From 2012 the fuel letters collapse to three: E stays E, D and L become D, and
                ' every other letter becomes A. Tests further down for letters such as P, B, C, G
                ' or H can therefore only match in years before 2012.
                If m_TaxYear >= 2012 Then
                    Select Case sFuelType
                        Case "E"
                            sFuelType = "E"
                        Case "D", "L"
                            sFuelType = "D"
                        Case Else
                            sFuelType = "A"
                    End Select
                End If

                If m_TaxYear >= 2013 Then
                    ' At or above this figure a car registered from 1998 takes the full CO2
                    ' branch; below it, but above 0, it takes the low-emission branch.
                    iCo2UsedCarId = 95
                Else
                    iCo2UsedCarId = 121
                End If

                ' The branch chosen here decides which boxes the car fills. Cars registered from
                ' 1998 at or over the threshold that are not E use the CO2 tables. Cars registered
                ' from 1998 with no CO2 figure, and any E car, use the no-CO2 engine bands. Those
                ' from 1998 under the threshold get a fixed low-emission percentage, and
                ' everything else falls to the engine bands at the end.
                If registrationDate >= #1/1/1998# And iCo2Emmission >= iCo2UsedCarId And Not (sFuelType = "E") Then

                    iCo2 = iCo2Emmission
                    ' The emission is rounded down to a multiple of 5, so 187 becomes 185. Before
                    ' 2013 this only happens from 125 up, so 121 to 124 keep their value. iCo2
                    ' keeps the unrounded figure for the reduction tests further down.
                    sDTN = iCo2Emmission Mod 5
                    If m_TaxYear < 2013 Then
                        If (iCo2Emmission >= 125) Then
                            iCo2Emmission = iCo2Emmission - sDTN
                        End If
                    Else
                        If (iCo2Emmission >= 95) Then
                            iCo2Emmission = iCo2Emmission - sDTN
                        End If
                    End If

                    ' The figure shown on the sheet is the rounded emission, taken before the
                    ' clamp below.
                    s4aF = iCo2Emmission.ToString & " g/km"

                    'set a cap on the minimum and the maximum
                    Select Case m_TaxYear
                        ' Each year clamps the emission into its table's range; for 2009, for
                        ' example, anything over 235 is treated as 235. From 2013 there is only
                        ' the upper limit of 220.
                        Case Is >= 2013
                            If iCo2Emmission > 220 Then
                                iCo2Emmission = 220
                            End If
                        Case 2012
                            If iCo2Emmission < 121 Then
                                iCo2Emmission = 125
                            ElseIf iCo2Emmission > 225 Then
                                iCo2Emmission = 225
                            End If
                        Case Is >= 2010
                            If iCo2Emmission < 130 Then
                                iCo2Emmission = 130
                            ElseIf iCo2Emmission > 230 Then
                                iCo2Emmission = 230
                            End If
                        Case 2009
                            If iCo2Emmission < 135 Then
                                iCo2Emmission = 135
                            ElseIf iCo2Emmission > 235 Then
                                iCo2Emmission = 235
                            End If
                        Case Is >= 2006
                            If iCo2Emmission < 140 Then
                                iCo2Emmission = 140
                            ElseIf iCo2Emmission > 240 Then
                                iCo2Emmission = 240
                            End If
                        Case 2005
                            If iCo2Emmission < 145 Then
                                iCo2Emmission = 145
                            ElseIf iCo2Emmission > 245 Then
                                iCo2Emmission = 245
                            End If
                        Case Is >= 2003
                            If iCo2Emmission < 165 Then
                                iCo2Emmission = 165
                            ElseIf iCo2Emmission > 265 Then
                                iCo2Emmission = 265
                            End If

                        Case Else
                            If iCo2Emmission < 155 Then
                                iCo2Emmission = 155
                            ElseIf iCo2Emmission > 255 Then
                                iCo2Emmission = 255
                            End If
                    End Select

                    ' Percentage for the clamped emission: for 2013 a D car at 140 g/km gets 22,
                    ' an A car 19.
                    iPercentage = GetCarBenefitPercentageWithCO2(iCo2Emmission, sFuelType.Trim, registrationDate)
                    If m_TaxYear >= 2012 Then
                        ' InStr returns the 1-based position of the fuel letter in the list, so
                        ' any listed letter gives a non-zero, True result. An empty fuel type
                        ' returns 1 and so matches as well.
                        If InStr("AD", sFuelType.Trim) Then
                            s4aG2 = iPercentage.ToString & "%"
                            d5aH = iPercentage
                            ' Int drops any fraction: 22% of 15,810 is 3,478.2, which gives 3,478.
                            dK = Int(iPercentage / 100 * dE)
                        End If
                    ElseIf m_TaxYear >= 2007 Then
                        ' From 2007 to 2011, petrol-type letters and L registered before 2006 fill
                        ' the first column (4aG1 and dH, with no truncation); every other letter,
                        ' D included, fills the second column with the truncated amount.
                        If InStr("BCGHP", sFuelType.Trim) Or (InStr("L", sFuelType.Trim) And registrationDate < #1/1/2006#) Then
                            s4aG1 = iPercentage.ToString & "%"
                            d5aH = iPercentage
                            dH = iPercentage / 100 * dE
                        Else
                            s4aG2 = iPercentage.ToString & "%"
                            d5aH = iPercentage
                            dK = Int(iPercentage / 100 * dE)
                        End If
                    Else
                        ' Before 2007 only the listed petrol letters or D give a percentage; any
                        ' other letter leaves both columns and d5aH at 0.
                        If InStr("BCHLP", sFuelType.Trim) Then
                            s4aG1 = iPercentage.ToString & "%"
                            d5aH = iPercentage
                            dH = iPercentage / 100 * dE
                        ElseIf InStr("D", sFuelType.Trim) Then
                            s4aG2 = iPercentage.ToString & "%"
                            d5aH = iPercentage
                            dK = iPercentage / 100 * dE
                        End If
                    End If

                    'get utilisationbandpercentage
                    If m_TaxYear <= 2006 Then
                        ' Up to 2006, H cars and B or C cars get a deduction: in 2003 as a money
                        ' amount (2% or 1% of E), and in other years as a flat percentage point in
                        ' dJ. From 2007 it is a flat 3 for H, or 2 for B or G.
                        ' utilisationBandPercentage carries the same figure to 5aM.
                        If InStr("H", sFuelType.Trim) Then
                            If m_TaxYear = 2003 Then
                                dJ = dE * 0.02
                                utilisationBandPercentage = 0.02
                            Else
                                dJ = 2
                                utilisationBandPercentage = 2
                            End If

                        ElseIf InStr("BC", sFuelType.Trim) Then
                            If m_TaxYear = 2003 Then
                                dM = dE * 0.01
                                utilisationBandPercentage = 0.01
                            Else
                                dJ = 1
                                utilisationBandPercentage = 1
                            End If
                        End If
                    Else 'after 2006 it is a flat value for J
                        If InStr("H", sFuelType.Trim) Then
                            dJ = 3
                            utilisationBandPercentage = 3
                        ElseIf InStr("BG", sFuelType.Trim) Then
                            dJ = 2
                            utilisationBandPercentage = 2
                        End If
                    End If

                    If m_TaxYear <= 2006 Then
                        If InStr("BH", sFuelType.Trim) Then
                            ' Up to 2006, B and H cars whose unrounded emission is above the
                            ' year's limit keep the deduction already worked out: above 145 in
                            ' 2003, above 135 from 2004. Lower emissions get an extra reduction
                            ' instead.
                            If (iCo2 > 145 And m_TaxYear = 2003) Or (iCo2 > 135 And m_TaxYear >= 2004) Or (iCo2 > 125 And m_TaxYear = 2005) Or (iCo2 > 120 And m_TaxYear >= 2006) Then
                                dN = dJ + dM
                            ElseIf m_TaxYear >= 2006 Then
                                'the reduction is the co2 level taken away from the base value of 145 in steps of 20
                                Dim iCo2Base As Integer = 145 - iCo2
                                ' One extra point per full 20 g/km below the base: in 2006 an
                                ' unrounded 125 gives (145 − 125) / 20 = 1, which is added to the
                                ' deduction.
                                i4aK = Math.Floor(iCo2Base / 20)

                                utilisationBandPercentage = utilisationBandPercentage + i4aK

                            ElseIf m_TaxYear = 2005 Then
                                'the reduction is the co2 level taken away from the base value of 140 in steps of 20
                                Dim iCo2Base As Integer = 140 - iCo2
                                i4aK = Math.Floor(iCo2Base / 20)

                                utilisationBandPercentage = utilisationBandPercentage + i4aK

                            ElseIf m_TaxYear = 2003 Then
                                ' 2003 works the reduction as a money amount: an unrounded 130
                                ' gives 35, then 35 / 20 = 1.75 in dReductionTD, CInt rounds that
                                ' to 2, and dL is 2% of E. iPercentage is reused for this after
                                ' the main percentage has already been written to its string.
                                i4aK = 165 - iCo2
                                dReductionTD = Math.Round(i4aK / 20, 2)
                                'the reduction factor on the %
                                iPercentage = CInt(i4aK / 20)
                                s4aM = iPercentage.ToString & "%"

                                dL = iPercentage / 100 * dE
                            Else  'base value of 155

                                Dim iCo2Base As Integer = 155 - iCo2
                                i4aK = Math.Floor(iCo2Base / 20)

                                utilisationBandPercentage = utilisationBandPercentage + i4aK

                            End If
                        End If
                    End If
                    ' dN is recalculated here for every CO2 car, replacing the value set in the
                    ' limit test, so it ends up as dJ + dM + dL.
                    dN = dJ + dM + dL
                    ' Cash equivalent = percentage amount less deductions. A 2012 A car at 140
                    ' g/km gets 18%; with E at 15,800 and no deductions, dP is 2,844.
                    dP = dK + dH - dN
                    ' Percentage after deductions; it feeds 5N and through it the reduction and
                    ' fuel steps.
                    d5aN = d5aH - utilisationBandPercentage

                ElseIf registrationDate >= #1/1/1998# And iCo2Emmission = 0 Or sFuelType = "E" Then
                    ' And binds tighter than Or, so this branch takes a car registered from 1998
                    ' with no CO2 figure, or any E car whatever its registration date. The
                    ' percentage comes from engine size: a 1,800 cc petrol-type car gets 25.
                    iPercentage = GetCarBenefitPercentageNoCO2(dEngineSize, sFuelType.Trim, registrationDate)
                    If m_TaxYear >= 2012 Then
                        'Petrol
                        If sFuelType = "A" Then
                            s4bG1 = iPercentage.ToString & "%"
                            dUseChargeFuel = iPercentage
                            dQ = iPercentage / 100 * dE
                            'Diesel
                        ElseIf sFuelType = "D" Then
                            s4bG2 = iPercentage.ToString & "%"
                            dR = iPercentage / 100 * dE
                            dUseChargeFuel = iPercentage
                        Else
                            ' From 2012 an E car carries no charge in this branch.
                            dS = 0
                            dUseChargeFuel = 0
                        End If
                    ElseIf m_TaxYear >= 2007 Then
                        If InStr("CGHP", sFuelType.Trim) Or (InStr("L", sFuelType.Trim) And registrationDate < #1/1/2006#) Then
                            s4bG1 = iPercentage.ToString & "%"
                            dUseChargeFuel = iPercentage
                            dQ = iPercentage / 100 * dE
                        ElseIf InStr("D", sFuelType.Trim) Or (InStr("L", sFuelType.Trim) And registrationDate >= #1/1/2006#) Then
                            s4bG2 = iPercentage.ToString & "%"
                            dR = iPercentage / 100 * dE
                            dUseChargeFuel = iPercentage
                        ElseIf InStr("E", sFuelType.Trim) Then
                            ' Before 2010 an E car is charged a flat 15% of E; from 2010 nothing.
                            If m_TaxYear >= 2010 Then
                                dS = 0
                                dUseChargeFuel = 0
                            Else
                                dS = dE * 0.15
                                dUseChargeFuel = 15
                            End If
                        End If
                    Else
                        If InStr("BCHLP", sFuelType.Trim) Then
                            s4bG1 = iPercentage.ToString & "%"
                            dUseChargeFuel = iPercentage
                            dQ = iPercentage / 100 * dE
                        ElseIf InStr("D", sFuelType.Trim) Then
                            s4bG2 = iPercentage.ToString & "%"
                            dR = iPercentage / 100 * dE
                            dUseChargeFuel = iPercentage
                        ElseIf InStr("E", sFuelType.Trim) Then
                            dS = dE * 0.15
                            dUseChargeFuel = 15
                        End If
                    End If

                    'Add the progressions for each of 5a, 5b, and 5c
                    If m_TaxYear >= 2007 Then
                        ' Deductions for this branch: from 2007 an E car loses 6 points (before
                        ' 2010 only), H loses 3 and G loses 2; before 2007 E loses 6, H 2 and B or
                        ' C 1. Each is also taken off as a money amount.
                        If InStr("E", sFuelType.Trim) Then
                            If m_TaxYear >= 2010 Then
                                dT = 0
                                d5bJ = 0
                            Else
                                dT = dE * 0.06
                                d5bJ = 6
                            End If

                        ElseIf InStr("H", sFuelType.Trim) Then
                            d4bJ2 = dE * 0.03
                            d5bJ = 3
                        ElseIf InStr("G", sFuelType.Trim) Then
                            d4bJ2 = dE * 0.02
                            d5bJ = 2
                        End If
                    Else
                        If InStr("E", sFuelType.Trim) Then
                            dT = dE * 0.06
                            d5bJ = 6
                        ElseIf InStr("H", sFuelType.Trim) Then
                            d4bJ2 = dE * 0.02
                            d5bJ = 2
                        ElseIf InStr("BC", sFuelType.Trim) Then
                            d4bJ3 = dE * 0.01
                            d5bJ = 1
                        End If
                    End If

                    ' Net cash equivalent for this branch. A 2008 H car of 1,800 cc (25%) with E
                    ' at 15,800 gives 3,950 less 3% (474), so 3,476, and 5bN is 22.
                    d4bQ = dQ + dR + dS - (dT + d4bJ2 + d4bJ3)
                    d5bN = dUseChargeFuel - d5bJ
                ElseIf registrationDate >= #1/1/1998# And (iCo2Emmission > 0 And iCo2Emmission < iCo2UsedCarId) And Not (sFuelType = "E") Then

                    ' Low-emission cars get a fixed percentage only, with no money boxes. From
                    ' 2012 an A car under 76 g/km gets 5, otherwise 10; a D car gets 8 or 13. So a
                    ' 2012 D car at 110 g/km gets 13.
                    If m_TaxYear >= 2012 Then
                        If sFuelType.Trim = "A" Then
                            If iCo2Emmission < 76 Then
                                c5ccN = 5
                            Else
                                c5ccN = 10
                            End If
                        ElseIf sFuelType = "D" Then
                            If iCo2Emmission < 76 Then
                                c5ccN = 8
                            Else
                                c5ccN = 13
                            End If
                        End If
                    Else
                        ' Before 2012 the petrol-type letters, and L registered before 2006, take
                        ' 5 or 10; everything else, D and later L included, takes 8 or 13. The
                        ' under-76 figure only applies from 2010.
                        If InStr("BCGHP", sFuelType.Trim) Or (sFuelType = "L" And registrationDate < #1/1/2006#) Then
                            If m_TaxYear >= 2010 And iCo2Emmission < 76 Then
                                c5ccN = 5
                            Else
                                c5ccN = 10
                            End If
                        Else
                            If m_TaxYear >= 2010 And iCo2Emmission < 76 Then
                                c5ccN = 8
                            Else
                                c5ccN = 13
                            End If
                        End If

                    End If

                Else
                    ' Cars outside the other branches, such as those registered before 1998, are
                    ' charged by engine size: none recorded or over 2,000 cc 32%, up to 1,400 cc
                    ' 15%, up to 2,000 cc 22%. A 1,600 cc car with E at 10,000 gives 2,200.
                    If dEngineSize = 0 Then
                        'use this if there are no CO2 Details available
                        d4cQ3 = dE * 0.32
                        d5cN = 32

                    ElseIf dEngineSize <= 1400 Then
                        d4cQ1 = dE * 0.15
                        d5cN = 15

                    ElseIf dEngineSize <= 2000 Then
                        d4cQ2 = dE * 0.22
                        d5cN = 22

                    Else
                        d4cQ3 = dE * 0.32
                        d5cN = 32

                    End If

                End If

                ' Proration for days unavailable, taken over the sum of every branch's cash box
                ' (only one branch fills any). 2,844 with 181 of 365 days unavailable gives 5R of
                ' about 1,410.31 and 5S of floor(1,433.69) = 1,433.
                d5R = iTempCalc / m_DaysInYear * (dP + d4bQ + d4cQ1 + d4cQ2 + d4cQ3)
                d5S = dP + d4bQ + d4cQ1 + d4cQ2 + d4cQ3 - d5R
                d5S = Math.Floor(d5S)

                If Not drCar("PrivateFrequency") Is System.DBNull.Value Then
                    ' The frequency code turns the private-use payment into a yearly sum: code 1
                    ' multiplies it by 52, 2 by 12, 3 by 4, 4 by 1, and 0 gives nothing. Code 2
                    ' with 50 gives 600.
                    Select Case CInt(drCar("PrivateFrequency"))
                        Case 0
                            iFreqMult = 0
                        Case 1
                            iFreqMult = 52
                        Case 2
                            iFreqMult = 12
                        Case 3
                            iFreqMult = 4
                        Case 4
                            iFreqMult = 1
                    End Select
                End If
                If Not drCar("PrivateUseSum") Is System.DBNull.Value Then
                    dTempMontlhUse = drCar("PrivateUseSum") * iFreqMult
                End If
                ' 5U is the cash equivalent less private-use payments, rounded.
                d5U = d5S - dTempMontlhUse

                d5U = Math.Round(d5U)

                ' Only one of 5aN, 5bN, 5cN and 5ccN is non-zero for a car, so 5N is that car's
                ' final percentage.
                d5N = d5aN + d5bN + d5cN + c5ccN

                'put in the fuel calcs
                d6X = 0

                bDiesel = False

                bPetrol = False

                If m_TaxYear > 2003 Then
                    ' After 2003, 7R, 5S and 5U are recalculated from 5N. 18% of 15,800 is 2,844;
                    ' prorated for 181 of 365 days and rounded up, that gives 7R 1,411. Then 5S =
                    ' floor(2,844 − 1,411) = 1,433, and 600 of payments leaves 5U 833. For 2003
                    ' the earlier 5R, 5S and 5U stand.
                    Dim dLTemp As Decimal = Math.Ceiling(Int(d5N / 100 * dE) * iTempCalc / m_DaysInYear)
                    c7R = dLTemp
                    Dim dLTemp2 As Decimal = (d5N / 100 * dE) - c7R

                    d5S = Math.Floor(CDbl(dLTemp2))

                    d5U = d5S - dTempMontlhUse

                    d5U = Math.Floor(d5U)
                End If

                ' Payments larger than the cash equivalent leave 5U at 0.
                If d5U < 0 Then
                    d5U = 0
                End If

                'If we are using medium private use we need to add a flag
                If Not drCar("privateUse") Is System.DBNull.Value Then
                    ' Fuel figures are only worked out when the privateUse flag is set. With the
                    ' flag null, the engine size written for the car is 0; with it False, nothing
                    ' changes.
                    If drCar("privateUse") = True Then
                        'check if there is a date for reinstated 
                        'if there is compare it with the tax yr start and end date 
                        'if between them then leave it 
                        'if not between them then null it

                        If Not drCar("DateFuelWithdrawn") Is System.DBNull.Value Then
                            dtFuelWithdrawn = drCar("DateFuelWithdrawn")
                        Else
                            ' No withdrawal date becomes five days before the year start, which
                            ' the range test below treats as outside the year.
                            dtFuelWithdrawn = dtTaxYearStart.AddDays(-5)
                        End If
                        bReInstated = False
                        ' A fuel withdrawal date inside the tax year counts. A reinstatement also
                        ' inside the year sets bReInstated, and before 2005 it cancels the
                        ' withdrawal altogether.
                        If dtFuelWithdrawn >= Me.dtTaxYearStart And dtFuelWithdrawn <= Me.dtTaxYearEnd Then

                            dtFuelWithdrawn = drCar("DateFuelWithdrawn")
                            bWithDrawn2 = False
                            If Not drCar("DateFuelReinstated") Is System.DBNull.Value Then
                                If drCar("DateFuelReinstated") >= dtTaxYearStart And drCar("DateFuelReinstated") <= dtTaxYearEnd Then
                                    bReInstated = True
                                    If m_TaxYear < 2005 Then
                                        dtFuelWithdrawn = Nothing : bWithDrawn2 = True
                                    End If
                                End If
                            End If
                        Else
                            dtFuelWithdrawn = Nothing  'otherwise causes the sheet to think it is not available as it doesn't replace it
                            bWithDrawn2 = True
                        End If
                        If bReInstated = False And bWithDrawn2 = False Then
                            ' Days between fuel withdrawal and the car's last day of use, counted
                            ' only when fuel was withdrawn in the year and not reinstated.
                            c9W = Math.Abs(DateDiff(DateInterval.Day, dtFuelWithdrawn, dtTempDateReturned))
                        Else
                            c9W = 0
                        End If

                        If Not drCar("PrivateUseFuel") Is System.DBNull.Value Then
                            ' The remaining fuel figures are only filled when PrivateUseFuel is
                            ' False.
                            If drCar("PrivateUseFuel") = False Then
                                If m_TaxYear > 2012 Then
                                    ' 9V is a fixed figure chosen by tax year, times the car's
                                    ' percentage: for 2013 at 19% it is 20,200 × 0.19 = 3,838.
                                    d9V = (20200 * (d5N / 100))
                                ElseIf m_TaxYear > 2011 Then
                                    d9V = (18800 * (d5N / 100))
                                ElseIf m_TaxYear > 2010 Then
                                    d9V = (18000 * (d5N / 100))
                                ElseIf m_TaxYear > 2009 Then
                                    d9V = (16900 * (d5N / 100))
                                Else
                                    d9V = (14400 * (d5N / 100))
                                End If

                                ' 9Q is the number of days the car was unavailable.
                                c9Q = iTempCalc

                                ' bPetrol covers P, H, B and C, and bDiesel covers D and L. With
                                ' the letters used from 2012, only D can set a flag.
                                If sFuelType.Trim = "P" Then
                                    bPetrol = True
                                End If

                                If sFuelType.Trim = "H" Then
                                    bPetrol = True
                                End If

                                If sFuelType.Trim = "B" Then
                                    bPetrol = True
                                End If

                                If sFuelType.Trim = "C" Then
                                    bPetrol = True
                                End If

                                If sFuelType.Trim = "D" Then
                                    bDiesel = True
                                End If

                                If sFuelType.Trim = "L" Then
                                    bDiesel = True
                                End If

                                ' The base amount comes from engine size and fuel letter.
                                dBaseFuel = GetFuelScaleCharge(dEngineSize, sFuelType.Trim)

                                ' 6W prorates the base over the days unavailable and 6X is the
                                ' rest: 2,850 with 181 of 365 days gives about 1,413 and 1,437.
                                dTempFuelCharge = iTempCalc / m_DaysInYear * dBaseFuel

                                If Not bWithDrawn2 Then
                                    ' dFFTW is the number of days from fuel withdrawal to the date
                                    ' the car became available; a positive gap is taken off 9W.
                                    dFFTW = DateDiff("d", dtFuelWithdrawn, dtCarWithdrawn)

                                    If dFFTW > 0 Then
                                        c9W = c9W - dFFTW
                                    End If
                                End If

                                If dTempFuelCharge < dBaseFuel Then
                                    d6X = dBaseFuel - dTempFuelCharge
                                End If

                                ' 9Y prorates 9V by the days in 9Q and 9W, rounded up, and 9Z is
                                ' what remains: 3,838 with 181 days and 9W at 0, out of 365, gives
                                ' 1,904 and 1,934.
                                c9Y = Math.Ceiling(d9V * (c9Q + c9W) / m_DaysInYear)

                                c9Z = d9V - c9Y

                            End If
                        End If
                    End If
                Else
                    ' Without a privateUse value the engine capacity is written as 0.
                    dEngineSize = 0
                End If

                ' Only this row is added to ws2.
                xInsert = tdsA.Tables("ws2").NewRow
                With xInsert
                    .Item("ClientId") = _iClientId
                    .Item("EmployerName") = sTempEmployerName
                    .Item("PAYETaxRef") = sTempPAYETaxRef
                    .Item("EmployeeName") = sTempEmployeeName
                    .Item("WorksNumber") = sWorksNumber
                    .Item("NINo") = sTempNINo
                    .Item("EESurname") = sTempEESurname
                    .Item("EEForename") = sTempEEForename

                    .Item("CarMake") = sCarMake
                    .Item("CarModel") = sCarModel
                    .Item("FirstReg") = registrationDate.ToShortDateString

                    .Item("approvedEmissions") = sApprovedEmissions
                    .Item("bWholeYear") = bWholeYear

                    ' AvailFrom is written only for a real availability date after the year start,
                    ' and AvailTo only for a real return date before the year end; otherwise both
                    ' are left unset.
                    If Not bAvailable And dtCarWithdrawn > dtTaxYearStart Then .Item("AvailFrom") = dtCarWithdrawn.ToShortDateString

                    If (Not bWithdrawn) And (dtTempDateReturned < dtTaxYearEnd) Then .Item("AvailTo") = dtTempDateReturned.ToShortDateString

                    .Item("DaysUnavail") = iTempCalc
                    ' bOnlyCar and WsCount get interim values here; both are overwritten on every
                    ' row once all cars are counted.
                    .Item("bOnlyCar") = bWSCheck
                    .Item("WsCount") = iWsCount

                    .Item("2ListPrice") = dListPrice
                    .Item("2Accessories") = dListPriceAcc

                    ' 2A receives dB (list price plus accessories) and 2B receives dA (the client
                    ' car's Accessories figure).
                    .Item("2A") = dB
                    .Item("2B") = dA
                    .Item("2C") = dC
                    .Item("2d") = dD
                    .Item("2E") = dE

                    .Item("3FuelType") = sFuelType

                    .Item("4aF") = s4aF
                    .Item("4aG1") = s4aG1
                    .Item("4aG2") = s4aG2
                    .Item("4aH1") = dH
                    ' 4aH2 takes dK, the amount in the second column, while 4aJ1 and 4aJ2 take dJ
                    ' and dM.
                    .Item("4aH2") = dK
                    .Item("4aJ1") = dJ
                    .Item("4aJ2") = dM
                    .Item("4aK") = i4aK
                    .Item("4aL") = dReductionTD
                    .Item("4aM") = s4aM
                    .Item("4aN") = dL
                    .Item("4aP") = dN
                    .Item("4aQ") = dP

                    .Item("4bG1") = s4bG1
                    .Item("4bG2") = s4bG2
                    .Item("4bH1") = dQ
                    .Item("4bH2") = dR
                    .Item("4bH3") = dS
                    .Item("4bJ1") = dT
                    .Item("4bJ2") = d4bJ2
                    .Item("4bJ3") = d4bJ3
                    .Item("4bQ") = d4bQ

                    .Item("4cQ1") = d4cQ1
                    .Item("4cQ2") = d4cQ2
                    .Item("4cQ3") = d4cQ3

                    .Item("5aH") = d5aH
                    ' 5aM holds utilisationBandPercentage, the deduction from the main percentage.
                    .Item("5aM") = utilisationBandPercentage
                    .Item("5aN") = d5aN
                    .Item("5bH") = dUseChargeFuel
                    .Item("5bJ") = d5bJ
                    .Item("5bN") = d5bN
                    .Item("5cN") = d5cN
                    .Item("5ccN") = c5ccN
                    .Item("5N") = d5N

                    .Item("5R") = d5R
                    .Item("5S") = d5S
                    .Item("5T") = dTempMontlhUse
                    .Item("5U") = d5U

                    .Item("bFuelPetrol") = bPetrol
                    .Item("bFuelDiesel") = bDiesel

                    'engine capacity field up size or down size
                    .Item("EngineCapacity") = dEngineSize

                    .Item("6V") = dBaseFuel
                    .Item("6W") = dTempFuelCharge
                    .Item("6X") = d6X

                    .Item("7R") = c7R

                    .Item("9V") = d9V
                    .Item("9Q") = c9Q
                    .Item("9W") = c9W
                    .Item("9Y") = c9Y

                    .Item("FuelReinstated") = bReInstated

                    ' A fuel withdrawal date is written only when it counted and falls before the
                    ' year end; otherwise Date.MinValue goes in as a short date string.
                    If Not bWithDrawn2 And dtFuelWithdrawn < dtTaxYearEnd Then
                        .Item("DateFuelWithdrawn") = dtFuelWithdrawn.ToShortDateString
                    Else
                        .Item("DateFuelWithdrawn") = Date.MinValue.ToShortDateString
                    End If

                    .Item("9Z") = c9Z

                    ' EndEdit on a detached row only closes the edit; the row joins the table on
                    ' the next statement.
                    .EndEdit()
                End With

                tdsA.Tables("ws2").Rows.Add(xInsert)

            End If

        Loop
        Finally
            ' A car that throws, e.g. on a null list price, still closes both readers.
            drCar.Close()
            drCarClone.Close()
        End Try
        'write records to the mdb

        If iSCount > 1 Then
            ' bOnlyCar is True when no more than one in-year car was found.
            bWSCheck = False
        Else
            bWSCheck = True
        End If

        If iSCount > 2 Then
            ' The shared count only changes when more than two cars were found.
            iWs2CarsCount = iSCount
        End If

        ' Every row gets the final count and flag, replacing the values written during the loop.
        For Each rowWs2 In tdsA.Tables("ws2").Rows
            rowWs2("WSCount") = iSCount
            rowWs2("bOnlyCar") = bWSCheck
        Next

        ' Inserts all the added rows through the command builder's INSERT.
        daFiles.Update(tdsA, "ws2")

        daCopy = Nothing
        cbFiles = Nothing
        daFiles = Nothing

        tdsA = Nothing

        cmdP11d = Nothing
        ' Both connections are closed once the rows are written.
        cnP11d.Close()
        cnP11dClone.Close()

        Return bRet
    End Function

    ''' <summary>
    ''' Builds ws3 with one row per van of the client still in use after the tax-year start. An
    ''' exclusive van gets a standard charge reduced for days before and after use, days other
    ''' clients used it and long unavailable spells, less the private contribution; those results
    ''' add up in dTempCalcS. A shared van gets the charge reduced for days outside the sharers'
    ''' combined period and for long unavailable or exclusive spells, summed in dTempShareP. After
    ''' the loop the shared total is split among the sharers and the summary boxes go on the first
    ''' row. Returns True when there was at least one van.
    ''' </summary>
    Function GenerateWS3(ByRef _iClientsId As Integer, ByRef _TaxYear As Integer) As Boolean

        Dim bRet As Boolean = False

        Try
            'Declare local variables 
            Dim sTempEmployerName As String
            Dim sTempEmployeeName As String
            Dim sTempPAYETaxRef As String
            Dim sTempAddress As String
            Dim sTempNINo As String
            Dim sEEWorksNumber As String

            Dim bTempExclusiveUse As Boolean
            Dim bTempAfter1stJuly As Boolean
            Dim dTempStandCharge As Double
            Dim iTempDays1 As Int16
            Dim iTempDays2 As Int16
            Dim iTempDays3 As Int16
            Dim iTempDays4 As Int16
            Dim iTempDaysTotal As Int16
            Dim dTempCalcB As Double
            Dim dTempCalcC As Double
            Dim dTempCalcD As Double
            Dim dTempCalcE As Double
            Dim dTempCalcF As Double
            Dim dTempCalcG As Double
            Dim dTempCalcH As Double
            Dim dTempCalcJ As Double
            Dim bTempAfter1AfterJuly As Boolean
            Dim dTempStandCharge2 As Double

            Dim bTempShared As Boolean
            Dim iTempSharedDays1 As Int16
            Dim iTempSharedDays2 As Int16
            Dim iTempSharedDays3 As Int16
            Dim iTempSharedDays4 As Int16
            Dim iTempSharedDaysTotal As Int16

            Dim dTempCalcL As Double
            Dim dTempCalcM As Double
            Dim dTempCalcN As Double
            Dim dTempCalcP As Double

            'Variables to check number of vans shared usage 
            Dim iTempSharedNo As Int16
            Dim iTempSharVanNumber As Int16
            Dim iTempExclusiveNo As Int16
            Dim dTempShareA As Double
            Dim dTempShareP As Double
            Dim dTempCalcS As Double

            'Variables used for assessing the shared costs
            Dim iReader As Int16
            Dim ipRet As Int16
            Dim drShared As OleDbDataReader

            'Open database connection
            If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()

            Dim cmdP11d As New OleDbCommand
            cmdP11d.Connection = cnP11d
            cmdP11d.CommandType = CommandType.Text

            Dim clientdetails As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance
            ' The seven-argument lookup requests no surname or forename; ws3 rows carry none.
            clientdetails.GetClientDetails(_iClientsId, sTempEmployerName, sTempPAYETaxRef, sTempAddress, sTempEmployeeName, sEEWorksNumber, sTempNINo)

            'first empty out the table 
            Dim clearQuery As String = "DELETE FROM ws3"
            Dim daCopy As OleDbCommand = New OleDbCommand(clearQuery, cnP11d)
            ' ws3 is emptied for all clients before any van is read.
            daCopy.ExecuteNonQuery()

            ' Vans whose use ends after the tax-year start or has no end date, ordered by the
            ' exclusive-use flag so exclusive and shared vans come in two groups. Dates are
            ' formatted month first for Jet.
            Dim sSql As String = "SELECT vans.registration, " & _
                                    "vans.firstRegistered, " & _
                                    "clientsVans.clientsVansId, " & _
                                    " clientsVans.vansId, " & _
                                    "clientsVans.dateUsedFrom, " & _
                                    "clientsVans.dateUsedTo, " & _
                                    "clientsVans.exclusiveUse, " & _
                                    "clientsVans.contributionPrivate, " & _
                                    "clientsVans.contributionShared " & _
                                    "FROM clientsVans left join vans on clientsvans.vansId = vans.vansId " & _
                                    "WHERE clientsVans.clientsId = " & _iClientsId & " " & _
                                    "AND (clientsVans.dateUsedto IS NULL OR clientsVans.dateUsedTo > #" & dtTaxYearStart.ToString("MM/dd/yyyy") & "#) ORDER BY clientsVans.exclusiveUse"

            Dim dsVans As New DataSet
            FillDataSet(cnP11d, dsVans, "vans", sSql)

            ' No vans: False, with ws3 already emptied.
            If dsVans.Tables("vans").Rows.Count = 0 Then
                Return False
            End If

            'create a data adapter for the ws3 table
            Dim daFiles As New OleDbDataAdapter("select * from ws3", cnP11d)

            Dim cbFiles As New OleDbCommandBuilder(daFiles)

            ' FillSchema adds an empty ws3 table to the same DataSet as the vans, so van i and ws3
            ' row i line up by index.
            daFiles.FillSchema(dsVans, SchemaType.Source, "ws3")

            Dim iRecordCount As Integer

            For iRecordCount = 0 To dsVans.Tables("vans").Rows.Count - 1

                bRet = True

                ' Per-van figures restart at 0. dTempCalcS, dTempShareA, dTempShareP and the
                ' counters are not reset here, because they accumulate across vans.
                bTempExclusiveUse = False
                bTempAfter1stJuly = False
                dTempStandCharge = 0
                iTempDays1 = 0
                iTempDays2 = 0
                iTempDays3 = 0
                iTempDays4 = 0
                iTempDaysTotal = 0
                dTempCalcB = 0
                dTempCalcC = 0
                dTempCalcD = 0
                dTempCalcE = 0
                dTempCalcF = 0
                dTempCalcG = 0
                dTempCalcH = 0
                dTempCalcJ = 0
                dTempStandCharge2 = 0
                bTempShared = False
                bTempAfter1AfterJuly = False
                iTempSharedDays1 = 0
                iTempSharedDays2 = 0
                iTempSharedDays3 = 0
                iTempSharedDays4 = 0
                iTempSharedDaysTotal = 0
                dTempCalcL = 0
                dTempCalcM = 0
                dTempCalcN = 0
                dTempCalcP = 0

                'Add a row to the current ws3 table which should be empty
                Dim rowWs3 As DataRow = dsVans.Tables("ws3").NewRow

                ' The row is added before the calculations, so it sits at index iRecordCount even
                ' when the calculation for this van throws.
                dsVans.Tables("ws3").Rows.Add(rowWs3)

                Try
                    'Read the record from the database and check for the exclusive field
                    If CBool(dsVans.Tables("vans").Rows(iRecordCount)("exclusiveUse")) Then
                        bTempExclusiveUse = True
                        iTempExclusiveNo = iTempExclusiveNo + 1
                        ' Days before the client started using the van: a start on 5 Jun 2012 in
                        ' the year from 6 Apr 2012 gives 60. A start on or before the year start
                        ' gives nothing.
                        ipRet = CShort(DateDiff(DateInterval.Day, dtTaxYearStart, (CType(dsVans.Tables("vans").Rows(iRecordCount)("dateusedfrom"), Date))))
                        If ipRet > 0 Then
                            iTempDays1 = ipRet
                        End If
                        'if end date then do the start and end date else do the date from start
                        If Not dsVans.Tables("vans").Rows(iRecordCount)("dateusedto") Is System.DBNull.Value Then
                            ' Days after use ended, up to the year end; no end date leaves days2
                            ' at 0.
                            ipRet = CShort(DateDiff(DateInterval.Day, CType(dsVans.Tables("vans").Rows(iRecordCount)("dateusedto"), Date), dtTaxYearEnd))

                            If ipRet > 0 Then
                                iTempDays2 = ipRet
                            End If

                        End If
                        ' Finds other clients' use of the same van that starts on or before this
                        ' client's start and, when this use has an end date, ends on or after it.
                        Dim sEESqlString As String = "SELECT dateUsedFrom, dateUsedTo FROM clientsVans " & _
                                                     "WHERE vansId = " & dsVans.Tables("vans").Rows(iRecordCount)("vansID") & " " & _
                                                     "AND clientsId <> " & _iClientsId & " " & _
                                                     "AND dateUsedFrom <= #" & CDate(dsVans.Tables("vans").Rows(iRecordCount)("dateUsedFrom")).ToString("MM/dd/yyyy") & "# "

                        If Not dsVans.Tables("vans").Rows(iRecordCount)("dateUsedTo") Is System.DBNull.Value Then
                            sEESqlString = sEESqlString & "AND dateUsedTo >= #" & CDate(dsVans.Tables("vans").Rows(iRecordCount)("dateUsedTo")).ToString("MM/dd/yyyy") & "#"
                        End If

                        If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()

                        cmdP11d.CommandText = sEESqlString
                        drShared = cmdP11d.ExecuteReader()

                        While drShared.Read()

                            Dim dtTempDateUsedTo As Date
                            Dim dtTempDateUsedFrom As Date

                            '================ get the from date if dates overlap ==========
                            If drShared("dateUsedFrom") > dtTaxYearStart Then
                                ' Each of these periods is clipped to the tax year before its days
                                ' are added.
                                dtTempDateUsedFrom = drShared("dateUsedFrom")
                            Else
                                dtTempDateUsedFrom = dtTaxYearStart
                            End If

                            '================ get the to date if dates overlap ==========
                            If drShared("DateUsedTo") < dtTaxYearEnd Then
                                dtTempDateUsedTo = drShared("DateUsedTo")
                            Else
                                dtTempDateUsedTo = dtTaxYearEnd
                            End If

                            ' DateDiff without + 1, so 1 May to 31 May adds 30.
                            iTempDays3 = iTempDays3 + DateDiff(DateInterval.Day, dtTempDateUsedFrom, dtTempDateUsedTo)

                        End While

                        drShared.Close()

                        '>>>>>>>>>>>>>>>>>>>>>>> Unavailable Days here ----------------------------------------

                        sEESqlString = "SELECT unavailableFrom, unavailableTo " & _
                                       "FROM vansUnavailable " & _
                                       "WHERE vansId = " & dsVans.Tables("vans").Rows(iRecordCount)("vansID") & " AND unavailableFrom <= #" & dtTaxYearEnd.ToString("MM/dd/yyyy") & "# AND unavailableTo >= #" & dtTaxYearStart.ToString("MM/dd/yyyy") & "#"

                        'Data will be returned for any data where the from date is earlier than the end of the tax yr and the unavailable to is later than the start of the tax yr 

                        cmdP11d.CommandText = sEESqlString

                        ' Unavailable spells that touch the tax year; each is clipped to the year
                        ' below.
                        drShared = cmdP11d.ExecuteReader()

                        While drShared.Read()

                            Dim dtTempDateUnavailableTo As Date
                            Dim dtTempDateUnavailableFrom As Date

                            '================ get the from date if dates overlap ==========
                            If drShared("unavailableFrom") > dtTaxYearStart Then
                                dtTempDateUnavailableFrom = drShared("unavailableFrom")
                            Else
                                dtTempDateUnavailableFrom = dtTaxYearStart
                            End If

                            '================ get the to date if dates overlap ==========
                            If drShared("unavailableTo") < dtTaxYearEnd Then
                                dtTempDateUnavailableTo = drShared("unavailableTo")
                            Else
                                dtTempDateUnavailableTo = dtTaxYearEnd
                            End If

                            iReader = DateDiff(DateInterval.Day, dtTempDateUnavailableFrom, dtTempDateUnavailableTo)
                            ' Only spells longer than 30 days count: 45 days adds 45, 30 adds
                            ' nothing. days1 to days4 then add up to the total days taken off.
                            If iReader > 30 Then
                                iTempDays4 = iTempDays4 + iReader
                            End If
                        End While
                        drShared.Close()

                        'using the exclusive days
                        iTempDaysTotal = iTempDays1 + iTempDays2 + iTempDays3 + iTempDays4

                        ' Vans first registered after 5 Apr 1998 use a standard charge of 500,
                        ' older ones 350.
                        If dsVans.Tables("vans").Rows(iRecordCount)("firstRegistered") > #4/5/1998# Then
                            bTempAfter1stJuly = True

                            dTempStandCharge = 500

                        Else
                            bTempAfter1stJuly = False
                            dTempStandCharge = 350
                        End If
                        'Calc B Days at SC what proportion if he had it for the whole year
                        dTempCalcB = iTempDaysTotal / m_DaysInYear * dTempStandCharge

                        ' B is the charge for the days taken off and C the rest: 73 of 365 days on
                        ' 500 gives B 100 and C 400, and a private contribution of 50 leaves E
                        ' 350.
                        dTempCalcC = dTempStandCharge - dTempCalcB

                        If Not dsVans.Tables("vans").Rows(iRecordCount)("contributionPrivate") Is System.DBNull.Value Then
                            dTempCalcD = dsVans.Tables("vans").Rows(iRecordCount)("contributionPrivate")
                        Else
                            dTempCalcD = 0
                        End If
                        dTempCalcE = dTempCalcC - dTempCalcD

                        ' E from each exclusive van adds to S, which feeds J after the loop.
                        dTempCalcS = dTempCalcS + dTempCalcE

                    Else
                        'Shared Loop

                        If iTempSharVanNumber = 0 Then
                            ' Records the index of the first shared van, whose row receives the
                            ' shared totals after the loop; a shared van at index 0 leaves it at
                            ' 0, which is the same row.
                            iTempSharVanNumber = iRecordCount
                        End If

                        If dsVans.Tables("vans").Rows(iRecordCount)("firstRegistered") > #4/5/1998# Then

                            bTempAfter1AfterJuly = True
                            dTempStandCharge2 = 500
                        Else
                            bTempAfter1AfterJuly = False
                            dTempStandCharge2 = 350
                        End If

                        'So if shared and only had it for one period during the year
                        If dsVans.Tables("vans").Rows(iRecordCount)("DateUsedFrom") <= dtTaxYearStart And (dsVans.Tables("vans").Rows(iRecordCount)("DateUsedTo") Is System.DBNull.Value OrElse dsVans.Tables("vans").Rows(iRecordCount)("DateUsedTo") >= dtTaxYearEnd) Then
                            ' A shared van used for the whole year keeps the full charge as M and
                            ' counts one sharer. OrElse stops the date comparison from running
                            ' against a null end date.
                            dTempCalcM = dTempStandCharge2
                            iTempSharedNo = 1
                            bTempShared = True
                        Else

                            bTempShared = False

                            Dim sEESqlStringTwo As String

                            'The following query gets the List of users who share the current van
                            sEESqlStringTwo = "SELECT COUNT(*) AS records, MIN(dateUsedFrom) AS minDate, MAX(dateUsedTo) AS maxDate " & _
                                           "FROM clientsVans " & _
                                           "WHERE vansid = " & dsVans.Tables("vans").Rows(iRecordCount)("vansID") & " " & _
                                           "AND exclusiveUse = false " & _
                                           "AND dateUsedFrom <= #" & dtTaxYearEnd.ToString("MM/dd/yyyy") & "# " & _
                                           "AND dateUsedTo >= #" & dtTaxYearStart.ToString("MM/dd/yyyy") & "#"

                            'Result should be the min and max dates at which the van was used
                            cmdP11d.CommandText = sEESqlStringTwo

                            If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()
                            ' Number of sharers plus the earliest start and latest end among
                            ' shared uses touching the year. SequentialAccess expects columns to
                            ' be read in select order, which is how they are read below.
                            drShared = cmdP11d.ExecuteReader(CommandBehavior.SequentialAccess)

                            If drShared.Read() Then
                                iTempSharedNo = drShared("records")

                                'Get  - iTempSharedDays1 Min Date

                                If Not drShared("minDate") Is System.DBNull.Value Then
                                    iReader = DateDiff(DateInterval.Day, dtTaxYearStart, CType(drShared("minDate"), Date))
                                    If iReader > 0 Then
                                        ' Days before the earliest sharer's start, and after the
                                        ' latest sharer's end, become shared days 1 and 2.
                                        iTempSharedDays1 = iReader
                                    End If
                                End If

                                'Get  - iTempSharedDays2 Max Date

                                If Not drShared("maxDate") Is System.DBNull.Value Then
                                    iReader = DateDiff(DateInterval.Day, CType(drShared("maxDate"), Date), dtTaxYearEnd)
                                    If iReader > 0 Then
                                        iTempSharedDays2 = iReader
                                    End If
                                End If

                            End If

                            drShared.Close()

                            '>>>>>>>>>>>>>>>>>>>>>>> Unavailable Days here ----------------------------------------

                            sEESqlStringTwo = "SELECT unavailableFrom, unavailableTo " & _
                                              "FROM vansUnavailable " & _
                                              "WHERE vansId = " & dsVans.Tables("vans").Rows(iRecordCount)("vansID") & " AND unavailableFrom <= #" & dtTaxYearEnd.ToString("MM/dd/yyyy") & "# AND unavailableTo >= #" & dtTaxYearStart.ToString("MM/dd/yyyy") & "#"

                            cmdP11d.CommandText = sEESqlStringTwo

                            drShared = cmdP11d.ExecuteReader()

                            While drShared.Read()

                                Dim dtTempDateUnavailableTo As Date
                                Dim dtTempDateUnavailableFrom As Date

                                '================ get the from date if dates overlap ==========
                                If drShared("unavailableFrom") > dtTaxYearStart Then
                                    dtTempDateUnavailableFrom = drShared("unavailableFrom")
                                Else
                                    dtTempDateUnavailableFrom = dtTaxYearStart
                                End If

                                '================ get the to date if dates overlap ==========
                                If drShared("unavailableTo") < dtTaxYearEnd Then
                                    dtTempDateUnavailableTo = drShared("unavailableTo")
                                Else
                                    dtTempDateUnavailableTo = dtTaxYearEnd
                                End If

                                iReader = DateDiff(DateInterval.Day, dtTempDateUnavailableFrom, dtTempDateUnavailableTo)
                                If iReader > 30 Then
                                    ' Unavailable spells longer than 30 days count here too, as
                                    ' for exclusive vans.
                                    iTempSharedDays3 = iTempSharedDays3 + iReader
                                End If
                            End While
                            drShared.Close()

                            sEESqlStringTwo = "SELECT dateUsedFrom, dateUsedTo " & _
                                           "FROM clientsVans " & _
                                           "WHERE vansid = " & dsVans.Tables("vans").Rows(iRecordCount)("vansID") & " " & _
                                           "AND exclusiveUse = true " & _
                                           "AND dateUsedFrom <= #" & dtTaxYearEnd.ToString("MM/dd/yyyy") & "# " & _
                                           "AND dateUsedTo >= #" & dtTaxYearStart.ToString("MM/dd/yyyy") & "#"

                            cmdP11d.CommandText = sEESqlStringTwo

                            drShared = cmdP11d.ExecuteReader(CommandBehavior.SequentialAccess)

                            While drShared.Read()
                                ' Exclusive use of the same van by anyone, in spells over 30 days,
                                ' also comes off the shared days.
                                iReader = DateDiff(DateInterval.Day, CType(drShared("dateUsedFrom"), Date), CType(drShared("dateUsedTo"), Date))
                                If iReader > 30 Then
                                    iTempSharedDays4 = iTempSharedDays4 + iReader
                                End If

                            End While

                            drShared.Close()
                            iTempSharedDaysTotal = iTempSharedDays1 + iTempSharedDays2 + iTempSharedDays3 + iTempSharedDays4

                            If Not dsVans.Tables("vans").Rows(iRecordCount)("contributionShared") Is System.DBNull.Value Then
                                ' Shared contributions from every shared van add up in
                                ' dTempShareA, which becomes G after the loop.
                                dTempShareA = dTempShareA + dsVans.Tables("vans").Rows(iRecordCount)("contributionShared")
                            End If
                            ' L and M mirror B and C: 73 of 365 days on 500 gives L 100 and M 400.
                            dTempCalcL = iTempSharedDaysTotal / m_DaysInYear * dTempStandCharge2
                            dTempCalcM = dTempStandCharge2 - dTempCalcL
                        End If

                        ' M from every shared van adds to the shared total.
                        dTempShareP = dTempShareP + dTempCalcM

                    End If

                Catch oError3 As System.Exception
                    ' A failure on one van shows a message and the loop carries on; that van's row
                    ' still gets whatever figures were set before the failure.
                    MsgBox("Calculating WS3 failed: " & oError3.Message)
                Finally
                    ' Close on a reader that is already closed does nothing.
                    If Not drShared Is Nothing Then drShared.Close()
                End Try

                'Populate the details fields of the row
                dsVans.Tables("ws3").Rows(iRecordCount).Item("employerName") = sTempEmployerName
                ' Client details go on every van row.
                dsVans.Tables("ws3").Rows(iRecordCount).Item("PAYETaxRef") = sTempPAYETaxRef
                dsVans.Tables("ws3").Rows(iRecordCount).Item("employeeName") = sTempEmployeeName
                dsVans.Tables("ws3").Rows(iRecordCount).Item("worksNumber") = sEEWorksNumber
                dsVans.Tables("ws3").Rows(iRecordCount).Item("NINo") = sTempNINo
                dsVans.Tables("ws3").Rows(iRecordCount).Item("ClientId") = _iClientsId

                dsVans.Tables("ws3").Rows(iRecordCount).Item("bExclusively") = bTempExclusiveUse

                ' bBefore1 receives the registered-after-5-April-1998 flag and bAfter1 its
                ' opposite; for the shared flags, bAfter2 takes the flag and bBefore2 its
                ' opposite.
                dsVans.Tables("ws3").Rows(iRecordCount).Item("bBefore1") = bTempAfter1stJuly
                dsVans.Tables("ws3").Rows(iRecordCount).Item("bAfter1") = Not bTempAfter1stJuly

                dsVans.Tables("ws3").Rows(iRecordCount).Item("standardCharge1") = dTempStandCharge
                dsVans.Tables("ws3").Rows(iRecordCount).Item("days1") = iTempDays1
                dsVans.Tables("ws3").Rows(iRecordCount).Item("days2") = iTempDays2
                dsVans.Tables("ws3").Rows(iRecordCount).Item("days3") = iTempDays3
                dsVans.Tables("ws3").Rows(iRecordCount).Item("days4") = iTempDays4
                dsVans.Tables("ws3").Rows(iRecordCount).Item("daysTotal") = iTempDaysTotal
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcB") = dTempCalcB
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcC") = dTempCalcC
                dsVans.Tables("ws3").Rows(iRecordCount).Item("contribution") = dTempCalcD
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcE") = dTempCalcE

                ' F, G, H and J are only worked out after the loop, so every row is written with 0
                ' for them here. N and P are reset per van and are only set afterwards, on the
                ' first shared van's row.
                dsVans.Tables("ws3").Rows(iRecordCount).Item("shareVans") = dTempCalcF

                dsVans.Tables("ws3").Rows(iRecordCount).Item("contributionMade") = dTempCalcG
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcH") = dTempCalcH
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcJ") = dTempCalcJ

                dsVans.Tables("ws3").Rows(iRecordCount).Item("bAfter2") = bTempAfter1AfterJuly
                dsVans.Tables("ws3").Rows(iRecordCount).Item("bBefore2") = Not bTempAfter1AfterJuly

                dsVans.Tables("ws3").Rows(iRecordCount).Item("standardCharge2") = dTempStandCharge2

                dsVans.Tables("ws3").Rows(iRecordCount).Item("bShared") = bTempShared

                dsVans.Tables("ws3").Rows(iRecordCount).Item("SharedDays1") = iTempSharedDays1
                dsVans.Tables("ws3").Rows(iRecordCount).Item("SharedDays2") = iTempSharedDays2
                dsVans.Tables("ws3").Rows(iRecordCount).Item("SharedDays3") = iTempSharedDays3
                dsVans.Tables("ws3").Rows(iRecordCount).Item("SharedDays4") = iTempSharedDays4

                dsVans.Tables("ws3").Rows(iRecordCount).Item("sharedDaysTotal") = iTempSharedDaysTotal

                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcL") = dTempCalcL
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcM") = dTempCalcM
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcN") = dTempCalcN
                dsVans.Tables("ws3").Rows(iRecordCount).Item("calcP") = dTempCalcP

            Next

            ' With any shared charge, N is the shared total and P divides it by the sharer count
            ' from the last shared van queried: 800 among 2 sharers gives 400.
            If dTempShareP > 0 Then
                dTempCalcN = dTempShareP
                dTempCalcP = dTempShareP / iTempSharedNo
                dTempCalcG = dTempShareA
                dsVans.Tables("ws3").Rows(iTempSharVanNumber).Item("calcN") = dTempCalcN
                dsVans.Tables("ws3").Rows(iTempSharVanNumber).Item("calcP") = dTempCalcP
            End If
            dTempCalcF = dTempCalcP
            ' F is P capped at 500.
            If dTempCalcF > 500 Then dTempCalcF = 500

            ' J = S + F, capped at 500 only when more than one exclusive van was found.
            dTempCalcJ = dTempCalcS + dTempCalcF

            If dTempCalcJ > 500 And iTempExclusiveNo > 1 Then
                dTempCalcJ = 500
            End If

            ' H is F less the shared contributions; H, F and J go on the first row.
            dTempCalcH = dTempCalcF - dTempCalcG
            dsVans.Tables("ws3").Rows(0).Item("calcH") = dTempCalcH
            dsVans.Tables("ws3").Rows(0).Item("shareVans") = dTempCalcF
            dsVans.Tables("ws3").Rows(0).Item("calcJ") = dTempCalcJ
            ' Inserts every ws3 row, one per van.
            daFiles.Update(dsVans, "ws3")
        Catch ex As System.Exception

            ' A failure outside the per-van block shows the message and skips the Update, so ws3
            ' stays as emptied.
            MessageBox.Show(ex.Message)
        End Try

        cnP11d.Close()

        Return bRet
    End Function

    ''' <summary>
    ''' Changed only by GenerateWS4.
    ''' </summary>
    Public ReadOnly Property Ws4LoanCount As Integer
        Get
            Return iWs4LoanCount
        End Get
    End Property

    ''' <summary>
    ''' Builds ws4 rows for the client's loans in the tax year when the loans' combined largest
    ''' outstanding amounts exceed 5,000. Loans are packed five to a row, in columns Loan1 to Loan5,
    ''' each with its balances, average, whole tax months, the year's rate, interest due and
    ''' interest paid. strReason says why nothing was written, and Multiple keeps other clients' ws4
    ''' rows. Returns True once a row is added.
    ''' </summary>
    Function GenerateWS4(ByRef _iClientId As Integer, _
                         ByRef _TaxYear As Integer, _
                         Optional ByRef strReason As String = "", _
                         Optional ByVal Multiple As Boolean = False) As Boolean

        Dim bRet As Boolean = False
        Dim bFull As Boolean = False
        ' Default reason, replaced below only when the loans total 5,000 or less.
        strReason = "There are no records"

        'Open database connection
        If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()

        ' The same loan query runs twice: once to total the amounts, then again to write the rows.
        Dim sRatesSql As String = "SELECT JointBorrowers, outstandingMade, outstandingDischarged, interestPaid, dateMade, dateDischarged, maximumOutstanding FROM loans WHERE clientid = " & _iClientId & " AND TaxYear = " & _TaxYear

        'Perform query
        Dim cmdP11d As New OleDbCommand(sRatesSql, Me.cnP11d)

        Dim dsRates As New DataSet("Rates")

        Dim cmdP11dClone As New OleDbCommand(sRatesSql, Me.cnP11d)

        'Fill rates datatable with interest rates
        Dim dAdapter As New OleDbDataAdapter("SELECT * FROM InterestRate", Me.cnP11d)
        ' The whole InterestRate table is loaded once for the rate lookups below.
        Dim dBuilder As New OleDbCommandBuilder(dAdapter)
        dAdapter.FillSchema(dsRates, SchemaType.Source, "InterestRate")
        dAdapter.Fill(dsRates.Tables("InterestRate"))

        Dim dsWs4 As New DataSet("ws4")
        Dim daWs4 As New OleDbDataAdapter("select * from ws4", cnP11d)
        Dim cbWs4 As New OleDbCommandBuilder(daWs4)
        ' Empty ws4 table with the database's columns; rows added to it are inserted on Update.
        daWs4.FillSchema(dsWs4, SchemaType.Source, "ws4")

        If Multiple Then 'clear this clients loans 

            ' With Multiple only this client's rows are removed, so several clients can be run
            ' into ws4 in turn; otherwise the table is emptied.
            sRatesSql = "DELETE FROM ws4 WHERE ClientId = " & _iClientId

        Else 'clear everything

            sRatesSql = "DELETE FROM ws4"

        End If
        Dim daCopy As New OleDbCommand(sRatesSql, cnP11d)
        daCopy.ExecuteNonQuery()

        Dim sEmployeeName As String
        Dim sEmployerName As String
        Dim sAddress As String
        Dim NI As String
        Dim sPAYETaxRef As String
        Dim sEEWorksNumber As String
        Dim sEEFrequency As String
        Dim sEEOther As String
        Dim sEESurname As String
        Dim sEEForename As String

        Dim trashclient As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance()
        ' The ten-argument lookup; of its extra strings only the surname and forename are used.
        trashclient.GetClientDetails(_iClientId, sEmployerName, sPAYETaxRef, sAddress, sEmployeeName, sEEWorksNumber, NI, sEEFrequency, sEEOther, sEESurname, sEEForename)

        Dim drLoans As OleDbDataReader

        Try
            drLoans = cmdP11d.ExecuteReader()

        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

        Dim dTempAmount As Double
        Dim dTempLoanTotal As Double
        Dim iTempLoanCount As Int16
        Dim dTempLoanAmount As Double
        Dim dtTempMadeDate As Date
        Dim dtTempDisDate As Date
        Dim dTITTemp As Double
        Dim drWs4 As DataRow
        Dim iMonths As Int16
        Dim dTempDetail As Double
        Dim dTempAveAmount As Double
        Dim dTempRate As Double
        Dim dTempDays As Double
        Dim dTempCalcF As Double
        Dim dTempCalcG As Double
        Dim dTempCalcH As Double
        Dim dTempCalcJ As Double
        Dim dTempCalcL As Double
        Dim dTempCalcP As Double

        While drLoans.Read()

            iTempLoanCount = iTempLoanCount + 1

            'step 1: Go through all the loans for a client and select the amount outstanding
            'step 2: add the values together to see if they are greater than 5000

            dTITTemp = 0

            ' Each loan contributes the largest of its amount when made, its amount when
            ' discharged and its maximum outstanding, skipping nulls, with 0 as the floor: 8,000,
            ' null and 9,000 give 9,000.
            If Not drLoans("outstandingMade") Is System.DBNull.Value Then dTITTemp = IIf(drLoans("outstandingMade") < dTITTemp, dTITTemp, drLoans("outstandingMade"))

            If Not drLoans("outstandingDischarged") Is System.DBNull.Value Then dTITTemp = IIf(drLoans("outstandingDischarged") < dTITTemp, dTITTemp, drLoans("outstandingDischarged"))

            If Not drLoans("maximumOutstanding") Is System.DBNull.Value Then dTITTemp = IIf(drLoans("maximumOutstanding") < dTITTemp, dTITTemp, drLoans("maximumOutstanding"))

            ' Running total over all of the client's loans for the year.
            dTempLoanTotal = dTempLoanTotal + dTITTemp

        End While
        drLoans.Close()

        ' Only a total over 5,000 writes anything: loans of 3,000 and 2,500 give 5,500 and go
        ' ahead, while exactly 5,000 does not.
        If dTempLoanTotal > 5000 Then
            Try
                drLoans = cmdP11d.ExecuteReader()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            ' The first-pass count is reset so it can count the loans placed on the current row.
            iTempLoanCount = 0

            While drLoans.Read()

                ' A null discharge date, or one over fifty years old, counts as the tax-year end.
                If drLoans("dateDischarged") Is System.DBNull.Value Then
                    dtTempDisDate = dtTaxYearEnd
                ElseIf drLoans("dateDischarged") < Now.AddYears(-50) Then
                    dtTempDisDate = dtTaxYearEnd
                Else
                    dtTempDisDate = drLoans("dateDischarged")
                End If

                ' Loans discharged on or before the tax-year start are skipped and take no column.
                If dtTempDisDate > dtTaxYearStart Then

                    iTempLoanCount = iTempLoanCount + 1

                    If iTempLoanCount = 1 Then
                        drWs4 = dsWs4.Tables("ws4").NewRow()

                        'Add the client details

                        drWs4("ClientId") = _iClientId
                        ' The first loan starts the first row with the client details.
                        drWs4("EmployerName") = sEmployerName
                        drWs4("EmployeeName") = sEmployeeName
                        drWs4("PAYETaxRef") = sPAYETaxRef
                        drWs4("WorksNumber") = sEEWorksNumber
                        drWs4("NINo") = NI
                        drWs4("EESurname") = sEESurname
                        drWs4("EEForename") = sEEForename

                    ElseIf iTempLoanCount > 5 Then

                        ' A sixth loan adds the full row to the table, starts a new row and takes
                        ' that row's first column; bFull records that more than five were found.
                        If Not drWs4 Is Nothing Then
                            dsWs4.Tables("ws4").Rows.Add(drWs4)
                        End If

                        drWs4 = dsWs4.Tables("ws4").NewRow()

                        drWs4("ClientId") = _iClientId
                        drWs4("EmployerName") = sEmployerName
                        drWs4("EmployeeName") = sEmployeeName
                        drWs4("PAYETaxRef") = sPAYETaxRef
                        drWs4("WorksNumber") = sEEWorksNumber
                        drWs4("NINo") = NI
                        drWs4("EESurname") = sEESurname
                        drWs4("EEForename") = sEEForename

                        iTempLoanCount = 1

                        bFull = True

                    End If

                    If Not drLoans("dateMade") Is System.DBNull.Value Then
                        ' A null date made counts as the year start; the month count starts from
                        ' whichever is later, this date or the year start.
                        dtTempMadeDate = CType(drLoans("dateMade"), Date)
                    Else
                        dtTempMadeDate = dtTaxYearStart
                    End If

                    ' GetCompleteTaxMonths returns the number of whole tax months in the year,
                    ' between 0 and 12.
                    GetCompleteTaxMonths(If(dtTempMadeDate < dtTaxYearStart, dtTaxYearStart, dtTempMadeDate), dtTempDisDate, iMonths)

                    'A - amount outstanding when made
                    If Not drLoans("outstandingMade") Is System.DBNull.Value Then
                        dTempLoanAmount = drLoans("outstandingMade")
                    Else
                        dTempLoanAmount = 0

                    End If

                    'amount outstanding when discharged
                    If Not drLoans("outstandingDischarged") Is System.DBNull.Value Then
                        dTempAmount = drLoans("outstandingDischarged")
                    Else
                        dTempAmount = 0

                    End If

                    ' C is the sum of the two balances and D their average: 20,000 when made and
                    ' 10,000 when discharged give 30,000 and 15,000.
                    dTempDetail = dTempLoanAmount + dTempAmount
                    dTempAveAmount = dTempDetail / 2

                    'Get the correct rate for the year
                    Dim sRatesWhere As String
                    Dim drRates As DataRow()

                    ' Looks for a rate whose DateTo falls inside the tax year; the dates are
                    ' written into the filter in the current culture's format.
                    sRatesWhere = "DateTo <= '" & dtTaxYearEnd & "' AND DateTo >= '" & dtTaxYearStart & "'"

                    drRates = dsRates.Tables("InterestRate").Select(sRatesWhere)

                    If drRates.Length > 0 Then
                        ' drRates(0)(0) is the first column of the first matching row. With no
                        ' match, the InterestRate column of the table's first row is used.
                        dTempRate = drRates(0)(0)
                    Else
                        dTempRate = CDbl(dsRates.Tables("InterestRate").Rows(0)("InterestRate"))
                    End If

                    dTempDays = iMonths

                    If m_TaxYear = 2003 Then
                        ' 2003 applies the rate first and multiplies by the months afterwards,
                        ' dividing by 12 for L; other years prorate the balance by months first.
                        ' With D 15,000, 12 months and a rate of 4: F is 15,000, G 600 and, with
                        ' 100 of interest paid, L 500.
                        dTempCalcF = dTempAveAmount * (dTempRate / 100)
                        dTempCalcG = dTempCalcF * dTempDays
                    Else
                        dTempCalcF = dTempAveAmount * dTempDays / 12
                        dTempCalcG = dTempCalcF * (dTempRate / 100)
                    End If
                    dTempCalcH = dTempCalcG / 12

                    If Not drLoans("InterestPaid") Is System.DBNull.Value Then
                        dTempCalcJ = drLoans("interestPaid")
                    Else
                        dTempCalcJ = 0
                    End If

                    If m_TaxYear = 2003 Then
                        dTempCalcL = dTempCalcH - dTempCalcJ
                    Else
                        dTempCalcL = dTempCalcG - dTempCalcJ
                    End If

                    ' H is overwritten with the interest paid, so the J column below receives the
                    ' interest paid, the same value as K.
                    dTempCalcH = dTempCalcJ

                    Dim sLoanExplain As String

                    ' Columns are named by the loan's position in its row, so the third loan
                    ' writes Loan3Max, Loan3A and so on; ws4 needs all five column sets.
                    sLoanExplain = "Loan" & iTempLoanCount & "Max"

                    If Not drLoans("maximumOutstanding") Is System.DBNull.Value Then
                        drWs4(sLoanExplain) = drLoans("maximumOutstanding")
                    Else
                        drWs4(sLoanExplain) = 0
                    End If

                    ' Figures are rounded to 2 decimals only after L is worked out, so L is
                    ' calculated from unrounded inputs.
                    dTempLoanAmount = Math.Round(dTempLoanAmount, 2)
                    dTempAmount = Math.Round(dTempAmount, 2)
                    dTempDetail = Math.Round(dTempDetail, 2)
                    dTempAveAmount = Math.Round(dTempAveAmount, 2)
                    dTempRate = Math.Round(dTempRate, 2)
                    dTempCalcF = Math.Round(dTempCalcF, 2)
                    dTempDays = Math.Round(dTempDays, 2)
                    dTempCalcG = Math.Round(dTempCalcG, 2)
                    dTempCalcH = Math.Round(dTempCalcH, 2)
                    dTempCalcJ = Math.Round(dTempCalcJ, 2)
                    dTempCalcL = Math.Round(dTempCalcL, 2)

                    sLoanExplain = "Loan" & iTempLoanCount & "Currency"
                    drWs4(sLoanExplain) = " "

                    sLoanExplain = "Loan" & iTempLoanCount & "A"
                    drWs4(sLoanExplain) = dTempLoanAmount

                    sLoanExplain = "Loan" & iTempLoanCount & "B"
                    drWs4(sLoanExplain) = dTempAmount

                    sLoanExplain = "Loan" & iTempLoanCount & "C"
                    drWs4(sLoanExplain) = dTempDetail

                    sLoanExplain = "Loan" & iTempLoanCount & "D"
                    drWs4(sLoanExplain) = dTempAveAmount

                    sLoanExplain = "Loan" & iTempLoanCount & "E"
                    drWs4(sLoanExplain) = dTempRate

                    sLoanExplain = "Loan" & iTempLoanCount & "F"
                    drWs4(sLoanExplain) = dTempCalcF

                    sLoanExplain = "Loan" & iTempLoanCount & "G"
                    drWs4(sLoanExplain) = dTempDays

                    sLoanExplain = "Loan" & iTempLoanCount & "H"
                    drWs4(sLoanExplain) = dTempCalcG

                    sLoanExplain = "Loan" & iTempLoanCount & "J"
                    drWs4(sLoanExplain) = dTempCalcH

                    sLoanExplain = "Loan" & iTempLoanCount & "K"
                    drWs4(sLoanExplain) = dTempCalcJ

                    If dtTempMadeDate >= dtTaxYearStart Then
                        ' DateStart is written only for loans made in the year. DateEnd is written
                        ' when the discharge date is on or before the year end, which includes a
                        ' defaulted year end; the stored dateDischarged goes in then, null
                        ' included.
                        sLoanExplain = "Loan" & iTempLoanCount & "DateStart"
                        drWs4(sLoanExplain) = drLoans("dateMade")
                    End If

                    If dtTempDisDate <= dtTaxYearEnd Then
                        sLoanExplain = "Loan" & iTempLoanCount & "DateEnd"
                        drWs4(sLoanExplain) = drLoans("dateDischarged")
                    End If

                    sLoanExplain = "Loan" & iTempLoanCount & "L"

                    ' Interest paid above the interest due gives L 0 rather than a negative
                    ' figure.
                    If dTempCalcL < 0 Then
                        drWs4(sLoanExplain) = 0
                    Else
                        drWs4(sLoanExplain) = dTempCalcL
                    End If

                    If Not drLoans("JointBorrowers") Is System.DBNull.Value Then
                        ' Joint borrowers are copied as stored; a null writes nothing.
                        dTempCalcP = drLoans("JointBorrowers")
                        sLoanExplain = "Loan" & iTempLoanCount & "JointBorrowers"
                        drWs4(sLoanExplain) = dTempCalcP
                    Else
                        dTempCalcP = 0
                    End If

                End If

            End While

            drLoans.Close()
            ' The last, possibly part-filled row is added here, and True is returned only if that
            ' succeeds.
            If Not drWs4 Is Nothing Then
                Try
                    dsWs4.Tables("ws4").Rows.Add(drWs4)
                    bRet = True
                Catch ex As Exception
                    MsgBox("Add row in WS4 failed: " & ex.Message)
                End Try
            End If

            ' Once a second row was started, the count reported is 6.
            If bFull Then iTempLoanCount = 6

            If iTempLoanCount > 2 Then iWs4LoanCount = iTempLoanCount

            ' Inserts the built rows; with none added it writes nothing.
            daWs4.Update(dsWs4, "ws4")

        Else
            ' iTempLoanCount still holds the first-pass count here, which is how no loans is told
            ' apart from a small total.
            If iTempLoanCount > 0 Then
                strReason = "The total outstanding on all the loans is less than £5,000"
            Else
                strReason = "There are no loans"
            End If
        End If

        cnP11d.Close()

        Return bRet

    End Function

    ''' <summary>
    ''' Sums the client's Relocation rows for the tax year into one ws5 row. The figures are gross
    ''' expenses, the employer's cost net of the employee's share, accommodation cost, and
    ''' qualifying expenses set against a limit of 8,000. A ws5 row is written even when there are
    ''' no records, but the return is True only when at least one record was read.
    ''' </summary>
    Function GenerateWS5(ByRef _iclientsId As Integer, ByRef _TaxYear As Integer) As Boolean

        Dim bRet As Boolean = False
        'Retrieve info from the Relocation table for this clientid and taxyear

        'Open database connection
        If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()

        'create a data adapter for the ws5 table
        Dim daFiles As New OleDbDataAdapter("select * from ws5", cnP11d)

        Dim cbFiles As New OleDbCommandBuilder(daFiles)

        Dim dsWs5 As New DataSet("ws5")

        ' Empty ws5 table with the database's columns; the single row added is inserted by Update.
        daFiles.FillSchema(dsWs5, SchemaType.Source, "ws5")

        Dim daCopy As OleDbCommand
        Dim dCostEmployer As Double
        Dim dCostEmployee As Double
        Dim d8000 As Double
        Dim dGross As Double
        Dim dTemAllowance As Double
        Dim dTempTot1 As Double
        Dim dtBs2Excess As Double
        Dim dExemptAmount As Double
        Dim dCostAccomm As Double
        Dim dQExp5000 As Double

        Dim sTempEmployerName As String
        Dim sTempPAYETaxRef As String
        Dim sTempAddress As String
        Dim sTempEmployeeName As String
        Dim sEEWorksNumber As String
        Dim sTempNINo As String
        Dim sEEFrequency As String
        Dim sEEOther As String
        Dim sEESurname As String
        Dim sEEForename As String

        'Clear out the table first
        Dim sClearQuery As String = "DELETE FROM WS5"

        daCopy = New OleDbCommand(sClearQuery, cnP11d)
        ' ws5 is emptied for all clients.
        daCopy.ExecuteNonQuery()

        Dim cmdP11d As OleDbCommand
        Dim sSqlString As String

        sSqlString = "SELECT * FROM Relocation WHERE ClientId = " & _iclientsId & " AND TaxYear = " & _TaxYear
        cmdP11d = New OleDbCommand(sSqlString, cnP11d)

        Dim drWs5 As OleDbDataReader

        drWs5 = cmdP11d.ExecuteReader()

        Do While (drWs5.Read())
            bRet = True

            ' Each amount is summed over all matching rows, skipping nulls.
            If Not drWs5("GrossExpense") Is System.DBNull.Value Then dGross = dGross + drWs5("GrossExpense")
            If Not drWs5("CostEmployer") Is System.DBNull.Value Then dCostEmployer = dCostEmployer + drWs5("CostEmployer")
            If Not drWs5("CostEmployee") Is System.DBNull.Value Then dCostEmployee = dCostEmployee + drWs5("CostEmployee")
            If Not drWs5("CostAccommodation") Is System.DBNull.Value Then dCostAccomm = dCostAccomm + drWs5("CostAccommodation")
            If Not drWs5("QualifyingExpenses") Is System.DBNull.Value Then dQExp5000 = dQExp5000 + drWs5("QualifyingExpenses")

        Loop

        drWs5.Close()

        ' If the employee paid more than the employer's cost, the exempt amount stays 0; otherwise
        ' it is the difference, so 2,000 less 500 gives 1,500.
        If dCostEmployee > dCostEmployer Then
            dtBs2Excess = 0
        Else
            dExemptAmount = dCostEmployer - dCostEmployee
        End If

        ' Total 1: gross 6,000 + 1,500 + accommodation 1,000 = 8,500.
        dTempTot1 = dGross + dExemptAmount + dCostAccomm

        ' d8000 starts at 0, so this sets it to 8,000.
        d8000 = d8000 + 8000

        ' What is left of the 8,000 after the qualifying expenses, floored at 0: 3,000 used leaves
        ' 5,000.
        If dQExp5000 > d8000 Then
            dtBs2Excess = 0
        Else
            dtBs2Excess = d8000 - dQExp5000

        End If

        ' Total 2 is total 1 less that remainder, floored at 0: 8,500 − 5,000 = 3,500.
        If dtBs2Excess > dTempTot1 Then
            dTemAllowance = 0
        Else

            dTemAllowance = dTempTot1 - dtBs2Excess

        End If

        Dim vRowdetails As DataRow

        ' Exactly one row is built, whatever the number of relocation records.
        vRowdetails = dsWs5.Tables("ws5").NewRow()

        With vRowdetails

            Dim clientdetails As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance
            clientdetails.GetClientDetails(_iclientsId, sTempEmployerName, sTempPAYETaxRef, sTempAddress, sTempEmployeeName, sEEWorksNumber, sTempNINo, sEEFrequency, sEEOther, sEESurname, sEEForename)
            .Item("ClientID") = _iclientsId
            .Item("employerName") = sTempEmployerName
            .Item("PAYETaxRef") = sTempPAYETaxRef
            .Item("employeeName") = sTempEmployeeName
            .Item("WorksNumber") = sEEWorksNumber
            .Item("NINo") = sTempNINo
            .Item("EESurname") = sEESurname
            .Item("EEForename") = sEEForename
            .Item("Gross") = dGross
            .Item("Cost") = dCostEmployer
            .Item("Paid") = dCostEmployee

            .Item("QualifyingBenefit") = dExemptAmount
            .Item("QualifyingAccom") = dCostAccomm

            .Item("TotalExpenses1") = dTempTot1

            .Item("Excempt") = d8000
            .Item("Earlier") = dQExp5000

            .Item("ExcemptAmount") = dtBs2Excess

            .Item("TotalExpenses2") = dTemAllowance

        End With

        'Add new data row to the ws5 data table

        dsWs5.Tables("ws5").Rows.Add(vRowdetails)

        ' Inserts the single ws5 row.
        daFiles.Update(dsWs5, "ws5")

        cnP11d.Close()
        Return bRet

    End Function

    ''' <summary>
    ''' Writes one ws6 row per Mileage record of the client and tax year. Each row compares the
    ''' mileage allowance paid, less tax deducted, with an approved amount at per-mile rates by
    ''' vehicle type, and compares passenger payments with 5p per passenger mile. The taxable parts
    ''' are the excesses. Returns True when at least one record was found.
    ''' </summary>
    Function GenerateWS6(ByRef _iclientsId As Integer, ByRef _TaxYear As Integer, Optional ByRef _iEmployerID As Integer = -1) As Boolean

        Dim bRet As Boolean = False
        Dim bFound As Boolean = False

        'Open database connection
        If cnP11d.State <> ConnectionState.Open Then cnP11d.Open()

        Dim daFiles As New OleDbDataAdapter("select * from ws6", cnP11d)

        Dim cbFiles As New OleDbCommandBuilder(daFiles)

        Dim dsWs6 As New DataSet("ws6")

        ' Empty ws6 table; each row added is inserted by Update.
        daFiles.FillSchema(dsWs6, SchemaType.Source, "ws6")

        'Clear out the table before starting
        Dim daCopy As OleDbCommand = New OleDbCommand("DELETE FROM ws6", cnP11d)
        ' ws6 is emptied for all clients.
        daCopy.ExecuteNonQuery()

        Dim dEmployerPaid As Double
        Dim dTaxDeducted As Double
        Dim dTotalMileage As Double
        Dim dMileageAllowance As Double
        Dim iTypeOfVehicle As Short
        Dim iMileageRate1 As Short
        Dim iMileageRate2 As Short
        Dim dMileageFirstThousand As Double
        Dim dMileageFirstThousandAllow As Double
        Dim dBalanceMileage As Double
        Dim dBalanceMileageAllow As Double
        Dim dTotalAllowance As Double
        Dim dTotalPassengers As Double
        Dim dPassengerMileage As Double
        Dim dPassengerAllowance As Double
        Dim dTaxablePayMileage As Double
        Dim dTaxablePayPassenger As Double
        Dim dTotalPayable As Double
        Dim sEEWorksNumber As String
        Dim sEEFequency As String
        Dim sEEOther As String
        Dim sEESurname As String
        Dim sEEForename As String
        Dim sTempEmployerName As String
        Dim sTempEmployeeName As String
        Dim sTempPAYETaxRef As String
        Dim sTempAddress As String
        Dim sTempNINo As String

        Dim sSqlString As String
        sSqlString = "SELECT TotalEmployerPaid, vehicleType, TotalMileage, TotalPassengerPaid, TotalPassengerMiles, taxDeducted FROM Mileage WHERE clientId = " & _iclientsId & " AND TaxYear = " & _TaxYear
        Dim cmdP11d As New OleDbCommand(sSqlString, cnP11d)

        Dim drWs6 As OleDbDataReader
        drWs6 = cmdP11d.ExecuteReader

        Dim drvTemp As DataRow

        Do While drWs6.Read()
            'Obtain data for new row in Ws6 table
            drvTemp = dsWs6.Tables("ws6").NewRow
            With drvTemp

                bRet = True

                Dim clientdetails As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance
                ' Client details are fetched again for every mileage record.
                clientdetails.GetClientDetails(_iclientsId, sTempEmployerName, sTempPAYETaxRef, sTempAddress, sTempEmployeeName, sEEWorksNumber, sTempNINo, sEEFequency, sEEOther, sEESurname, sEEForename)
                .Item("clientid") = _iclientsId
                .Item("employerName") = sTempEmployerName
                .Item("PAYETaxRef") = sTempPAYETaxRef
                .Item("employeeName") = sTempEmployeeName
                .Item("WorkNumber") = sEEWorksNumber
                .Item("NINo") = sTempNINo
                .Item("EESurname") = sEESurname
                .Item("EEForename") = sEEForename
                clientdetails = Nothing

            End With

            'Populate data fields in data row
            ' Each record's amounts start at 0, not as the record before left them.
            dEmployerPaid = 0 : dTaxDeducted = 0 : dTotalMileage = 0
            If Not drWs6("TotalEmployerPaid") Is System.DBNull.Value Then
                dEmployerPaid = drWs6("TotalEmployerPaid")
            End If
            If Not drWs6("taxDeducted") Is System.DBNull.Value Then
                dTaxDeducted = drWs6("taxDeducted")
            End If
            If Not drWs6("TotalMileage") Is System.DBNull.Value Then
                dTotalMileage = drWs6("TotalMileage")
            End If
            ' Net allowance = amount paid less tax deducted: 6,000 with nothing deducted gives
            ' 6,000.
            dMileageAllowance = dEmployerPaid - dTaxDeducted

            drvTemp("mileageAllowancePay") = dEmployerPaid
            drvTemp("taxDeduct") = dTaxDeducted
            drvTemp("NetAllowance") = dMileageAllowance

            ' vehicleType picks the rate pair below and is written to the row as stored.
            iTypeOfVehicle = drWs6("vehicleType")
            drvTemp("typeOfVehicle") = iTypeOfVehicle
            drvTemp("milesTravelled") = dTotalMileage

            'get the vehicle rates for this tax year

            Select Case iTypeOfVehicle
                ' Cars get 45 a mile from 2012 (40 before) on the first 10,000 miles and 25 after
                ' that; motorcycles 24 and cycles 20 throughout. The rates are divided by 100
                ' below.
                Case 0 'car
                    iMileageRate1 = IIf(m_TaxYear >= 2012, 45, 40)
                    iMileageRate2 = 25
                Case 1 'motorcycle
                    iMileageRate1 = 24
                    iMileageRate2 = 24
                Case 2 'pedal
                    iMileageRate1 = 20
                    iMileageRate2 = 20
            End Select

            If m_TaxYear = 2003 Then
                ' Only 2003 shows the rates with a p suffix.
                drvTemp("MileageRateFirstThousand") = iMileageRate1.ToString & " p"
                drvTemp("MileageRateRest") = iMileageRate2.ToString & " p"
            Else
                drvTemp("MileageRateFirstThousand") = iMileageRate1.ToString
                drvTemp("MileageRateRest") = iMileageRate2.ToString
            End If

            'get the mileage first and the remainder
            If dTotalMileage > 10000 Then
                ' Miles are split at 10,000: 12,000 gives 10,000 and 2,000.
                dMileageFirstThousand = 10000
                dBalanceMileage = dTotalMileage - 10000
            Else
                dMileageFirstThousand = dTotalMileage
                dBalanceMileage = 0
            End If

            ' Approved amount for a 2013 car: 10,000 × 0.45 + 2,000 × 0.25 = 4,500 + 500 = 5,000.
            dMileageFirstThousandAllow = dMileageFirstThousand * (iMileageRate1 / 100)
            dBalanceMileageAllow = dBalanceMileage * (iMileageRate2 / 100)

            dTotalAllowance = dMileageFirstThousandAllow + dBalanceMileageAllow

            drvTemp("mileageFirstThousand") = dMileageFirstThousand
            drvTemp("mileageFirstThousandAllow") = dMileageFirstThousandAllow
            drvTemp("balanceMileage") = dBalanceMileage
            drvTemp("balanceMileageAllow") = dBalanceMileageAllow

            drvTemp("totalAllowance") = dTotalAllowance

            If iTypeOfVehicle = 0 Then
                dTotalPassengers = drWs6("TotalPassengerPaid")
                dPassengerMileage = drWs6("TotalPassengerMiles")
                ' Passenger figures only apply to cars, at 0.05 per passenger mile, so 2,000
                ' passenger miles allow 100.
                dPassengerAllowance = dPassengerMileage * 0.05
            Else
                dTotalPassengers = 0
                dPassengerMileage = 0
                dPassengerAllowance = 0
            End If

            drvTemp("totalPassengers") = dTotalPassengers
            drvTemp("passengerMileage") = dPassengerMileage
            drvTemp("passengerAllowance") = dPassengerAllowance

            If dTotalAllowance < dMileageAllowance Then
                ' Taxable mileage pay is the excess of the net allowance over the approved amount:
                ' 6,000 − 5,000 = 1,000. An allowance at or under the approved amount gives 0.
                dTaxablePayMileage = dMileageAllowance - dTotalAllowance
            Else
                dTaxablePayMileage = 0
            End If
            If dPassengerAllowance < dTotalPassengers Then
                ' Passenger payments above the passenger allowance are taxable in the same way:
                ' 150 paid against 100 gives 50.
                dTaxablePayPassenger = dTotalPassengers - dPassengerAllowance
            Else
                dTaxablePayPassenger = 0
            End If

            ' Total taxable = 1,000 + 50 = 1,050 in the example.
            dTotalPayable = dTaxablePayMileage + dTaxablePayPassenger

            drvTemp("taxablePayMileage") = dTaxablePayMileage
            drvTemp("taxablePayPassenger") = dTaxablePayPassenger
            drvTemp("totalTaxPayable") = dTotalPayable

            dsWs6.Tables("ws6").Rows.Add(drvTemp)
        Loop
        drWs6.Close()

        ' Inserts the ws6 rows.
        daFiles.Update(dsWs6, "ws6")

        cnP11d.Close()
        Return bRet

    End Function

    ''' <summary>
    ''' Runs one non-query statement and returns the number of rows affected, or 0 after showing the
    ''' error. The connection is opened if needed and closed in Finally on every path, so callers
    ''' that share it must reopen it before their next command.
    ''' </summary>
    Function ExecuteSql(ByRef _sSql As String, ByRef _cnDatabase As OleDbConnection) As Integer
        'Execute any SQL statement and report the effect
        Dim oC As OleDbCommand
        Try
            'Connect to the database if necessary
            If _cnDatabase.State <> ConnectionState.Open Then
                _cnDatabase.Open()
            End If
            'Build the command
            oC = New OleDbCommand
            oC.Connection = _cnDatabase
            oC.CommandType = CommandType.Text
            oC.CommandText = _sSql
            'Execute the command
            Return oC.ExecuteNonQuery()
            'Catch errors
        Catch e As Exception
            ' The error path still runs Finally, so the connection closes here too.
            ExecuteSql = 0
            MessageBox.Show(e.Message)
        Finally
            'Release the reference
            _cnDatabase.Close()
            oC = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the result of a select into the named table of the DataSet, showing any error in a
    ''' message box. The connection is closed afterwards whatever happens.
    ''' </summary>
    Function FillDataSet(ByRef _cnDatabase As OleDbConnection, ByRef _dsToFill As DataSet, ByRef _sTable As String, ByRef _sSql As String) As Boolean
        'Fill a dataset with a selection of records. 
        Dim oA As OleDbDataAdapter
        Try

            'Clear the dataset if it already has a correct table
            If _dsToFill.Tables(_sTable) IsNot Nothing Then
                ' Fill appends to a table that already exists, so it is cleared first; a second
                ' call then replaces the rows rather than adding to them.
                _dsToFill.Tables(_sTable).Clear()
            End If
            'Open connection if necessary
            If _cnDatabase.State <> ConnectionState.Open Then
                _cnDatabase.Open()
            End If
            'Create the dataset fill command
            oA = New OleDbDataAdapter(_sSql, _cnDatabase)
            'Fill the dataset
            oA.Fill(_dsToFill, _sTable)
            Return False

            'Catch errors
        Catch ex As Exception
            FillDataSet = True
            MessageBox.Show("FillDataSet error for table " & _sTable & vbCrLf & ex.Message)
        Finally
            'Release object references
            oA = Nothing
            'Disconnect the database
            _cnDatabase.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the company car percentage for a clamped, rounded CO2 figure in m_TaxYear. From 2007
    ''' on it is a formula in steps of 5 g/km above a base emission, with one starting point for
    ''' petrol-type cars and one for diesel. 2005, 2006 and the years up to 2004 use explicit tables
    ''' that return 0 for any figure not on a step of 5.
    ''' </summary>
    Function GetCarBenefitPercentageWithCO2(ByRef _iEmission As Short, ByRef _sFuelType As String, _dRegistered As Date) As Short

        'With CO2 Emissions:-

        If m_TaxYear >= 2013 Then
            If _sFuelType = "A" Then
                ' From 2013: an A car gets 10 + (emission − 95) / 5 and any other car 13 +
                ' (emission − 95) / 5, capped at 35, so 140 g/km gives 19 or 22.
                GetCarBenefitPercentageWithCO2 = 95 - (85 - (_iEmission - 95) / 5)
            Else
                GetCarBenefitPercentageWithCO2 = 95 - (82 - (_iEmission - 95) / 5)
            End If
            If GetCarBenefitPercentageWithCO2 > 35 Then
                GetCarBenefitPercentageWithCO2 = 35
            End If
        ElseIf m_TaxYear = 2012 Then
            If _sFuelType = "A" Then
                ' 2012: an A car gets 15 + (emission − 125) / 5 with a floor of 15, any other car
                ' 18 + (emission − 125) / 5 with a floor of 18, both capped at 35. So 150 g/km
                ' gives 20 or 23.
                GetCarBenefitPercentageWithCO2 = 125 - (110 - (_iEmission - 125) / 5)
                If GetCarBenefitPercentageWithCO2 < 15 Then
                    GetCarBenefitPercentageWithCO2 = 15
                End If
            Else
                GetCarBenefitPercentageWithCO2 = 125 - (107 - (_iEmission - 125) / 5)
                If GetCarBenefitPercentageWithCO2 < 18 Then
                    GetCarBenefitPercentageWithCO2 = 18
                End If
            End If
            If GetCarBenefitPercentageWithCO2 > 35 Then
                GetCarBenefitPercentageWithCO2 = 35
            End If
        ElseIf m_TaxYear = 2011 Then
            ' And binds tighter than Or, so diesel here means D, or L registered from 2006. 2011
            ' gives 18 + (emission − 130) / 5 for diesel and 15 + (emission − 130) / 5 otherwise:
            ' 160 g/km gives 24 or 21.
            If _sFuelType = "D" Or _sFuelType = "L" And _dRegistered >= #1/1/2006# Then
                GetCarBenefitPercentageWithCO2 = 130 - (112 - (_iEmission - 130) / 5)
                If GetCarBenefitPercentageWithCO2 > 35 Then
                    GetCarBenefitPercentageWithCO2 = 35
                End If
            Else
                ' No cap in this branch; the emission clamp in GenerateWS2 keeps the result at or
                ' below 35.
                GetCarBenefitPercentageWithCO2 = 130 - (115 - (_iEmission - 130) / 5)
            End If
        ElseIf m_TaxYear >= 2009 Then
            If _sFuelType = "D" Or _sFuelType = "L" And _dRegistered >= #1/1/2006# Then
                ' 2009 and 2010 share a base of 135: 200 g/km gives 31 for diesel or 28 otherwise.
                GetCarBenefitPercentageWithCO2 = 135 - (117 - (_iEmission - 135) / 5)
                If GetCarBenefitPercentageWithCO2 > 35 Then
                    GetCarBenefitPercentageWithCO2 = 35
                End If
            Else
                GetCarBenefitPercentageWithCO2 = 135 - (120 - (_iEmission - 135) / 5)
            End If

        ElseIf m_TaxYear >= 2007 Then
            If _sFuelType = "D" Or _sFuelType = "L" And _dRegistered >= #1/1/2006# Then
                ' 2007 and 2008 use a base of 140: 200 g/km gives 30 for diesel or 27 otherwise.
                GetCarBenefitPercentageWithCO2 = 140 - (122 - (_iEmission - 140) / 5)
                If GetCarBenefitPercentageWithCO2 > 35 Then
                    GetCarBenefitPercentageWithCO2 = 35
                End If
            Else
                GetCarBenefitPercentageWithCO2 = 140 - (125 - (_iEmission - 140) / 5)
            End If

        ElseIf m_TaxYear = 2006 Then

            'RANGE 140 TO 240

            Select Case _iEmission

                ' 2006 table: petrol-type cars start at 15 at 140 g/km and rise one point per 5
                ' g/km to 35 at 240; D starts at 18 and stays at 35 from 225. Only D counts as
                ' diesel in these tables.
                Case 140
                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 18
                    Else
                        GetCarBenefitPercentageWithCO2 = 15
                    End If

                Case 145

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 19
                    Else
                        GetCarBenefitPercentageWithCO2 = 16
                    End If

                Case 150

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 20
                    Else
                        GetCarBenefitPercentageWithCO2 = 17
                    End If

                Case 155

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 21
                    Else
                        GetCarBenefitPercentageWithCO2 = 18
                    End If

                Case 160

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 22
                    Else
                        GetCarBenefitPercentageWithCO2 = 19
                    End If

                Case 165

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 23
                    Else
                        GetCarBenefitPercentageWithCO2 = 20
                    End If

                Case 170

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 24
                    Else
                        GetCarBenefitPercentageWithCO2 = 21
                    End If

                Case 175

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 25
                    Else
                        GetCarBenefitPercentageWithCO2 = 22
                    End If

                Case 180

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 26
                    Else
                        GetCarBenefitPercentageWithCO2 = 23
                    End If

                Case 185

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 27
                    Else
                        GetCarBenefitPercentageWithCO2 = 24
                    End If

                Case 190

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 28
                    Else
                        GetCarBenefitPercentageWithCO2 = 25
                    End If

                Case 195

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 29
                    Else
                        GetCarBenefitPercentageWithCO2 = 26
                    End If

                Case 200

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 30
                    Else
                        GetCarBenefitPercentageWithCO2 = 27
                    End If

                Case 205

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 31
                    Else
                        GetCarBenefitPercentageWithCO2 = 28
                    End If

                Case 210

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 32
                    Else
                        GetCarBenefitPercentageWithCO2 = 29
                    End If

                Case 215

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 33
                    Else
                        GetCarBenefitPercentageWithCO2 = 30
                    End If

                Case 220

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 34
                    Else
                        GetCarBenefitPercentageWithCO2 = 31
                    End If

                Case 225

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 32
                    End If

                Case 230

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 33
                    End If

                Case 235

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 34
                    End If

                Case 240

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 35
                    End If

                ' Figures between the steps give 0, the same as Case Else.
                Case 141, 143, 144, 146, 148, 149, 151, 153, 154, 156, 158, 159, 161, 163, 164, 166, 168, 169, 171, 173, 174, 176, 178, 179, 181, 183, 184, 186, 188, 189, 191, 193, 194, 196, 198, 199, 201, 203, 204, 206, 208, 209, 211, 213, 214, 216, 218, 219, 221, 223, 224, 226, 228, 229, 231, 233, 234, 236, 238, 239
                    GetCarBenefitPercentageWithCO2 = 0

                Case Else
                    GetCarBenefitPercentageWithCO2 = 0

            End Select

        ElseIf m_TaxYear = 2005 Then
            ' 2005 table: the 2006 table moved up by 5 g/km, from 15 at 145 to 35 at 245.
            Select Case _iEmission

                Case 145

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 18
                    Else
                        GetCarBenefitPercentageWithCO2 = 15
                    End If

                Case 150

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 19
                    Else
                        GetCarBenefitPercentageWithCO2 = 16
                    End If

                Case 155

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 20
                    Else
                        GetCarBenefitPercentageWithCO2 = 17
                    End If

                Case 160

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 21
                    Else
                        GetCarBenefitPercentageWithCO2 = 18
                    End If
                Case 165

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 22
                    Else
                        GetCarBenefitPercentageWithCO2 = 19
                    End If

                Case 170

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 23
                    Else
                        GetCarBenefitPercentageWithCO2 = 20
                    End If

                Case 175

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 24
                    Else
                        GetCarBenefitPercentageWithCO2 = 21
                    End If

                Case 180

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 25
                    Else
                        GetCarBenefitPercentageWithCO2 = 22
                    End If

                Case 185

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 26
                    Else
                        GetCarBenefitPercentageWithCO2 = 23
                    End If

                Case 190

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 27
                    Else
                        GetCarBenefitPercentageWithCO2 = 24
                    End If

                Case 195

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 28
                    Else
                        GetCarBenefitPercentageWithCO2 = 25
                    End If
                Case 200

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 29
                    Else
                        GetCarBenefitPercentageWithCO2 = 26
                    End If

                Case 205

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 30
                    Else
                        GetCarBenefitPercentageWithCO2 = 27
                    End If
                Case 210

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 31
                    Else
                        GetCarBenefitPercentageWithCO2 = 28
                    End If

                Case 215

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 32
                    Else
                        GetCarBenefitPercentageWithCO2 = 29
                    End If

                Case 220

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 33
                    Else
                        GetCarBenefitPercentageWithCO2 = 30
                    End If

                Case 225

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 34
                    Else
                        GetCarBenefitPercentageWithCO2 = 31
                    End If

                Case 230

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 32
                    End If

                Case 235

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 33
                    End If
                Case 240

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 34
                    End If

                Case 245

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 35
                    End If

                Case 146, 148, 149, 151, 153, 154, 156, 158, 159, 161, 163, 164, 166, 168, 169, 171, 173, 174, 176, 178, 179, 181, 183, 184, 186, 188, 189, 191, 193, 194, 196, 198, 199, 201, 203, 204, 206, 208, 209, 211, 213, 214, 216, 218, 219, 221, 223, 224, 226, 228, 229, 231, 233, 234, 236, 238, 239, 241, 243, 244
                    GetCarBenefitPercentageWithCO2 = 0

                Case Else
                    GetCarBenefitPercentageWithCO2 = 0

            End Select

        Else
            'before 2003 the bands start 10 g/km lower than the 2003 table
            Dim iEmission As Integer
            ' The 2003 table runs from 165 (15) to 265 (35). For any other year in this branch, 10
            ' is added first, so 155 in 2004 reads as 165 and gives 15.
            If m_TaxYear = 2003 Then
                iEmission = _iEmission
            Else
                iEmission = _iEmission + 10
            End If

            Select Case iEmission

                Case 165

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 18
                    Else
                        GetCarBenefitPercentageWithCO2 = 15
                    End If
                Case 170

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 19
                    Else
                        GetCarBenefitPercentageWithCO2 = 16
                    End If
                Case 175

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 20
                    Else
                        GetCarBenefitPercentageWithCO2 = 17
                    End If

                Case 180

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 21
                    Else
                        GetCarBenefitPercentageWithCO2 = 18
                    End If
                Case 185

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 22
                    Else
                        GetCarBenefitPercentageWithCO2 = 19
                    End If

                Case 190

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 23
                    Else
                        GetCarBenefitPercentageWithCO2 = 20
                    End If

                Case 195

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 24
                    Else
                        GetCarBenefitPercentageWithCO2 = 21
                    End If
                Case 200

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 25
                    Else
                        GetCarBenefitPercentageWithCO2 = 22
                    End If

                Case 205

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 26
                    Else
                        GetCarBenefitPercentageWithCO2 = 23
                    End If
                Case 210

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 27
                    Else
                        GetCarBenefitPercentageWithCO2 = 24
                    End If

                Case 215

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 28
                    Else
                        GetCarBenefitPercentageWithCO2 = 25
                    End If
                Case 220

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 29
                    Else
                        GetCarBenefitPercentageWithCO2 = 26
                    End If

                Case 225

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 30
                    Else
                        GetCarBenefitPercentageWithCO2 = 27
                    End If
                Case 230

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 31
                    Else
                        GetCarBenefitPercentageWithCO2 = 28
                    End If

                Case 235

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 32
                    Else
                        GetCarBenefitPercentageWithCO2 = 29
                    End If
                Case 240

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 33
                    Else
                        GetCarBenefitPercentageWithCO2 = 30
                    End If

                Case 245

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 34
                    Else
                        GetCarBenefitPercentageWithCO2 = 31
                    End If
                Case 250

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 32
                    End If

                Case 255

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 33
                    End If

                Case 260

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 34
                    End If

                Case 265

                    If _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageWithCO2 = 35
                    Else
                        GetCarBenefitPercentageWithCO2 = 35
                    End If

                Case Else
                    ' Anything off the table, such as a figure not on a step of 5, gives 0.
                    GetCarBenefitPercentageWithCO2 = 0
            End Select

        End If
    End Function

    ''' <summary>
    ''' Passes Nothing for the date, which is Date.MinValue, so every registered-from-2006 test is
    ''' false and L counts as petrol-type.
    ''' </summary>
    Function GetCarBenefitPercentageWithCO2(ByRef _iEmission As Short, ByRef _sFuelType As String) As Short
        'Get Benefit Percentage to calculate Grossed up company car benefit
        'Used when the car was registered before 2001
        Return GetCarBenefitPercentageWithCO2(_iEmission, _sFuelType, Nothing)
    End Function

    ''' <summary>
    ''' Percentage by engine size for cars charged without a CO2 figure: 15, 25 or 35 for
    ''' petrol-type cars up to 1,400 cc, up to 2,000 cc and above 2,000 cc, and 3 points more for
    ''' diesel except at 35. From 2007, diesel also covers L registered from 2006.
    ''' </summary>
    Function GetCarBenefitPercentageNoCO2(ByRef _iEngineSize As Integer, ByRef _sFuelType As String, _dRegistered As Date) As Short

        'Get Benefit Percentage to calculate Grossed up company car benefit
        If m_TaxYear >= 2007 Then
            Dim bDiesel As Boolean = False
            If _sFuelType.Trim = "D" Or _sFuelType.Trim = "L" And _dRegistered >= #1/1/2006# Then
                bDiesel = True
            End If

            Select Case _iEngineSize
                ' A negative size matches none of these cases and leaves the result at 0.
                Case 0 To 1400
                    If bDiesel Then
                        GetCarBenefitPercentageNoCO2 = 18
                    Else
                        GetCarBenefitPercentageNoCO2 = 15
                    End If
                Case 1401 To 2000
                    If bDiesel Then
                        GetCarBenefitPercentageNoCO2 = 28
                    Else
                        GetCarBenefitPercentageNoCO2 = 25
                    End If
                Case Is > 2000
                    If bDiesel Then
                        GetCarBenefitPercentageNoCO2 = 35
                    Else
                        GetCarBenefitPercentageNoCO2 = 35
                    End If
            End Select
            'unique value for zero engine size in 2003 
        ElseIf _iEngineSize = 0 And m_TaxYear = 2003 Then
            ' 2003 with no engine size recorded gives 35 for any fuel.
            If _sFuelType.Trim = "D" Then
                GetCarBenefitPercentageNoCO2 = 35
            Else
                GetCarBenefitPercentageNoCO2 = 35
            End If
        Else
            ' Other years treat only D as diesel, and a size of 0 falls in the first band.
            Select Case _iEngineSize
                Case Is <= 1400
                    'Petrol
                    If Not _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageNoCO2 = 15
                        'Diesel
                    Else
                        GetCarBenefitPercentageNoCO2 = 18
                    End If
                Case Is <= 2000
                    'Petrol
                    If Not _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageNoCO2 = 25
                    Else
                        'Diesel
                        GetCarBenefitPercentageNoCO2 = 28
                    End If
                Case Else
                    'Petrol
                    If Not _sFuelType.Trim = "D" Then
                        GetCarBenefitPercentageNoCO2 = 35
                    Else
                        'Diesel
                        GetCarBenefitPercentageNoCO2 = 35
                    End If
            End Select
        End If

    End Function

    ''' <summary>
    ''' Passes Nothing (Date.MinValue) for the date, so from 2007 only D counts as diesel.
    ''' </summary>
    Function GetCarBenefitPercentageNoCO2(ByRef _iEngineSize As Integer, ByRef _sFuelType As String) As Short
        'Get Benefit Percentage to calculate Grossed up company car benefit
        'Used when the car was registered before 2001
        Return GetCarBenefitPercentageNoCO2(_iEngineSize, _sFuelType, Nothing)
    End Function

    ''' <summary>
    ''' Fuel base amount by engine size: no size recorded, or over 2,000 cc, gives 4,200; over 1,400
    ''' up to 2,000 cc gives 2,850; up to 1,400 cc gives 2,240 for P and 2,850 for D, and 0 for any
    ''' other letter.
    ''' </summary>
    Private Function GetFuelScaleCharge(ByRef _iEngineSize As Integer, ByRef _sFuelType As String) As Short
        'Get the base charge for fuel for a vehicle depending on the engine size and fuel type
        If _iEngineSize = 0 Then
            GetFuelScaleCharge = 4200
        ElseIf _iEngineSize <= 1400 Then
            If _sFuelType.Trim = "P" Then
                GetFuelScaleCharge = 2240
            End If
            If _sFuelType.Trim = "D" Then
                GetFuelScaleCharge = 2850
            End If
        ElseIf _iEngineSize <= 2000 Then
            GetFuelScaleCharge = 2850
        Else
            GetFuelScaleCharge = 4200
        End If
    End Function

    ''' <summary>
    ''' Counts whole tax months from startdate to enddate, where a tax month runs from the 6th to
    ''' the 5th. It takes the calendar month difference and drops one month when the start is after
    ''' the 6th or the end is before the 5th (two when both), then clamps the result to 0–12.
    ''' </summary>
    Private Sub GetCompleteTaxMonths(ByVal startdate As Date, ByVal enddate As Date, ByRef iMonths As Integer)

        Dim dayFrom As Short
        Dim monthFrom As Short
        Dim yearFrom As Short

        Dim dayTo As Short
        Dim monthTo As Short
        Dim yearTo As Short

        Dim Months As Integer

        Dim yearDiff As Short
        Dim monthDiff As Short

        dayFrom = startdate.Day
        monthFrom = startdate.Month
        yearFrom = startdate.Year

        dayTo = enddate.Day
        monthTo = enddate.Month
        yearTo = enddate.Year

        yearDiff = yearTo - yearFrom
        monthDiff = monthTo - monthFrom

        ' Raw month gap: 20 Jun 2012 to 5 Apr 2013 gives 12 − 2 = 10.
        Months = yearDiff * 12
        Months = Months + monthDiff

        ' Starting on the 20th loses the part month and leaves 9, while 6 Apr 2012 to 5 Apr 2013
        ' keeps all 12.
        If dayFrom > 6 And dayTo >= 5 Then
            Months = Months - 1
        ElseIf dayFrom <= 6 And dayTo < 5 Then
            Months = Months - 1
        ElseIf dayFrom > 6 And dayTo < 5 Then
            Months = Months - 2
        End If

        ' An end before the start gives 0, and a span longer than a year gives 12.
        If Months < 0 Then
            Months = 0
        ElseIf Months > 12 Then
            Months = 12
        End If

        iMonths = Months
    End Sub
End Class
