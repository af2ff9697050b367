Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS3DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event WS3RowChanged As WS3RowChangeEventHandler
        
        Public Event WS3RowChanging As WS3RowChangeEventHandler
        
        Public Event WS3RowDeleted As WS3RowChangeEventHandler
        
        Public Event WS3RowDeleting As WS3RowChangeEventHandler
        
        Private columnws3Id As Global.System.Data.DataColumn
        
        Private columnClientId As Global.System.Data.DataColumn
        
        Private columnEmployerName As Global.System.Data.DataColumn
        
        Private columnEmployeeName As Global.System.Data.DataColumn
        
        Private columnPAYETaxRef As Global.System.Data.DataColumn
        
        Private columnWorksNumber As Global.System.Data.DataColumn
        
        Private columnNINo As Global.System.Data.DataColumn
        
        Private columnStandardCharge1 As Global.System.Data.DataColumn
        
        Private columnDays1 As Global.System.Data.DataColumn
        
        Private columnDays2 As Global.System.Data.DataColumn
        
        Private columnDays3 As Global.System.Data.DataColumn
        
        Private columnDays4 As Global.System.Data.DataColumn
        
        Private columnDaysTotal As Global.System.Data.DataColumn
        
        Private columnCalcB As Global.System.Data.DataColumn
        
        Private columnCalcC As Global.System.Data.DataColumn
        
        Private columnContribution As Global.System.Data.DataColumn
        
        Private columnCalcE As Global.System.Data.DataColumn
        
        Private columnShareVans As Global.System.Data.DataColumn
        
        Private columnContributionMade As Global.System.Data.DataColumn
        
        Private columnCalcH As Global.System.Data.DataColumn
        
        Private columnCalcJ As Global.System.Data.DataColumn
        
        Private columnStandardCharge2 As Global.System.Data.DataColumn
        
        Private columnSharedDays1 As Global.System.Data.DataColumn
        
        Private columnSharedDays2 As Global.System.Data.DataColumn
        
        Private columnSharedDays3 As Global.System.Data.DataColumn
        
        Private columnSharedDays4 As Global.System.Data.DataColumn
        
        Private columnSharedDaysTotal As Global.System.Data.DataColumn
        
        Private columnCalcL As Global.System.Data.DataColumn
        
        Private columnCalcM As Global.System.Data.DataColumn
        
        Private columnCalcN As Global.System.Data.DataColumn
        
        Private columnCalcP As Global.System.Data.DataColumn
        
        Private columnbExclusively As Global.System.Data.DataColumn
        
        Private columnbAfter1 As Global.System.Data.DataColumn
        
        Private columnbBefore1 As Global.System.Data.DataColumn
        
        Private columnbAfter2 As Global.System.Data.DataColumn
        
        Private columnbBefore2 As Global.System.Data.DataColumn
        
        Private columnbShared As Global.System.Data.DataColumn
        
        Public Function AddWS3Row( _
                    ByVal ClientId As Integer,  _
                    ByVal EmployerName As String,  _
                    ByVal EmployeeName As String,  _
                    ByVal PAYETaxRef As String,  _
                    ByVal WorksNumber As String,  _
                    ByVal NINo As String,  _
                    ByVal StandardCharge1 As Decimal,  _
                    ByVal Days1 As String,  _
                    ByVal Days2 As String,  _
                    ByVal Days3 As String,  _
                    ByVal Days4 As String,  _
                    ByVal DaysTotal As String,  _
                    ByVal CalcB As Decimal,  _
                    ByVal CalcC As Decimal,  _
                    ByVal Contribution As Decimal,  _
                    ByVal CalcE As Decimal,  _
                    ByVal ShareVans As Decimal,  _
                    ByVal ContributionMade As Decimal,  _
                    ByVal CalcH As Decimal,  _
                    ByVal CalcJ As Decimal,  _
                    ByVal StandardCharge2 As Decimal,  _
                    ByVal SharedDays1 As String,  _
                    ByVal SharedDays2 As String,  _
                    ByVal SharedDays3 As String,  _
                    ByVal SharedDays4 As String,  _
                    ByVal SharedDaysTotal As String,  _
                    ByVal CalcL As Decimal,  _
                    ByVal CalcM As Decimal,  _
                    ByVal CalcN As Decimal,  _
                    ByVal CalcP As Decimal,  _
                    ByVal bExclusively As Boolean,  _
                    ByVal bAfter1 As Boolean,  _
                    ByVal bBefore1 As Boolean,  _
                    ByVal bAfter2 As Boolean,  _
                    ByVal bBefore2 As Boolean,  _
                    ByVal bShared As Boolean) As WS3Row
            Dim rowWS3Row As WS3Row = CType(Me.NewRow,WS3Row)
            Dim columnValuesArray() As Object = New Object() {Nothing, ClientId, EmployerName, EmployeeName, PAYETaxRef, WorksNumber, NINo, StandardCharge1, Days1, Days2, Days3, Days4, DaysTotal, CalcB, CalcC, Contribution, CalcE, ShareVans, ContributionMade, CalcH, CalcJ, StandardCharge2, SharedDays1, SharedDays2, SharedDays3, SharedDays4, SharedDaysTotal, CalcL, CalcM, CalcN, CalcP, bExclusively, bAfter1, bBefore1, bAfter2, bBefore2, bShared}
            rowWS3Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowWS3Row)
            Return rowWS3Row
        End Function
        
        Public Function FindByws3Id(ByVal ws3Id As Integer) As WS3Row
            Return CType(Me.Rows.Find(New Object() {ws3Id}),WS3Row)
        End Function
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WS3DataTable = CType(MyBase.Clone,WS3DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WS3DataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnws3Id = MyBase.Columns("ws3Id")
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnEmployerName = MyBase.Columns("EmployerName")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnPAYETaxRef = MyBase.Columns("PAYETaxRef")
            Me.columnWorksNumber = MyBase.Columns("WorksNumber")
            Me.columnNINo = MyBase.Columns("NINo")
            Me.columnStandardCharge1 = MyBase.Columns("StandardCharge1")
            Me.columnDays1 = MyBase.Columns("Days1")
            Me.columnDays2 = MyBase.Columns("Days2")
            Me.columnDays3 = MyBase.Columns("Days3")
            Me.columnDays4 = MyBase.Columns("Days4")
            Me.columnDaysTotal = MyBase.Columns("DaysTotal")
            Me.columnCalcB = MyBase.Columns("CalcB")
            Me.columnCalcC = MyBase.Columns("CalcC")
            Me.columnContribution = MyBase.Columns("Contribution")
            Me.columnCalcE = MyBase.Columns("CalcE")
            Me.columnShareVans = MyBase.Columns("ShareVans")
            Me.columnContributionMade = MyBase.Columns("ContributionMade")
            Me.columnCalcH = MyBase.Columns("CalcH")
            Me.columnCalcJ = MyBase.Columns("CalcJ")
            Me.columnStandardCharge2 = MyBase.Columns("StandardCharge2")
            Me.columnSharedDays1 = MyBase.Columns("SharedDays1")
            Me.columnSharedDays2 = MyBase.Columns("SharedDays2")
            Me.columnSharedDays3 = MyBase.Columns("SharedDays3")
            Me.columnSharedDays4 = MyBase.Columns("SharedDays4")
            Me.columnSharedDaysTotal = MyBase.Columns("SharedDaysTotal")
            Me.columnCalcL = MyBase.Columns("CalcL")
            Me.columnCalcM = MyBase.Columns("CalcM")
            Me.columnCalcN = MyBase.Columns("CalcN")
            Me.columnCalcP = MyBase.Columns("CalcP")
            Me.columnbExclusively = MyBase.Columns("bExclusively")
            Me.columnbAfter1 = MyBase.Columns("bAfter1")
            Me.columnbBefore1 = MyBase.Columns("bBefore1")
            Me.columnbAfter2 = MyBase.Columns("bAfter2")
            Me.columnbBefore2 = MyBase.Columns("bBefore2")
            Me.columnbShared = MyBase.Columns("bShared")
        End Sub
        
        Private Sub InitClass()
            Me.columnws3Id = New Global.System.Data.DataColumn("ws3Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnws3Id)
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnEmployerName = New Global.System.Data.DataColumn("EmployerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerName)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnPAYETaxRef = New Global.System.Data.DataColumn("PAYETaxRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAYETaxRef)
            Me.columnWorksNumber = New Global.System.Data.DataColumn("WorksNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorksNumber)
            Me.columnNINo = New Global.System.Data.DataColumn("NINo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNINo)
            Me.columnStandardCharge1 = New Global.System.Data.DataColumn("StandardCharge1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardCharge1)
            Me.columnDays1 = New Global.System.Data.DataColumn("Days1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDays1)
            Me.columnDays2 = New Global.System.Data.DataColumn("Days2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDays2)
            Me.columnDays3 = New Global.System.Data.DataColumn("Days3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDays3)
            Me.columnDays4 = New Global.System.Data.DataColumn("Days4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDays4)
            Me.columnDaysTotal = New Global.System.Data.DataColumn("DaysTotal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaysTotal)
            Me.columnCalcB = New Global.System.Data.DataColumn("CalcB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcB)
            Me.columnCalcC = New Global.System.Data.DataColumn("CalcC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcC)
            Me.columnContribution = New Global.System.Data.DataColumn("Contribution", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContribution)
            Me.columnCalcE = New Global.System.Data.DataColumn("CalcE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcE)
            Me.columnShareVans = New Global.System.Data.DataColumn("ShareVans", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShareVans)
            Me.columnContributionMade = New Global.System.Data.DataColumn("ContributionMade", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContributionMade)
            Me.columnCalcH = New Global.System.Data.DataColumn("CalcH", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcH)
            Me.columnCalcJ = New Global.System.Data.DataColumn("CalcJ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcJ)
            Me.columnStandardCharge2 = New Global.System.Data.DataColumn("StandardCharge2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStandardCharge2)
            Me.columnSharedDays1 = New Global.System.Data.DataColumn("SharedDays1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSharedDays1)
            Me.columnSharedDays2 = New Global.System.Data.DataColumn("SharedDays2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSharedDays2)
            Me.columnSharedDays3 = New Global.System.Data.DataColumn("SharedDays3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSharedDays3)
            Me.columnSharedDays4 = New Global.System.Data.DataColumn("SharedDays4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSharedDays4)
            Me.columnSharedDaysTotal = New Global.System.Data.DataColumn("SharedDaysTotal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSharedDaysTotal)
            Me.columnCalcL = New Global.System.Data.DataColumn("CalcL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcL)
            Me.columnCalcM = New Global.System.Data.DataColumn("CalcM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcM)
            Me.columnCalcN = New Global.System.Data.DataColumn("CalcN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcN)
            Me.columnCalcP = New Global.System.Data.DataColumn("CalcP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcP)
            Me.columnbExclusively = New Global.System.Data.DataColumn("bExclusively", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbExclusively)
            Me.columnbAfter1 = New Global.System.Data.DataColumn("bAfter1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbAfter1)
            Me.columnbBefore1 = New Global.System.Data.DataColumn("bBefore1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbBefore1)
            Me.columnbAfter2 = New Global.System.Data.DataColumn("bAfter2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbAfter2)
            Me.columnbBefore2 = New Global.System.Data.DataColumn("bBefore2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbBefore2)
            Me.columnbShared = New Global.System.Data.DataColumn("bShared", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbShared)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnws3Id}, true))
            Me.columnws3Id.AutoIncrement = true
            Me.columnws3Id.AllowDBNull = false
            Me.columnws3Id.Unique = true
            Me.columnEmployerName.MaxLength = 50
            Me.columnEmployeeName.MaxLength = 50
            Me.columnPAYETaxRef.MaxLength = 50
            Me.columnWorksNumber.MaxLength = 50
            Me.columnNINo.MaxLength = 50
            Me.columnDays1.MaxLength = 50
            Me.columnDays2.MaxLength = 50
            Me.columnDays3.MaxLength = 50
            Me.columnDays4.MaxLength = 50
            Me.columnDaysTotal.MaxLength = 50
            Me.columnSharedDays1.MaxLength = 50
            Me.columnSharedDays2.MaxLength = 50
            Me.columnSharedDays3.MaxLength = 50
            Me.columnSharedDays4.MaxLength = 50
            Me.columnSharedDaysTotal.MaxLength = 50
        End Sub
        
        Public Function NewWS3Row() As WS3Row
            Return CType(Me.NewRow,WS3Row)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WS3Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WS3Row)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.WS3RowChangedEvent) Is Nothing) Then
                RaiseEvent WS3RowChanged(Me, New WS3RowChangeEvent(CType(e.Row,WS3Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.WS3RowChangingEvent) Is Nothing) Then
                RaiseEvent WS3RowChanging(Me, New WS3RowChangeEvent(CType(e.Row,WS3Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.WS3RowDeletedEvent) Is Nothing) Then
                RaiseEvent WS3RowDeleted(Me, New WS3RowChangeEvent(CType(e.Row,WS3Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.WS3RowDeletingEvent) Is Nothing) Then
                RaiseEvent WS3RowDeleting(Me, New WS3RowChangeEvent(CType(e.Row,WS3Row), e.Action))
            End If
        End Sub
        
        Public Sub RemoveWS3Row(ByVal row As WS3Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class WS3Row
        Inherits Global.System.Data.DataRow
        
        Private tableWS3 As WS3DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWS3 = CType(Me.Table,WS3DataTable)
        End Sub
        
        Public Property ws3Id As Integer
            Get
                Return CType(Me(Me.tableWS3.ws3IdColumn),Integer)
            End Get
            Set
                Me(Me.tableWS3.ws3IdColumn) = value
            End Set
        End Property
        
        Public Property ClientId As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS3.ClientIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.ClientIdColumn) = value
            End Set
        End Property
        
        Public Property EmployerName As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.EmployerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.EmployerNameColumn) = value
            End Set
        End Property
        
        Public Property EmployeeName As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.EmployeeNameColumn) = value
            End Set
        End Property
        
        Public Property PAYETaxRef As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.PAYETaxRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.PAYETaxRefColumn) = value
            End Set
        End Property
        
        Public Property WorksNumber As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.WorksNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.WorksNumberColumn) = value
            End Set
        End Property
        
        Public Property NINo As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.NINoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.NINoColumn) = value
            End Set
        End Property
        
        Public Property StandardCharge1 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.StandardCharge1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.StandardCharge1Column) = value
            End Set
        End Property
        
        Public Property Days1 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.Days1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.Days1Column) = value
            End Set
        End Property
        
        Public Property Days2 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.Days2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.Days2Column) = value
            End Set
        End Property
        
        Public Property Days3 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.Days3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.Days3Column) = value
            End Set
        End Property
        
        Public Property Days4 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.Days4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.Days4Column) = value
            End Set
        End Property
        
        Public Property DaysTotal As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.DaysTotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.DaysTotalColumn) = value
            End Set
        End Property
        
        Public Property CalcB As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.CalcBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.CalcBColumn) = value
            End Set
        End Property
        
        Public Property CalcC As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.CalcCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.CalcCColumn) = value
            End Set
        End Property
        
        Public Property Contribution As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.ContributionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.ContributionColumn) = value
            End Set
        End Property
        
        Public Property CalcE As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.CalcEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.CalcEColumn) = value
            End Set
        End Property
        
        Public Property ShareVans As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.ShareVansColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.ShareVansColumn) = value
            End Set
        End Property
        
        Public Property ContributionMade As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.ContributionMadeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.ContributionMadeColumn) = value
            End Set
        End Property
        
        Public Property CalcH As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.CalcHColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.CalcHColumn) = value
            End Set
        End Property
        
        Public Property CalcJ As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.CalcJColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.CalcJColumn) = value
            End Set
        End Property
        
        Public Property StandardCharge2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.StandardCharge2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.StandardCharge2Column) = value
            End Set
        End Property
        
        Public Property SharedDays1 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.SharedDays1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.SharedDays1Column) = value
            End Set
        End Property
        
        Public Property SharedDays2 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.SharedDays2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.SharedDays2Column) = value
            End Set
        End Property
        
        Public Property SharedDays3 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.SharedDays3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.SharedDays3Column) = value
            End Set
        End Property
        
        Public Property SharedDays4 As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.SharedDays4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.SharedDays4Column) = value
            End Set
        End Property
        
        Public Property SharedDaysTotal As String
            Get
                Try 
                    Return CType(Me(Me.tableWS3.SharedDaysTotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.SharedDaysTotalColumn) = value
            End Set
        End Property
        
        Public Property CalcL As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS3.CalcLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS3.CalcLColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
