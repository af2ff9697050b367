' Gives typed access to one row of the WS4 table inside a typed DataSet. Each property reads or
' writes a single cell through the DataRow indexer, using a column object taken from the row's
' tableWS4 field. Getters convert the stored Object to the property's type and rewrap any
' InvalidCastException, which is how an empty (DBNull) cell fails, as a StrongTypingException.
' Each IsXNull function and SetXNull sub wraps DataRow.IsNull or a DBNull write for one column.
' Callers test IsXNull before reading a cell that may be empty, and call SetXNull to empty a cell,
' because the typed setters take String, Integer or Date and so cannot carry DBNull.
Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS4Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Text value of the Loan3L column; the getter throws rather than returning Nothing or an
        ''' empty string when the cell is empty.
        ''' </summary>
        Public Property Loan3L() As String
            Get
                ' Only InvalidCastException from the conversion is handled; any other exception
                ' raised by the indexer passes through to the caller unchanged.
                Try 
                    ' The indexer returns the cell as Object and CType applies Visual Basic
                    ' conversion rules, so a stored "abc" comes back as "abc", while a DBNull cell
                    ' fails the conversion.
                    Return CType(Me(Me.tableWS4.Loan3LColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The caught exception becomes the inner exception, so its own message and
                    ' stack trace stay reachable; the outer text is fixed and is the same for
                    ' every cast failure caught here.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the indexer lets the DataRow check the value against the column,
                ' raise its column-change events and mark an attached Unchanged row as Modified,
                ' so no change tracking is needed here.
                Me(Me.tableWS4.Loan3LColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write pattern as Loan3L, applied to the Loan4L column.
        ''' </summary>
        Public Property Loan4L() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Passing Nothing here hands the row a null reference rather than DBNull; use the
                ' row's DBNull write to empty the cell explicitly.
                Me(Me.tableWS4.Loan4LColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern again for the Loan5L column; check for an empty cell before reading.
        ''' </summary>
        Public Property Loan5L() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5LColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer count for the Loan1JointBorrowers column. Because Integer cannot be Nothing,
        ''' assigning Nothing stores 0 instead of emptying the cell, so 0 and empty remain two
        ''' distinct states.
        ''' </summary>
        Public Property Loan1JointBorrowers() As Integer
            Get
                Try 
                    ' Unboxes the stored number, so a stored 2 returns 2; an empty cell fails here
                    ' and is rethrown below.
                    Return CType(Me(Me.tableWS4.Loan1JointBorrowersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The Integer is boxed into the row, so the value written here is never DBNull
                ' whatever the column's AllowDBNull setting.
                Me(Me.tableWS4.Loan1JointBorrowersColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Integer pattern for loan 2; reading an empty cell throws StrongTypingException.
        ''' </summary>
        Public Property Loan2JointBorrowers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2JointBorrowersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2JointBorrowersColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Integer pattern for loan 3.
        ''' </summary>
        Public Property Loan3JointBorrowers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3JointBorrowersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3JointBorrowersColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Integer pattern for loan 4.
        ''' </summary>
        Public Property Loan4JointBorrowers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4JointBorrowersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4JointBorrowersColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Integer pattern for loan 5, the last of the joint-borrower properties.
        ''' </summary>
        Public Property Loan5JointBorrowers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5JointBorrowersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5JointBorrowersColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-typed start value. Reading an empty cell throws, and assigning Nothing stores the
        ''' Date default, midnight on 1 January of year 1, rather than emptying the cell.
        ''' </summary>
        Public Property Loan1DateStart() As Date
            Get
                Try 
                    ' Returns the stored Date with any time of day it holds. No ordering between a
                    ' start date and the matching end date is enforced at this level.
                    Return CType(Me(Me.tableWS4.Loan1DateStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The value goes in unchanged, so a caller that wants date-only values must drop
                ' the time part before assigning.
                Me(Me.tableWS4.Loan1DateStartColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Date pattern for loan 2's start.
        ''' </summary>
        Public Property Loan2DateStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2DateStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2DateStartColumn) = value
            End Set
        End Property
        
        Public Property Loan3DateStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3DateStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3DateStartColumn) = value
            End Set
        End Property
        
        Public Property Loan4DateStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4DateStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4DateStartColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Date pattern for loan 5's start.
        ''' </summary>
        Public Property Loan5DateStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5DateStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5DateStartColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' End date for loan 1, following the same Date rules as the start dates. An end earlier
        ''' than the start is accepted here.
        ''' </summary>
        Public Property Loan1DateEnd() As Date
            Get
                Try 
                    ' An empty end-date cell fails this conversion, so callers must test for
                    ' DBNull before reading open-ended loans.
                    Return CType(Me(Me.tableWS4.Loan1DateEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning Nothing writes the Date default, not DBNull, so a later emptiness test
                ' on this cell returns False.
                Me(Me.tableWS4.Loan1DateEndColumn) = value
            End Set
        End Property
        
        Public Property Loan2DateEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2DateEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2DateEndColumn) = value
            End Set
        End Property
        
        Public Property Loan3DateEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3DateEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3DateEndColumn) = value
            End Set
        End Property
        
        Public Property Loan4DateEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4DateEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4DateEndColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last Date property, with the same read-throws-on-empty rule as the others.
        ''' </summary>
        Public Property Loan5DateEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5DateEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5DateEndColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when the ClientId cell holds DBNull. A freshly created row starts each cell at the
        ''' column's DefaultValue, which is DBNull unless a default was set, so this is True until a
        ''' value is assigned.
        ''' </summary>
        Public Function IsClientIdNull() As Boolean
            ' DataRow.IsNull reads the row's default version, so a value written since the last
            ' AcceptChanges is what counts. On a deleted row this call throws
            ' DeletedRowInaccessibleException.
            Return Me.IsNull(Me.tableWS4.ClientIdColumn)
        End Function
        
        ''' <summary>
        ''' Empties the ClientId cell. The column's AllowDBNull setting decides whether DBNull is
        ''' accepted, and the write is tracked like any other change, so RejectChanges can undo it.
        ''' </summary>
        Public Sub SetClientIdNull()
            ' Convert.DBNull is DBNull.Value, the marker DataRow.IsNull tests for; after this line
            ' IsClientIdNull returns True until a new value is written.
            Me(Me.tableWS4.ClientIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test before reading the employer name; the reader of that cell cannot return an empty
        ''' value.
        ''' </summary>
        Public Function IsEmployerNameNull() As Boolean
            Return Me.IsNull(Me.tableWS4.EmployerNameColumn)
        End Function
        
        Public Sub SetEmployerNameNull()
            Me(Me.tableWS4.EmployerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tableWS4.EmployeeNameColumn)
        End Function
        
        Public Sub SetEmployeeNameNull()
            Me(Me.tableWS4.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Inside BeginEdit the DBNull written by the matching Set sub stays pending until EndEdit,
        ''' and CancelEdit puts the earlier value back.
        ''' </summary>
        Public Function IsPAYETaxRefNull() As Boolean
            Return Me.IsNull(Me.tableWS4.PAYETaxRefColumn)
        End Function
        
        Public Sub SetPAYETaxRefNull()
            Me(Me.tableWS4.PAYETaxRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsWorksNumberNull() As Boolean
            Return Me.IsNull(Me.tableWS4.WorksNumberColumn)
        End Function
        
        Public Sub SetWorksNumberNull()
            Me(Me.tableWS4.WorksNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Same IsNull and DBNull pair as above, applied to the NINo column.
        ''' </summary>
        Public Function IsNINoNull() As Boolean
            Return Me.IsNull(Me.tableWS4.NINoColumn)
        End Function
        
        Public Sub SetNINoNull()
            Me(Me.tableWS4.NINoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Loan1Max through Loan5Max each get a test and a clear. Test a slot before reading it,
        ''' since any of the five may be empty independently of the others.
        ''' </summary>
        Public Function IsLoan1MaxNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1MaxColumn)
        End Function
        
        ''' <summary>
        ''' Clearing one slot leaves the other four untouched; for example, after this call only
        ''' IsLoan1MaxNull changes to True.
        ''' </summary>
        Public Sub SetLoan1MaxNull()
            Me(Me.tableWS4.Loan1MaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2MaxNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2MaxColumn)
        End Function
        
        Public Sub SetLoan2MaxNull()
            Me(Me.tableWS4.Loan2MaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3MaxNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3MaxColumn)
        End Function
        
        Public Sub SetLoan3MaxNull()
            Me(Me.tableWS4.Loan3MaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4MaxNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4MaxColumn)
        End Function
        
        Public Sub SetLoan4MaxNull()
            Me(Me.tableWS4.Loan4MaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5MaxNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5MaxColumn)
        End Function
        
        Public Sub SetLoan5MaxNull()
            Me(Me.tableWS4.Loan5MaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Currency pairs follow, one per loan slot 1 to 5; each test reads only its own column.
        ''' </summary>
        Public Function IsLoan1CurrencyNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1CurrencyColumn)
        End Function
        
        ''' <summary>
        ''' A repeated call writes DBNull again and still passes through the row's change handling,
        ''' so column-change events fire each time.
        ''' </summary>
        Public Sub SetLoan1CurrencyNull()
            Me(Me.tableWS4.Loan1CurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2CurrencyNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2CurrencyColumn)
        End Function
        
        Public Sub SetLoan2CurrencyNull()
            Me(Me.tableWS4.Loan2CurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3CurrencyNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3CurrencyColumn)
        End Function
        
        Public Sub SetLoan3CurrencyNull()
            Me(Me.tableWS4.Loan3CurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4CurrencyNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4CurrencyColumn)
        End Function
        
        Public Sub SetLoan4CurrencyNull()
            Me(Me.tableWS4.Loan4CurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5CurrencyNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5CurrencyColumn)
        End Function
        
        Public Sub SetLoan5CurrencyNull()
            Me(Me.tableWS4.Loan5CurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The lettered groups A through L repeat the same test and clear pair for slots 1 to 5,
        ''' except that L appears only for slot 1.
        ''' </summary>
        Public Function IsLoan1ANull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1AColumn)
        End Function
        
        Public Sub SetLoan1ANull()
            Me(Me.tableWS4.Loan1AColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2ANull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2AColumn)
        End Function
        
        Public Sub SetLoan2ANull()
            Me(Me.tableWS4.Loan2AColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3ANull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3AColumn)
        End Function
        
        Public Sub SetLoan3ANull()
            Me(Me.tableWS4.Loan3AColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4ANull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4AColumn)
        End Function
        
        Public Sub SetLoan4ANull()
            Me(Me.tableWS4.Loan4AColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5ANull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5AColumn)
        End Function
        
        Public Sub SetLoan5ANull()
            Me(Me.tableWS4.Loan5AColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' B group: same test and clear pair as the A group, applied to the B columns.
        ''' </summary>
        Public Function IsLoan1BNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1BColumn)
        End Function
        
        Public Sub SetLoan1BNull()
            Me(Me.tableWS4.Loan1BColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2BNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2BColumn)
        End Function
        
        Public Sub SetLoan2BNull()
            Me(Me.tableWS4.Loan2BColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3BNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3BColumn)
        End Function
        
        Public Sub SetLoan3BNull()
            Me(Me.tableWS4.Loan3BColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4BNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4BColumn)
        End Function
        
        Public Sub SetLoan4BNull()
            Me(Me.tableWS4.Loan4BColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5BNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5BColumn)
        End Function
        
        Public Sub SetLoan5BNull()
            Me(Me.tableWS4.Loan5BColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' C group: test before reading, since a C cell can be empty even when the slot's other
        ''' cells hold values.
        ''' </summary>
        Public Function IsLoan1CNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1CColumn)
        End Function
        
        Public Sub SetLoan1CNull()
            Me(Me.tableWS4.Loan1CColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2CNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2CColumn)
        End Function
        
        Public Sub SetLoan2CNull()
            Me(Me.tableWS4.Loan2CColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3CNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3CColumn)
        End Function
        
        Public Sub SetLoan3CNull()
            Me(Me.tableWS4.Loan3CColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4CNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4CColumn)
        End Function
        
        Public Sub SetLoan4CNull()
            Me(Me.tableWS4.Loan4CColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5CNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5CColumn)
        End Function
        
        Public Sub SetLoan5CNull()
            Me(Me.tableWS4.Loan5CColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' D group: each test is independent, so emptiness in one D column says nothing about
        ''' another.
        ''' </summary>
        Public Function IsLoan1DNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1DColumn)
        End Function
        
        Public Sub SetLoan1DNull()
            Me(Me.tableWS4.Loan1DColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2DNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2DColumn)
        End Function
        
        Public Sub SetLoan2DNull()
            Me(Me.tableWS4.Loan2DColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3DNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3DColumn)
        End Function
        
        Public Sub SetLoan3DNull()
            Me(Me.tableWS4.Loan3DColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4DNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4DColumn)
        End Function
        
        Public Sub SetLoan4DNull()
            Me(Me.tableWS4.Loan4DColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5DNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5DColumn)
        End Function
        
        Public Sub SetLoan5DNull()
            Me(Me.tableWS4.Loan5DColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' E group: same pair; the clear writes DBNull, and the test confirms it.
        ''' </summary>
        Public Function IsLoan1ENull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1EColumn)
        End Function
        
        Public Sub SetLoan1ENull()
            Me(Me.tableWS4.Loan1EColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2ENull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2EColumn)
        End Function
        
        Public Sub SetLoan2ENull()
            Me(Me.tableWS4.Loan2EColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3ENull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3EColumn)
        End Function
        
        Public Sub SetLoan3ENull()
            Me(Me.tableWS4.Loan3EColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4ENull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4EColumn)
        End Function
        
        Public Sub SetLoan4ENull()
            Me(Me.tableWS4.Loan4EColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5ENull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5EColumn)
        End Function
        
        Public Sub SetLoan5ENull()
            Me(Me.tableWS4.Loan5EColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' F group: clearing through these subs is the path for emptying an F cell, since a typed
        ''' write cannot store DBNull.
        ''' </summary>
        Public Function IsLoan1FNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1FColumn)
        End Function
        
        Public Sub SetLoan1FNull()
            Me(Me.tableWS4.Loan1FColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2FNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2FColumn)
        End Function
        
        Public Sub SetLoan2FNull()
            Me(Me.tableWS4.Loan2FColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3FNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3FColumn)
        End Function
        
        Public Sub SetLoan3FNull()
            Me(Me.tableWS4.Loan3FColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4FNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4FColumn)
        End Function
        
        Public Sub SetLoan4FNull()
            Me(Me.tableWS4.Loan4FColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5FNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5FColumn)
        End Function
        
        Public Sub SetLoan5FNull()
            Me(Me.tableWS4.Loan5FColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' G group: on a deleted row both the test and the clear throw
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public Function IsLoan1GNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1GColumn)
        End Function
        
        Public Sub SetLoan1GNull()
            Me(Me.tableWS4.Loan1GColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2GNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2GColumn)
        End Function
        
        Public Sub SetLoan2GNull()
            Me(Me.tableWS4.Loan2GColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3GNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3GColumn)
        End Function
        
        Public Sub SetLoan3GNull()
            Me(Me.tableWS4.Loan3GColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4GNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4GColumn)
        End Function
        
        Public Sub SetLoan4GNull()
            Me(Me.tableWS4.Loan4GColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5GNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5GColumn)
        End Function
        
        Public Sub SetLoan5GNull()
            Me(Me.tableWS4.Loan5GColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' H group: the clear marks an attached, unchanged row as Modified, like any other write.
        ''' </summary>
        Public Function IsLoan1HNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1HColumn)
        End Function
        
        Public Sub SetLoan1HNull()
            Me(Me.tableWS4.Loan1HColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2HNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2HColumn)
        End Function
        
        Public Sub SetLoan2HNull()
            Me(Me.tableWS4.Loan2HColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3HNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3HColumn)
        End Function
        
        Public Sub SetLoan3HNull()
            Me(Me.tableWS4.Loan3HColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4HNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4HColumn)
        End Function
        
        Public Sub SetLoan4HNull()
            Me(Me.tableWS4.Loan4HColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5HNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5HColumn)
        End Function
        
        Public Sub SetLoan5HNull()
            Me(Me.tableWS4.Loan5HColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' J group: same pair for the J columns of slots 1 to 5.
        ''' </summary>
        Public Function IsLoan1JNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1JColumn)
        End Function
        
        Public Sub SetLoan1JNull()
            Me(Me.tableWS4.Loan1JColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2JNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2JColumn)
        End Function
        
        Public Sub SetLoan2JNull()
            Me(Me.tableWS4.Loan2JColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3JNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3JColumn)
        End Function
        
        Public Sub SetLoan3JNull()
            Me(Me.tableWS4.Loan3JColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4JNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4JColumn)
        End Function
        
        Public Sub SetLoan4JNull()
            Me(Me.tableWS4.Loan4JColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5JNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5JColumn)
        End Function
        
        Public Sub SetLoan5JNull()
            Me(Me.tableWS4.Loan5JColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' K group: same pair for the K columns of slots 1 to 5.
        ''' </summary>
        Public Function IsLoan1KNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1KColumn)
        End Function
        
        Public Sub SetLoan1KNull()
            Me(Me.tableWS4.Loan1KColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan2KNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan2KColumn)
        End Function
        
        Public Sub SetLoan2KNull()
            Me(Me.tableWS4.Loan2KColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan3KNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan3KColumn)
        End Function
        
        Public Sub SetLoan3KNull()
            Me(Me.tableWS4.Loan3KColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan4KNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan4KColumn)
        End Function
        
        Public Sub SetLoan4KNull()
            Me(Me.tableWS4.Loan4KColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLoan5KNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan5KColumn)
        End Function
        
        Public Sub SetLoan5KNull()
            Me(Me.tableWS4.Loan5KColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Only slot 1 has an L test and clear among these members; the Loan3L to Loan5L properties
        ''' above read and write their cells directly.
        ''' </summary>
        Public Function IsLoan1LNull() As Boolean
            Return Me.IsNull(Me.tableWS4.Loan1LColumn)
        End Function
        
        Public Sub SetLoan1LNull()
            ' Writing DBNull here makes IsLoan1LNull return True until a new value is stored in
            ' the cell.
            Me(Me.tableWS4.Loan1LColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
