Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS4DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private Overloads Sub InitClass()
            Me.columnws4Id = New Global.System.Data.DataColumn("ws4Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnws4Id)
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
            Me.columnLoan1Max = New Global.System.Data.DataColumn("Loan1Max", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1Max)
            Me.columnLoan2Max = New Global.System.Data.DataColumn("Loan2Max", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2Max)
            Me.columnLoan3Max = New Global.System.Data.DataColumn("Loan3Max", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3Max)
            Me.columnLoan4Max = New Global.System.Data.DataColumn("Loan4Max", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4Max)
            Me.columnLoan5Max = New Global.System.Data.DataColumn("Loan5Max", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5Max)
            Me.columnLoan1Currency = New Global.System.Data.DataColumn("Loan1Currency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1Currency)
            Me.columnLoan2Currency = New Global.System.Data.DataColumn("Loan2Currency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2Currency)
            Me.columnLoan3Currency = New Global.System.Data.DataColumn("Loan3Currency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3Currency)
            Me.columnLoan4Currency = New Global.System.Data.DataColumn("Loan4Currency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4Currency)
            Me.columnLoan5Currency = New Global.System.Data.DataColumn("Loan5Currency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5Currency)
            Me.columnLoan1A = New Global.System.Data.DataColumn("Loan1A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1A)
            Me.columnLoan2A = New Global.System.Data.DataColumn("Loan2A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2A)
            Me.columnLoan3A = New Global.System.Data.DataColumn("Loan3A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3A)
            Me.columnLoan4A = New Global.System.Data.DataColumn("Loan4A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4A)
            Me.columnLoan5A = New Global.System.Data.DataColumn("Loan5A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5A)
            Me.columnLoan1B = New Global.System.Data.DataColumn("Loan1B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1B)
            Me.columnLoan2B = New Global.System.Data.DataColumn("Loan2B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2B)
            Me.columnLoan3B = New Global.System.Data.DataColumn("Loan3B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3B)
            Me.columnLoan4B = New Global.System.Data.DataColumn("Loan4B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4B)
            Me.columnLoan5B = New Global.System.Data.DataColumn("Loan5B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5B)
            Me.columnLoan1C = New Global.System.Data.DataColumn("Loan1C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1C)
            Me.columnLoan2C = New Global.System.Data.DataColumn("Loan2C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2C)
            Me.columnLoan3C = New Global.System.Data.DataColumn("Loan3C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3C)
            Me.columnLoan4C = New Global.System.Data.DataColumn("Loan4C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4C)
            Me.columnLoan5C = New Global.System.Data.DataColumn("Loan5C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5C)
            Me.columnLoan1D = New Global.System.Data.DataColumn("Loan1D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1D)
            Me.columnLoan2D = New Global.System.Data.DataColumn("Loan2D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2D)
            Me.columnLoan3D = New Global.System.Data.DataColumn("Loan3D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3D)
            Me.columnLoan4D = New Global.System.Data.DataColumn("Loan4D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4D)
            Me.columnLoan5D = New Global.System.Data.DataColumn("Loan5D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5D)
            Me.columnLoan1E = New Global.System.Data.DataColumn("Loan1E", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1E)
            Me.columnLoan2E = New Global.System.Data.DataColumn("Loan2E", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2E)
            Me.columnLoan3E = New Global.System.Data.DataColumn("Loan3E", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3E)
            Me.columnLoan4E = New Global.System.Data.DataColumn("Loan4E", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4E)
            Me.columnLoan5E = New Global.System.Data.DataColumn("Loan5E", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5E)
            Me.columnLoan1F = New Global.System.Data.DataColumn("Loan1F", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1F)
            Me.columnLoan2F = New Global.System.Data.DataColumn("Loan2F", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2F)
            Me.columnLoan3F = New Global.System.Data.DataColumn("Loan3F", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3F)
            Me.columnLoan4F = New Global.System.Data.DataColumn("Loan4F", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4F)
            Me.columnLoan5F = New Global.System.Data.DataColumn("Loan5F", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5F)
            Me.columnLoan1G = New Global.System.Data.DataColumn("Loan1G", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1G)
            Me.columnLoan2G = New Global.System.Data.DataColumn("Loan2G", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2G)
            Me.columnLoan3G = New Global.System.Data.DataColumn("Loan3G", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3G)
            Me.columnLoan4G = New Global.System.Data.DataColumn("Loan4G", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4G)
            Me.columnLoan5G = New Global.System.Data.DataColumn("Loan5G", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5G)
            Me.columnLoan1H = New Global.System.Data.DataColumn("Loan1H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1H)
            Me.columnLoan2H = New Global.System.Data.DataColumn("Loan2H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2H)
            Me.columnLoan3H = New Global.System.Data.DataColumn("Loan3H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3H)
            Me.columnLoan4H = New Global.System.Data.DataColumn("Loan4H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4H)
            Me.columnLoan5H = New Global.System.Data.DataColumn("Loan5H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5H)
            Me.columnLoan1J = New Global.System.Data.DataColumn("Loan1J", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1J)
            Me.columnLoan2J = New Global.System.Data.DataColumn("Loan2J", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2J)
            Me.columnLoan3J = New Global.System.Data.DataColumn("Loan3J", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3J)
            Me.columnLoan4J = New Global.System.Data.DataColumn("Loan4J", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4J)
            Me.columnLoan5J = New Global.System.Data.DataColumn("Loan5J", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5J)
            Me.columnLoan1K = New Global.System.Data.DataColumn("Loan1K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1K)
            Me.columnLoan2K = New Global.System.Data.DataColumn("Loan2K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2K)
            Me.columnLoan3K = New Global.System.Data.DataColumn("Loan3K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3K)
            Me.columnLoan4K = New Global.System.Data.DataColumn("Loan4K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4K)
            Me.columnLoan5K = New Global.System.Data.DataColumn("Loan5K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5K)
            Me.columnLoan1L = New Global.System.Data.DataColumn("Loan1L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1L)
            Me.columnLoan2L = New Global.System.Data.DataColumn("Loan2L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2L)
            Me.columnLoan3L = New Global.System.Data.DataColumn("Loan3L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3L)
            Me.columnLoan4L = New Global.System.Data.DataColumn("Loan4L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4L)
            Me.columnLoan5L = New Global.System.Data.DataColumn("Loan5L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5L)
            Me.columnLoan1JointBorrowers = New Global.System.Data.DataColumn("Loan1JointBorrowers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1JointBorrowers)
            Me.columnLoan2JointBorrowers = New Global.System.Data.DataColumn("Loan2JointBorrowers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2JointBorrowers)
            Me.columnLoan3JointBorrowers = New Global.System.Data.DataColumn("Loan3JointBorrowers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3JointBorrowers)
            Me.columnLoan4JointBorrowers = New Global.System.Data.DataColumn("Loan4JointBorrowers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4JointBorrowers)
            Me.columnLoan5JointBorrowers = New Global.System.Data.DataColumn("Loan5JointBorrowers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5JointBorrowers)
            Me.columnLoan1DateStart = New Global.System.Data.DataColumn("Loan1DateStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1DateStart)
            Me.columnLoan2DateStart = New Global.System.Data.DataColumn("Loan2DateStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2DateStart)
            Me.columnLoan3DateStart = New Global.System.Data.DataColumn("Loan3DateStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3DateStart)
            Me.columnLoan4DateStart = New Global.System.Data.DataColumn("Loan4DateStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4DateStart)
            Me.columnLoan5DateStart = New Global.System.Data.DataColumn("Loan5DateStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5DateStart)
            Me.columnLoan1DateEnd = New Global.System.Data.DataColumn("Loan1DateEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan1DateEnd)
            Me.columnLoan2DateEnd = New Global.System.Data.DataColumn("Loan2DateEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan2DateEnd)
            Me.columnLoan3DateEnd = New Global.System.Data.DataColumn("Loan3DateEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan3DateEnd)
            Me.columnLoan4DateEnd = New Global.System.Data.DataColumn("Loan4DateEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan4DateEnd)
            Me.columnLoan5DateEnd = New Global.System.Data.DataColumn("Loan5DateEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoan5DateEnd)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnws4Id}, true))
            Me.columnws4Id.AutoIncrement = true
            Me.columnws4Id.AllowDBNull = false
            Me.columnws4Id.Unique = true
            Me.columnEmployerName.MaxLength = 50
            Me.columnEmployeeName.MaxLength = 50
            Me.columnPAYETaxRef.MaxLength = 50
            Me.columnWorksNumber.MaxLength = 50
            Me.columnNINo.MaxLength = 50
            Me.columnLoan1Max.MaxLength = 50
            Me.columnLoan2Max.MaxLength = 50
            Me.columnLoan3Max.MaxLength = 50
            Me.columnLoan4Max.MaxLength = 50
            Me.columnLoan5Max.MaxLength = 50
            Me.columnLoan1Currency.MaxLength = 50
            Me.columnLoan2Currency.MaxLength = 50
            Me.columnLoan3Currency.MaxLength = 50
            Me.columnLoan4Currency.MaxLength = 50
            Me.columnLoan5Currency.MaxLength = 50
            Me.columnLoan1A.MaxLength = 50
            Me.columnLoan2A.MaxLength = 50
            Me.columnLoan3A.MaxLength = 50
            Me.columnLoan4A.MaxLength = 50
            Me.columnLoan5A.MaxLength = 50
            Me.columnLoan1B.MaxLength = 50
            Me.columnLoan2B.MaxLength = 50
            Me.columnLoan3B.MaxLength = 50
            Me.columnLoan4B.MaxLength = 50
            Me.columnLoan5B.MaxLength = 50
            Me.columnLoan1C.MaxLength = 50
            Me.columnLoan2C.MaxLength = 50
            Me.columnLoan3C.MaxLength = 50
            Me.columnLoan4C.MaxLength = 50
            Me.columnLoan5C.MaxLength = 50
            Me.columnLoan1D.MaxLength = 50
            Me.columnLoan2D.MaxLength = 50
            Me.columnLoan3D.MaxLength = 50
            Me.columnLoan4D.MaxLength = 50
            Me.columnLoan5D.MaxLength = 50
            Me.columnLoan1E.MaxLength = 50
            Me.columnLoan2E.MaxLength = 50
            Me.columnLoan3E.MaxLength = 50
            Me.columnLoan4E.MaxLength = 50
            Me.columnLoan5E.MaxLength = 50
            Me.columnLoan1F.MaxLength = 50
            Me.columnLoan2F.MaxLength = 50
            Me.columnLoan3F.MaxLength = 50
            Me.columnLoan4F.MaxLength = 50
            Me.columnLoan5F.MaxLength = 50
            Me.columnLoan1G.MaxLength = 50
            Me.columnLoan2G.MaxLength = 50
            Me.columnLoan3G.MaxLength = 50
            Me.columnLoan4G.MaxLength = 50
            Me.columnLoan5G.MaxLength = 50
            Me.columnLoan1H.MaxLength = 50
            Me.columnLoan2H.MaxLength = 50
            Me.columnLoan3H.MaxLength = 50
            Me.columnLoan4H.MaxLength = 50
            Me.columnLoan5H.MaxLength = 50
            Me.columnLoan1J.MaxLength = 50
            Me.columnLoan2J.MaxLength = 50
            Me.columnLoan3J.MaxLength = 50
            Me.columnLoan4J.MaxLength = 50
            Me.columnLoan5J.MaxLength = 50
            Me.columnLoan1K.MaxLength = 50
            Me.columnLoan2K.MaxLength = 50
            Me.columnLoan3K.MaxLength = 50
            Me.columnLoan4K.MaxLength = 50
            Me.columnLoan5K.MaxLength = 50
            Me.columnLoan1L.MaxLength = 50
            Me.columnLoan2L.MaxLength = 50
            Me.columnLoan3L.MaxLength = 50
            Me.columnLoan4L.MaxLength = 50
            Me.columnLoan5L.MaxLength = 50
        End Sub
        
        Public Function NewWS4Row() As WS4Row
            Return CType(Me.NewRow,WS4Row)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WS4Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WS4Row)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WS4RowChanged(Me, New WS4RowChangeEvent(CType(e.Row,WS4Row), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WS4RowChanging(Me, New WS4RowChangeEvent(CType(e.Row,WS4Row), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WS4RowDeleted(Me, New WS4RowChangeEvent(CType(e.Row,WS4Row), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WS4RowDeleting(Me, New WS4RowChangeEvent(CType(e.Row,WS4Row), e.Action))
        End Sub
        
        Public Sub RemoveWS4Row(ByVal row As WS4Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class WS4Row
        Inherits Global.System.Data.DataRow
        
        Private tableWS4 As WS4DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWS4 = CType(Me.Table,WS4DataTable)
        End Sub
        
        Public Property ws4Id() As Integer
            Get
                Return CType(Me(Me.tableWS4.ws4IdColumn),Integer)
            End Get
            Set
                Me(Me.tableWS4.ws4IdColumn) = value
            End Set
        End Property
        
        Public Property ClientId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS4.ClientIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.ClientIdColumn) = value
            End Set
        End Property
        
        Public Property EmployerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.EmployerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.EmployerNameColumn) = value
            End Set
        End Property
        
        Public Property EmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.EmployeeNameColumn) = value
            End Set
        End Property
        
        Public Property PAYETaxRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.PAYETaxRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.PAYETaxRefColumn) = value
            End Set
        End Property
        
        Public Property WorksNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.WorksNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.WorksNumberColumn) = value
            End Set
        End Property
        
        Public Property NINo() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.NINoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.NINoColumn) = value
            End Set
        End Property
        
        Public Property Loan1Max() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan1MaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1MaxColumn) = value
            End Set
        End Property
        
        Public Property Loan2Max() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2MaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2MaxColumn) = value
            End Set
        End Property
        
        Public Property Loan3Max() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3MaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3MaxColumn) = value
            End Set
        End Property
        
        Public Property Loan4Max() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4MaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4MaxColumn) = value
            End Set
        End Property
        
        Public Property Loan5Max() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5MaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5MaxColumn) = value
            End Set
        End Property
        
        Public Property Loan1Currency() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan1CurrencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1CurrencyColumn) = value
            End Set
        End Property
        
        Public Property Loan2Currency() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2CurrencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2CurrencyColumn) = value
            End Set
        End Property
        
        Public Property Loan3Currency() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3CurrencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3CurrencyColumn) = value
            End Set
        End Property
        
        Public Property Loan4Currency() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4CurrencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4CurrencyColumn) = value
            End Set
        End Property
        
        Public Property Loan5Currency() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5CurrencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5CurrencyColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
