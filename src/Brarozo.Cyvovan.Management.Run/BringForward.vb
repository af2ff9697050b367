' Copies the previous tax year's benefit rows into the current tax year in the database and
' records in a config file that this has been done for that year. Run shows a progress form whose
' callback, DoBringForward, runs five copy steps in a fixed order: general, accommodation,
' relocation, loans, mileage. All five share one DataSet and one OleDb connection, and each step
' opens and closes that connection itself. BroughtForward and SetAsked read and write the same
' per-year config key that DoBringForward writes when it finishes, so a caller can consult that
' key before calling Run.
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports Brarozo.Cyvovan.Common

Public Class BringForward

    Private sConnectionString As String
    ''' <summary>
    ''' Result of the last DoBringForward; it stays False until that callback has run, and it is
    ''' what Run returns.
    ''' </summary>
    Private bBroughtForward As Boolean

    Private m_StartupPath As String
    Private m_ProgramName As String
    Private m_TaxYear As Integer
    Private m_Parent As Form
    ''' <summary>
    ''' Tax year bounds set by the constructor; m_StartTaxYear is the cutoff the accommodation and
    ''' loan steps compare end dates against.
    ''' </summary>
    Private m_StartTaxYear, m_EndTaxYear As DateTime
    ''' <summary>
    ''' Config file for this program under the startup path; it holds the Update/BroughtForward plus
    ''' year flag.
    ''' </summary>
    Private cfgP11d As Config

    ''' <summary>
    ''' TaxYear is the year the rows are brought into (2013 is 2012-13); its config file is the
    ''' one under StartupPath.
    ''' </summary>
    Public Sub New(ByVal Parent As Form, ByVal StartupPath As String, ByVal ProgramName As String, ByVal ConnectionString As String, ByVal TaxYear As Integer)
        m_Parent = Parent
        m_StartupPath = StartupPath
        m_ProgramName = ProgramName
        sConnectionString = ConnectionString
        m_TaxYear = TaxYear
        ' For TaxYear 2013 this gives 6 April 2012 to 5 April 2013.
        m_StartTaxYear = New DateTime(TaxYear - 1, 4, 6)
        m_EndTaxYear = New DateTime(TaxYear, 4, 5)
        cfgP11d = New Config(StartupPath, ProgramName)
    End Sub

    ' Has the User been asked about BringForward whilst in this session
    Public Function BroughtForward() As Boolean

        ' initialise the return value
        BroughtForward = False

        ' Read the value stored in the config file
        Dim strBroughtForward As String = cfgP11d.ReadConfigFile("Update", "BroughtForward" & m_TaxYear)

        ' A missing key gives False; a stored value is compared case-insensitively to FALSE, and
        ' any other text, not only TRUE, counts as brought forward.
        If strBroughtForward Is Nothing Then
            ' not found, most likely
            BroughtForward = False
        Else
            ' found, check whether true or false
            If strBroughtForward.ToUpper() = "FALSE" Then
                BroughtForward = False
            Else
                BroughtForward = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Marks the year as done without copying anything, so BroughtForward returns True afterwards
    ''' whether or not Run has been called.
    ''' </summary>
    Public Sub SetAsked()
        ' Set the config file so that we know that this session
        ' has already been asked about BringForward
        cfgP11d.WriteConfigFile("Update", "BroughtForward" & m_TaxYear, "TRUE")
    End Sub

    ''' <summary>
    ''' Returns the combined result of the five steps as left by DoBringForward. The progress form
    ''' supplies the bar and label to the callback, and the cancel button is hidden because the
    ''' callback checks no cancel request.
    ''' </summary>
    Public Function Run() As Boolean

        Dim progressBox As New frmProgress()

        progressBox.Text = "Checking Data file"
        progressBox.btnCancel.Visible = False
        progressBox.ShowProgressBarWithCallback(m_Parent, New frmProgress.ProgressBarCallback(AddressOf DoBringForward))

        Return bBroughtForward

    End Function

    ''' <summary>
    ''' One DataSet and one connection serve all five steps; each step loads its rows under its own
    ''' table name, so the tables do not clash. Any exception from a step leaves through Finally,
    ''' which disposes the connection, and skips the config write, so the year stays unmarked.
    ''' </summary>
    Private Sub DoBringForward(ByVal pgbInfo As ProgressBar, ByVal lblProgress As Label)

        Dim dsBenefits As DataSet = New DataSet
        Dim cnConnection As New OleDbConnection(sConnectionString)
        Try

        pgbInfo.Minimum = 0
        ' Five steps and five increments: the value goes to 1 after the general step, then to 2,
        ' 3, 4 and 5 as each later step starts.
        pgbInfo.Maximum = 5
        pgbInfo.Value = pgbInfo.Minimum
        pgbInfo.Text = "Bring Forward"

        lblProgress.Text = "Bring Forward General Benefits"
        ' Repaints the form so the new label text shows before the step begins.
        pgbInfo.Parent.Refresh()

        ' The first step sets the flag outright; later steps AND their results into it.
        bBroughtForward = BringForwardGeneral(dsBenefits, cnConnection)

        pgbInfo.Value = pgbInfo.Value + 1

        lblProgress.Text = "Bring Forward Accommodation Benefits"
        pgbInfo.Value = pgbInfo.Value + 1
        pgbInfo.Parent.Refresh()

        ' And rather than AndAlso, so every later step still runs even after an earlier one
        ' reported False; the flag ends True only if all five return True.
        bBroughtForward = bBroughtForward And BringForwardAccommodationRecords(dsBenefits, cnConnection)

        lblProgress.Text = "Bring Forward Relocation Benefits"
        pgbInfo.Value = pgbInfo.Value + 1
        pgbInfo.Parent.Refresh()

        bBroughtForward = bBroughtForward And BringForwardRelocation(dsBenefits, cnConnection)

        lblProgress.Text = "Bring Forward Loans Benefits"
        pgbInfo.Value = pgbInfo.Value + 1
        pgbInfo.Parent.Refresh()

        bBroughtForward = bBroughtForward And BringForwardLoans(dsBenefits, cnConnection)

        lblProgress.Text = "Bring Forward Mileage Benefits"
        pgbInfo.Value = pgbInfo.Value + 1
        pgbInfo.Parent.Refresh()

        bBroughtForward = bBroughtForward And BringForwardMileage(dsBenefits, cnConnection)

        ' Stores TRUE or FALSE, from Boolean.ToString upper-cased, under the same key
        ' BroughtForward reads.
        cfgP11d.WriteConfigFile("Update", "BroughtForward" & m_TaxYear, CStr(bBroughtForward.ToString).ToUpper)
        Finally
            cnConnection.Dispose()
        End Try

    End Sub

    Private Function BringForwardGeneral(ByVal dsBenefits As DataSet, ByVal cnConnection As OleDbConnection) As Boolean

        BringForwardGeneral = False
        ' Reads last year's rows, so m_TaxYear 2013 selects TaxYear = 2012. Reference is not
        ' copied into the new rows.
        Dim sSQL As String = "SELECT Reference, ClientId, BenefitID, BenefitDescription, SubBenefitId, DescriptionText, TaxYear FROM [General] WHERE TaxYear = " & CInt(m_TaxYear - 1)
        Dim daBenefitsAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cnConnection)
        ' The command builder derives the INSERT used by Update from this SELECT; bracket quoting
        ' wraps the generated table and column names.
        Dim cbbCBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(daBenefitsAdapter)
        Dim drGenBen As DataRow
        Dim drGenBenNew As DataRow
        cbbCBuilder.QuotePrefix = "["
        cbbCBuilder.QuoteSuffix = "]"

        ' Open connection to the database
        If Not cnConnection.State = ConnectionState.Open Then cnConnection.Open()

        ' fill the data set with the data from the data adapter
        daBenefitsAdapter.Fill(dsBenefits, "General")

        If dsBenefits.Tables("General").Rows.Count > 0 Then
            ' Clone copies the schema without rows, so the new rows have the same columns as the
            ' loaded table.
            Dim dtGenBenOnt As DataTable = dsBenefits.Tables("General").Clone
            For Each drGenBen In dsBenefits.Tables("General").Rows
                If Not OptionRemoved(drGenBen("BenefitID").ToString) Then
                    drGenBenNew = dtGenBenOnt.NewRow
                    drGenBenNew("ClientId") = drGenBen("ClientId")
                    drGenBenNew("BenefitID") = drGenBen("BenefitID")
                    drGenBenNew("BenefitDescription") = drGenBen("BenefitDescription")
                    drGenBenNew("SubBenefitId") = drGenBen("SubBenefitId")
                    drGenBenNew("DescriptionText") = drGenBen("DescriptionText")
                    ' Each copied row keeps its client and benefit fields and only the tax year
                    ' changes.
                    drGenBenNew("TaxYear") = m_TaxYear
                    dtGenBenOnt.Rows.Add(drGenBenNew)
                End If
            Next
            ' Merged rows keep their Added state while loaded rows stay Unchanged, so Update
            ' inserts only the new-year rows. With no prior-year rows nothing is written and the
            ' step still returns True.
            dsBenefits.Merge(dtGenBenOnt)
            'Update database with new year rows.
            daBenefitsAdapter.Update(dsBenefits, "General")
        End If
        'Close Connection to database
        cnConnection.Close()
        ' Reaching this line means every call succeeded; failures surface as exceptions rather
        ' than as a False result.
        BringForwardGeneral = True
    End Function

    '
    '   Returns true if the specified general benefit has been removed.
    Private Function OptionRemoved(ByVal BenefitID As String) As Boolean
        OptionRemoved = False
        ' Before 2005 every benefit is copied. From 2005 on, BenefitID is compared as text, so
        ' only a value whose string form is 20 is dropped.
        If m_TaxYear >= 2005 Then
            If BenefitID = "20" Then
                'Beneficial Loans option removed from general benefits in 05/06
                OptionRemoved = True
            End If
        End If
    End Function

    Private Function BringForwardAccommodationRecords(ByVal dsBenefits As DataSet, ByVal cnConnection As OleDbConnection) As Boolean

        Dim bStillHeld As Boolean
        BringForwardAccommodationRecords = False
        Dim sSQL As String = "SELECT Reference, ClientId, Description, PropertyAddress, ToDate, FromDate, FullTaxYear, TaxYear FROM AccommodationRecords WHERE TaxYear =" & CInt(m_TaxYear - 1)
        Dim daBenefitsAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cnConnection)
        Dim cbbCBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(daBenefitsAdapter)
        Dim drAccom As DataRow
        Dim drAccomNew As DataRow
        cbbCBuilder.QuotePrefix = "["
        cbbCBuilder.QuoteSuffix = "]"

        ' Open connection to the database
        If Not cnConnection.State = ConnectionState.Open Then cnConnection.Open()

        ' fill the data set with the data from the data adapter
        daBenefitsAdapter.Fill(dsBenefits, "AccommodationRecords")

        If dsBenefits.Tables("AccommodationRecords").Rows.Count > 0 Then
            'Clone May as well use the live table structure.
            Dim dtAccomNext As DataTable = dsBenefits.Tables("AccommodationRecords").Clone
            For Each drAccom In dsBenefits.Tables("AccommodationRecords").Rows
                'No point copying ended accommodation benefits.
                bStillHeld = False
                ' A row is carried over if it has no end date or ends after the first day of the
                ' new year. With TaxYear 2013 the cutoff is 6 April 2012, so a ToDate of 5 or 6
                ' April 2012 is dropped and 7 April 2012 is kept.
                If drAccom("ToDate") Is System.DBNull.Value Then
                    bStillHeld = True
                ElseIf CDate(drAccom("ToDate")) > m_StartTaxYear Then
                    bStillHeld = True
                End If
                If bStillHeld Then
                    'Reference is automatically incremented
                    drAccomNew = dtAccomNext.NewRow
                    drAccomNew("ClientId") = drAccom("ClientId")
                    drAccomNew("Description") = drAccom("Description")
                    drAccomNew("PropertyAddress") = drAccom("PropertyAddress")
                    drAccomNew("FromDate") = drAccom("FromDate")
                    ' The original dates are copied unchanged, so a kept row still carries its
                    ' earlier FromDate and ToDate.
                    drAccomNew("ToDate") = drAccom("ToDate")
                    drAccomNew("TaxYear") = m_TaxYear
                    dtAccomNext.Rows.Add(drAccomNew)
                End If
            Next
            dsBenefits.Merge(dtAccomNext)
            'Update database with new year rows.
            daBenefitsAdapter.Update(dsBenefits, "AccommodationRecords")
        End If
        'Close Connection to database
        cnConnection.Close()
        BringForwardAccommodationRecords = True
    End Function

    Private Function BringForwardRelocation(ByVal dsBenefits As DataSet, ByVal cnConnection As OleDbConnection) As Boolean

        BringForwardRelocation = False
        Dim sSQL As String = "SELECT Reference, ClientId, TaxYear FROM Relocation WHERE TaxYear = " & CInt(m_TaxYear - 1)
        Dim daBenefitsAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cnConnection)
        Dim cbbCBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(daBenefitsAdapter)
        Dim drRelocation As DataRow
        Dim drRelocationNew As DataRow
        cbbCBuilder.QuotePrefix = "["
        cbbCBuilder.QuoteSuffix = "]"

        ' Open connection to the database
        If Not cnConnection.State = ConnectionState.Open Then cnConnection.Open()

        ' fill the data set with the data from the data adapter
        daBenefitsAdapter.Fill(dsBenefits, "Relocation")

        If dsBenefits.Tables("Relocation").Rows.Count > 0 Then
            Dim dtRelocationOnt As DataTable = dsBenefits.Tables("Relocation").Clone
            ' Every relocation row is copied with only its ClientId; no end date is checked.
            For Each drRelocation In dsBenefits.Tables("Relocation").Rows
                'Reference is automatically incremented 
                drRelocationNew = dtRelocationOnt.NewRow
                drRelocationNew("ClientId") = drRelocation("ClientId")
                drRelocationNew("TaxYear") = m_TaxYear
                dtRelocationOnt.Rows.Add(drRelocationNew)
            Next
            dsBenefits.Merge(dtRelocationOnt)
            'Update database with new year rows.
            daBenefitsAdapter.Update(dsBenefits, "Relocation")
        End If
        'Close Connection to database
        cnConnection.Close()
        BringForwardRelocation = True
    End Function
    Private Function BringForwardLoans(ByVal dsBenefits As DataSet, ByVal cnConnection As OleDbConnection) As Boolean

        Dim bStillHeld As Boolean
        BringForwardLoans = False
        Dim sSQL As String = "SELECT Reference, ClientID, LoanID, LoanType, DateDischarged, TaxYear, JointBorrowers, DateMade, OutstandingDischarged, OutstandingMade FROM Loans WHERE TaxYear = " & CInt(m_TaxYear - 1)
        Dim daBenefitsAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cnConnection)
        Dim cbbCBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(daBenefitsAdapter)
        Dim drLoans As DataRow
        Dim drLoansNew As DataRow
        cbbCBuilder.QuotePrefix = "["
        cbbCBuilder.QuoteSuffix = "]"

        ' Open connection to the database
        If Not cnConnection.State = ConnectionState.Open Then cnConnection.Open()

        ' fill the data set with the data from the data adapter
        daBenefitsAdapter.Fill(dsBenefits, "Loans")

        If dsBenefits.Tables("Loans").Rows.Count > 0 Then
            Dim dtLoansOnt As DataTable = dsBenefits.Tables("Loans").Clone
            For Each drLoans In dsBenefits.Tables("Loans").Rows
                'No point copying ended Loan benefits.
                bStillHeld = False
                ' Same rule as accommodation, using DateDischarged: a null date, or one later than
                ' 6 April of the previous calendar year, keeps the loan.
                If drLoans("DateDischarged") Is System.DBNull.Value Then
                    bStillHeld = True
                ElseIf CDate(drLoans("DateDischarged")) > m_StartTaxYear Then
                    bStillHeld = True
                End If
                If bStillHeld Then
                    'Reference is automatically incremented 
                    drLoansNew = dtLoansOnt.NewRow
                    drLoansNew("ClientId") = drLoans("ClientId")
                    drLoansNew("LoanID") = drLoans("LoanID")
                    drLoansNew("LoanType") = drLoans("LoanType")
                    drLoansNew("DateMade") = drLoans("DateMade")
                    drLoansNew("DateDischarged") = drLoans("DateDischarged")
                    drLoansNew("JointBorrowers") = drLoans("JointBorrowers")
                    ' The new year's OutstandingMade takes last year's OutstandingDischarged,
                    ' while OutstandingDischarged itself is not copied.
                    drLoansNew("OutstandingMade") = drLoans("OutstandingDischarged")
                    drLoansNew("TaxYear") = m_TaxYear
                    dtLoansOnt.Rows.Add(drLoansNew)
                End If
            Next
            dsBenefits.Merge(dtLoansOnt)
            'Update database with new year rows.
            daBenefitsAdapter.Update(dsBenefits, "Loans")
        End If
        'Close Connection to database
        cnConnection.Close()
        BringForwardLoans = True
    End Function

    Private Function BringForwardMileage(ByVal dsBenefits As DataSet, ByVal cnConnection As OleDbConnection) As Boolean
        BringForwardMileage = False
        ' Every mileage row is copied with ClientId and VehicleType only; MileageId is not set on
        ' the new rows.
        Dim sSQL As String = "SELECT MileageId, ClientId, VehicleType, TaxYear FROM Mileage WHERE TaxYear = " & CInt(m_TaxYear - 1)
        Dim daBenefitsAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQL, cnConnection)
        Dim cbbCBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(daBenefitsAdapter)
        Dim drMileage As DataRow
        Dim drMileageNew As DataRow
        cbbCBuilder.QuotePrefix = "["
        cbbCBuilder.QuoteSuffix = "]"

        ' Open connection to the database
        If Not cnConnection.State = ConnectionState.Open Then cnConnection.Open()

        ' fill the data set with the data from the data adapter
        daBenefitsAdapter.Fill(dsBenefits, "Mileage")

        If dsBenefits.Tables("Mileage").Rows.Count > 0 Then
            Dim dtMileageNext As DataTable = dsBenefits.Tables("Mileage").Clone
            For Each drMileage In dsBenefits.Tables("Mileage").Rows
                'Reference is automatically incremented 
                drMileageNew = dtMileageNext.NewRow
                drMileageNew("ClientId") = drMileage("ClientId")
                drMileageNew("VehicleType") = drMileage("VehicleType")
                drMileageNew("TaxYear") = m_TaxYear
                dtMileageNext.Rows.Add(drMileageNew)
            Next
            dsBenefits.Merge(dtMileageNext)
            'Update database with new year rows.
            daBenefitsAdapter.Update(dsBenefits, "Mileage")
        End If
        'Close Connection to database
        cnConnection.Close()
        BringForwardMileage = True
    End Function

End Class
