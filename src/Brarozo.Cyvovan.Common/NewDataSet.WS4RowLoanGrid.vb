' Gives each WS4 row of the NewDataSet typed DataSet one String property per Loan column, so
' callers can read and write cells by name instead of through the untyped row indexer. Each
' property looks up its DataColumn through the row's tableWS4 reference and goes through the
' DataRow indexer, so every get and set shares the row's edit state, versions and change events.
' Getters convert the stored Object to String and turn the InvalidCastException that a DBNull cell
' causes into a StrongTypingException, so a caller must know a cell holds a value before reading
' it. Setters pass the value straight through with no checks of their own. The properties keep no
' state and do not depend on one another, so they can be called in any order.
Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS4Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Loan1A opens a grid of identical accessors named Loan plus a digit from 1 to 5 and a
        ''' letter, listed letter by letter. None keeps a copy of the data; the row's cell is the
        ''' only storage, so a read returns whatever was last stored in that cell, whether through
        ''' the property or through the raw indexer.
        ''' </summary>
        Public Property Loan1A() As String
            Get
                ' The Try covers only the cast, so the only failure it changes is a conversion
                ' failure; errors raised while locating the cell itself pass through untouched.
                Try 
                    ' Me(column) is the DataRow indexer keyed by a DataColumn object and reads the
                    ' default version: the proposed value while the row is between BeginEdit and
                    ' EndEdit, otherwise the current one. Because the key is the column object
                    ' rather than its name, renaming ColumnName does not affect this lookup.
                    Return CType(Me(Me.tableWS4.Loan1AColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message text is fixed and is used for any InvalidCastException caught
                    ' here, so check InnerException to see which conversion actually failed.
                    ' StrongTypingException derives from DataException, so handlers written for
                    ' DataException also catch it.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the indexer lets the row track the change. Outside an edit, an
                ' Unchanged row becomes Modified, the table raises ColumnChanging and
                ' ColumnChanged, and RejectChanges can restore the original value until
                ' AcceptChanges is called.
                Me(Me.tableWS4.Loan1AColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Loan2A repeats Loan1A against its own column. When adding or editing one of these
        ''' accessors, the column named in the getter and the setter must match the property;
        ''' pointing either at another column would silently make two properties share one cell.
        ''' </summary>
        Public Property Loan2A() As String
            Get
                Try 
                    ' CType from Object to String uses the Visual Basic runtime conversion. A
                    ' String cell comes back unchanged, while DBNull.Value cannot be converted,
                    ' raises InvalidCastException and lands in the Catch below.
                    Return CType(Me(Me.tableWS4.Loan2AColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The getter offers no default value, so this exception is its only signal for
                    ' an unset cell; callers that must tolerate empty cells should test the row
                    ' with IsNull on this column before reading.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' An empty string is stored as a real value, distinct from DBNull, so a later get
                ' returns it instead of throwing.
                Me(Me.tableWS4.Loan2AColumn) = value
            End Set
        End Property
        
        Public Property Loan3A() As String
            Get
                Try 
                    ' On a deleted row, the indexer throws DeletedRowInaccessibleException before
                    ' any cast happens. That exception is not an InvalidCastException, so it
                    ' reaches the caller unwrapped.
                    Return CType(Me(Me.tableWS4.Loan3AColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Inside BeginEdit, the assigned value is held as the proposed version until
                ' EndEdit commits it or CancelEdit discards it; the getter above reads that
                ' proposed value in the meantime.
                Me(Me.tableWS4.Loan3AColumn) = value
            End Set
        End Property
        
        Public Property Loan4A() As String
            Get
                Try 
                    ' Trace for a DBNull cell: the indexer returns DBNull.Value, CType throws
                    ' InvalidCastException, and the Catch raises StrongTypingException. For a cell
                    ' holding the string "42", the same line returns "42" and the Catch is
                    ' skipped.
                    Return CType(Me(Me.tableWS4.Loan4AColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' On a deleted row, this assignment fails inside the indexer with
                ' DeletedRowInaccessibleException; the setter has no handler, so the exception
                ' propagates as is.
                Me(Me.tableWS4.Loan4AColumn) = value
            End Set
        End Property
        
        Public Property Loan5A() As String
            Get
                Try 
                    ' Each getter reads only this row and its own column, so reading Loan5A does
                    ' not change RowState or any other Loan cell.
                    Return CType(Me(Me.tableWS4.Loan5AColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5AColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Loan1B begins the B letter group. It and each later accessor follow the same get, cast,
        ''' wrap and set steps as Loan1A and differ only in the column they address.
        ''' </summary>
        Public Property Loan1B() As String
            Get
                Try 
                    ' If the column passed to the indexer belongs to a different table, the row
                    ' raises ArgumentException, which this Catch does not intercept; the column
                    ' must come from the table that owns this row.
                    Return CType(Me(Me.tableWS4.Loan1BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter does not report whether the value changed. Callers that need to know
                ' can compare against the getter first or inspect RowState afterwards.
                Me(Me.tableWS4.Loan1BColumn) = value
            End Set
        End Property
        
        Public Property Loan2B() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2BColumn) = value
            End Set
        End Property
        
        Public Property Loan3B() As String
            Get
                Try 
                    ' The result is always text. A consumer that needs a number from this cell
                    ' must parse the returned string itself, and must still expect
                    ' StrongTypingException for an unset cell.
                    Return CType(Me(Me.tableWS4.Loan3BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3BColumn) = value
            End Set
        End Property
        
        Public Property Loan4B() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' After AcceptChanges, the value written here becomes the original version, and
                ' RejectChanges can no longer roll it back.
                Me(Me.tableWS4.Loan4BColumn) = value
            End Set
        End Property
        
        Public Property Loan5B() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5BColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Loan1C starts the C group. Within each group the digits run from 1 to 5 before the
        ''' letter advances, and new accessors placed in that order keep the grid easy to scan.
        ''' </summary>
        Public Property Loan1C() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan1CColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1CColumn) = value
            End Set
        End Property
        
        Public Property Loan2C() As String
            Get
                Try 
                    ' Because the row owns the data, a value written through Loan2C is also seen
                    ' by any other code that holds the same DataRow and reads this column, typed
                    ' or untyped.
                    Return CType(Me(Me.tableWS4.Loan2CColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2CColumn) = value
            End Set
        End Property
        
        Public Property Loan3C() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3CColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The value lands in the row's cell, not in a private field, so dataset-wide
                ' operations such as WriteXml, GetChanges or Merge see it like any other column
                ' value.
                Me(Me.tableWS4.Loan3CColumn) = value
            End Set
        End Property
        
        Public Property Loan4C() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4CColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4CColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Loan5C closes the C group. Like its siblings, it checks nothing about how cells relate
        ''' to each other, so any rule linking Loan1C through Loan5C has to be enforced by the
        ''' caller.
        ''' </summary>
        Public Property Loan5C() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5CColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5CColumn) = value
            End Set
        End Property
        
        Public Property Loan1D() As String
            Get
                Try 
                    ' An unset cell fails here on every read until a value is stored, so code that
                    ' fills a new row should assign each Loan column it will later read.
                    Return CType(Me(Me.tableWS4.Loan1DColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1DColumn) = value
            End Set
        End Property
        
        Public Property Loan2D() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2DColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter does not trim or otherwise normalise its input, so the exact string
                ' passed in is what the next get returns. If the column has a MaxLength and the
                ' string exceeds it, the assignment fails with an exception instead.
                Me(Me.tableWS4.Loan2DColumn) = value
            End Set
        End Property
        
        Public Property Loan3D() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3DColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3DColumn) = value
            End Set
        End Property
        
        Public Property Loan4D() As String
            Get
                Try 
                    ' The caught exception e is passed on as the inner exception; without it the
                    ' stack trace of the failed cast would be lost.
                    Return CType(Me(Me.tableWS4.Loan4DColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4DColumn) = value
            End Set
        End Property
        
        Public Property Loan5D() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5DColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5DColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Loan1E starts the E group and follows the same get, cast, wrap and set steps as the
        ''' earlier groups.
        ''' </summary>
        Public Property Loan1E() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan1EColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1EColumn) = value
            End Set
        End Property
        
        Public Property Loan2E() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2EColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' DBNull.Value is not a String, so this setter cannot write it; putting a cell
                ' back to DBNull needs the untyped row indexer.
                Me(Me.tableWS4.Loan2EColumn) = value
            End Set
        End Property
        
        Public Property Loan3E() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3EColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3EColumn) = value
            End Set
        End Property
        
        Public Property Loan4E() As String
            Get
                Try 
                    ' Between BeginEdit and EndEdit, a get after a set returns the new proposed
                    ' value, while the row's Original and Current versions stay as they were until
                    ' EndEdit.
                    Return CType(Me(Me.tableWS4.Loan4EColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4EColumn) = value
            End Set
        End Property
        
        Public Property Loan5E() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5EColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5EColumn) = value
            End Set
        End Property
        
        Public Property Loan1F() As String
            Get
                Try 
                    ' Loan1F opens the F group. DataRow writes are not synchronised, so concurrent
                    ' setters on the same row, or on rows of the same table, need locking by the
                    ' caller.
                    Return CType(Me(Me.tableWS4.Loan1FColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1FColumn) = value
            End Set
        End Property
        
        Public Property Loan2F() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2FColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2FColumn) = value
            End Set
        End Property
        
        Public Property Loan3F() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3FColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Handlers on the table's ColumnChanging event run during this assignment and can
                ' replace the ProposedValue or throw, so the stored cell can differ from the value
                ' passed in, or the set can fail.
                Me(Me.tableWS4.Loan3FColumn) = value
            End Set
        End Property
        
        Public Property Loan4F() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4FColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4FColumn) = value
            End Set
        End Property
        
        Public Property Loan5F() As String
            Get
                Try 
                    ' Example: if Loan5F was never assigned on a row added with default values and
                    ' the column has no default, the cell is DBNull and this line raises
                    ' StrongTypingException with the cast failure as its inner exception.
                    Return CType(Me(Me.tableWS4.Loan5FColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5FColumn) = value
            End Set
        End Property
        
        Public Property Loan1G() As String
            Get
                Try 
                    ' Loan1G starts the G group. Its getter and setter touch only the Loan1G
                    ' column.
                    Return CType(Me(Me.tableWS4.Loan1GColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1GColumn) = value
            End Set
        End Property
        
        Public Property Loan2G() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2GColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning the value the cell already holds still goes through the indexer, so
                ' change events are raised for that assignment as well.
                Me(Me.tableWS4.Loan2GColumn) = value
            End Set
        End Property
        
        Public Property Loan3G() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3GColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan3GColumn) = value
            End Set
        End Property
        
        Public Property Loan4G() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4GColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4GColumn) = value
            End Set
        End Property
        
        Public Property Loan5G() As String
            Get
                Try 
                    ' A read on a detached row goes through the same indexer and follows the
                    ' indexer's rules for rows that are not yet in a table; this property adds
                    ' nothing of its own.
                    Return CType(Me(Me.tableWS4.Loan5GColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5GColumn) = value
            End Set
        End Property
        
        Public Property Loan1H() As String
            Get
                Try 
                    ' Loan1H starts the H group; its contract matches every other accessor in this
                    ' grid.
                    Return CType(Me(Me.tableWS4.Loan1HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1HColumn) = value
            End Set
        End Property
        
        Public Property Loan2H() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2HColumn) = value
            End Set
        End Property
        
        Public Property Loan3H() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Any exception from ColumnChanged handlers or from constraint checks during this
                ' set reaches the caller of the property directly.
                Me(Me.tableWS4.Loan3HColumn) = value
            End Set
        End Property
        
        Public Property Loan4H() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4HColumn) = value
            End Set
        End Property
        
        Public Property Loan5H() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5HColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5HColumn) = value
            End Set
        End Property
        
        Public Property Loan1J() As String
            Get
                Try 
                    ' In this grid the letter after H is J; no property uses I. Loan1J starts that
                    ' group with the same contract as the others.
                    Return CType(Me(Me.tableWS4.Loan1JColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1JColumn) = value
            End Set
        End Property
        
        Public Property Loan2J() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2JColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2JColumn) = value
            End Set
        End Property
        
        Public Property Loan3J() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3JColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter assigns and returns immediately. If the row is not inside BeginEdit,
                ' the change becomes the current version at once.
                Me(Me.tableWS4.Loan3JColumn) = value
            End Set
        End Property
        
        Public Property Loan4J() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4JColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4JColumn) = value
            End Set
        End Property
        
        Public Property Loan5J() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5JColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5JColumn) = value
            End Set
        End Property
        
        Public Property Loan1K() As String
            Get
                Try 
                    ' Loan1K starts the K group; as elsewhere, the getter is the only place an
                    ' unset cell is turned into StrongTypingException.
                    Return CType(Me(Me.tableWS4.Loan1KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1KColumn) = value
            End Set
        End Property
        
        Public Property Loan2K() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan2KColumn) = value
            End Set
        End Property
        
        Public Property Loan3K() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan3KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Code that copies values between Loan cells should read through the getter only
                ' when the source cell is known to hold a value, because a DBNull source throws
                ' before the target setter is reached.
                Me(Me.tableWS4.Loan3KColumn) = value
            End Set
        End Property
        
        Public Property Loan4K() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan4KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan4KColumn) = value
            End Set
        End Property
        
        Public Property Loan5K() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan5KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan5KColumn) = value
            End Set
        End Property
        
        Public Property Loan1L() As String
            Get
                Try 
                    ' Loan1L starts the L group; reading it follows the same default-version
                    ' lookup and cast as every accessor above.
                    Return CType(Me(Me.tableWS4.Loan1LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS4.Loan1LColumn) = value
            End Set
        End Property
        
        Public Property Loan2L() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS4.Loan2LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Like every other setter here, this assignment puts the row's change tracking,
                ' events and constraints into effect for Loan2L, and nothing beyond them.
                Me(Me.tableWS4.Loan2LColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
