Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS4DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnws4Id As Global.System.Data.DataColumn
        
        Private columnClientId As Global.System.Data.DataColumn
        
        Private columnEmployerName As Global.System.Data.DataColumn
        
        Private columnEmployeeName As Global.System.Data.DataColumn
        
        Private columnPAYETaxRef As Global.System.Data.DataColumn
        
        Private columnWorksNumber As Global.System.Data.DataColumn
        
        Private columnNINo As Global.System.Data.DataColumn
        
        Private columnLoan1Max As Global.System.Data.DataColumn
        
        Private columnLoan2Max As Global.System.Data.DataColumn
        
        Private columnLoan3Max As Global.System.Data.DataColumn
        
        Private columnLoan4Max As Global.System.Data.DataColumn
        
        Private columnLoan5Max As Global.System.Data.DataColumn
        
        Private columnLoan1Currency As Global.System.Data.DataColumn
        
        Private columnLoan2Currency As Global.System.Data.DataColumn
        
        Private columnLoan3Currency As Global.System.Data.DataColumn
        
        Private columnLoan4Currency As Global.System.Data.DataColumn
        
        Private columnLoan5Currency As Global.System.Data.DataColumn
        
        Private columnLoan1A As Global.System.Data.DataColumn
        
        Private columnLoan2A As Global.System.Data.DataColumn
        
        Private columnLoan3A As Global.System.Data.DataColumn
        
        Private columnLoan4A As Global.System.Data.DataColumn
        
        Private columnLoan5A As Global.System.Data.DataColumn
        
        Private columnLoan1B As Global.System.Data.DataColumn
        
        Private columnLoan2B As Global.System.Data.DataColumn
        
        Private columnLoan3B As Global.System.Data.DataColumn
        
        Private columnLoan4B As Global.System.Data.DataColumn
        
        Private columnLoan5B As Global.System.Data.DataColumn
        
        Private columnLoan1C As Global.System.Data.DataColumn
        
        Private columnLoan2C As Global.System.Data.DataColumn
        
        Private columnLoan3C As Global.System.Data.DataColumn
        
        Private columnLoan4C As Global.System.Data.DataColumn
        
        Private columnLoan5C As Global.System.Data.DataColumn
        
        Private columnLoan1D As Global.System.Data.DataColumn
        
        Private columnLoan2D As Global.System.Data.DataColumn
        
        Private columnLoan3D As Global.System.Data.DataColumn
        
        Private columnLoan4D As Global.System.Data.DataColumn
        
        Private columnLoan5D As Global.System.Data.DataColumn
        
        Private columnLoan1E As Global.System.Data.DataColumn
        
        Private columnLoan2E As Global.System.Data.DataColumn
        
        Private columnLoan3E As Global.System.Data.DataColumn
        
        Private columnLoan4E As Global.System.Data.DataColumn
        
        Private columnLoan5E As Global.System.Data.DataColumn
        
        Private columnLoan1F As Global.System.Data.DataColumn
        
        Private columnLoan2F As Global.System.Data.DataColumn
        
        Private columnLoan3F As Global.System.Data.DataColumn
        
        Private columnLoan4F As Global.System.Data.DataColumn
        
        Private columnLoan5F As Global.System.Data.DataColumn
        
        Private columnLoan1G As Global.System.Data.DataColumn
        
        Private columnLoan2G As Global.System.Data.DataColumn
        
        Private columnLoan3G As Global.System.Data.DataColumn
        
        Private columnLoan4G As Global.System.Data.DataColumn
        
        Private columnLoan5G As Global.System.Data.DataColumn
        
        Private columnLoan1H As Global.System.Data.DataColumn
        
        Private columnLoan2H As Global.System.Data.DataColumn
        
        Private columnLoan3H As Global.System.Data.DataColumn
        
        Private columnLoan4H As Global.System.Data.DataColumn
        
        Private columnLoan5H As Global.System.Data.DataColumn
        
        Private columnLoan1J As Global.System.Data.DataColumn
        
        Private columnLoan2J As Global.System.Data.DataColumn
        
        Private columnLoan3J As Global.System.Data.DataColumn
        
        Private columnLoan4J As Global.System.Data.DataColumn
        
        Private columnLoan5J As Global.System.Data.DataColumn
        
        Private columnLoan1K As Global.System.Data.DataColumn
        
        Private columnLoan2K As Global.System.Data.DataColumn
        
        Private columnLoan3K As Global.System.Data.DataColumn
        
        Private columnLoan4K As Global.System.Data.DataColumn
        
        Private columnLoan5K As Global.System.Data.DataColumn
        
        Private columnLoan1L As Global.System.Data.DataColumn
        
        Private columnLoan2L As Global.System.Data.DataColumn
        
        Private columnLoan3L As Global.System.Data.DataColumn
        
        Private columnLoan4L As Global.System.Data.DataColumn
        
        Private columnLoan5L As Global.System.Data.DataColumn
        
        Private columnLoan1JointBorrowers As Global.System.Data.DataColumn
        
        Private columnLoan2JointBorrowers As Global.System.Data.DataColumn
        
        Private columnLoan3JointBorrowers As Global.System.Data.DataColumn
        
        Private columnLoan4JointBorrowers As Global.System.Data.DataColumn
        
        Private columnLoan5JointBorrowers As Global.System.Data.DataColumn
        
        Private columnLoan1DateStart As Global.System.Data.DataColumn
        
        Private columnLoan2DateStart As Global.System.Data.DataColumn
        
        Private columnLoan3DateStart As Global.System.Data.DataColumn
        
        Private columnLoan4DateStart As Global.System.Data.DataColumn
        
        Private columnLoan5DateStart As Global.System.Data.DataColumn
        
        Private columnLoan1DateEnd As Global.System.Data.DataColumn
        
        Private columnLoan2DateEnd As Global.System.Data.DataColumn
        
        Private columnLoan3DateEnd As Global.System.Data.DataColumn
        
        Private columnLoan4DateEnd As Global.System.Data.DataColumn
        
        Private columnLoan5DateEnd As Global.System.Data.DataColumn
        
        Friend ReadOnly Property Loan2KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2K
            End Get
        End Property
        
        Friend ReadOnly Property Loan3KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3K
            End Get
        End Property
        
        Friend ReadOnly Property Loan4KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4K
            End Get
        End Property
        
        Friend ReadOnly Property Loan5KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5K
            End Get
        End Property
        
        Friend ReadOnly Property Loan1LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1L
            End Get
        End Property
        
        Friend ReadOnly Property Loan2LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2L
            End Get
        End Property
        
        Friend ReadOnly Property Loan3LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3L
            End Get
        End Property
        
        Friend ReadOnly Property Loan4LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4L
            End Get
        End Property
        
        Friend ReadOnly Property Loan5LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5L
            End Get
        End Property
        
        Friend ReadOnly Property Loan1JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1JointBorrowers
            End Get
        End Property
        
        Friend ReadOnly Property Loan2JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2JointBorrowers
            End Get
        End Property
        
        Friend ReadOnly Property Loan3JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3JointBorrowers
            End Get
        End Property
        
        Friend ReadOnly Property Loan4JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4JointBorrowers
            End Get
        End Property
        
        Friend ReadOnly Property Loan5JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5JointBorrowers
            End Get
        End Property
        
        Friend ReadOnly Property Loan1DateStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1DateStart
            End Get
        End Property
        
        Friend ReadOnly Property Loan2DateStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2DateStart
            End Get
        End Property
        
        Friend ReadOnly Property Loan3DateStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3DateStart
            End Get
        End Property
        
        Friend ReadOnly Property Loan4DateStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4DateStart
            End Get
        End Property
        
        Friend ReadOnly Property Loan5DateStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5DateStart
            End Get
        End Property
        
        Friend ReadOnly Property Loan1DateEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1DateEnd
            End Get
        End Property
        
        Friend ReadOnly Property Loan2DateEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2DateEnd
            End Get
        End Property
        
        Friend ReadOnly Property Loan3DateEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3DateEnd
            End Get
        End Property
        
        Friend ReadOnly Property Loan4DateEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4DateEnd
            End Get
        End Property
        
        Friend ReadOnly Property Loan5DateEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5DateEnd
            End Get
        End Property
        
        Default Public ReadOnly Property Item(ByVal index As Integer) As WS4Row
            Get
                Return CType(Me.Rows(index),WS4Row)
            End Get
        End Property
        
        Public Overloads Sub AddWS4Row(ByVal row As WS4Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddWS4Row( _
                    ByVal ClientId As Integer,  _
                    ByVal EmployerName As String,  _
                    ByVal EmployeeName As String,  _
                    ByVal PAYETaxRef As String,  _
                    ByVal WorksNumber As String,  _
                    ByVal NINo As String,  _
                    ByVal Loan1Max As String,  _
                    ByVal Loan2Max As String,  _
                    ByVal Loan3Max As String,  _
                    ByVal Loan4Max As String,  _
                    ByVal Loan5Max As String,  _
                    ByVal Loan1Currency As String,  _
                    ByVal Loan2Currency As String,  _
                    ByVal Loan3Currency As String,  _
                    ByVal Loan4Currency As String,  _
                    ByVal Loan5Currency As String,  _
                    ByVal Loan1A As String,  _
                    ByVal Loan2A As String,  _
                    ByVal Loan3A As String,  _
                    ByVal Loan4A As String,  _
                    ByVal Loan5A As String,  _
                    ByVal Loan1B As String,  _
                    ByVal Loan2B As String,  _
                    ByVal Loan3B As String,  _
                    ByVal Loan4B As String,  _
                    ByVal Loan5B As String,  _
                    ByVal Loan1C As String,  _
                    ByVal Loan2C As String,  _
                    ByVal Loan3C As String,  _
                    ByVal Loan4C As String,  _
                    ByVal Loan5C As String,  _
                    ByVal Loan1D As String,  _
                    ByVal Loan2D As String,  _
                    ByVal Loan3D As String,  _
                    ByVal Loan4D As String,  _
                    ByVal Loan5D As String,  _
                    ByVal Loan1E As String,  _
                    ByVal Loan2E As String,  _
                    ByVal Loan3E As String,  _
                    ByVal Loan4E As String,  _
                    ByVal Loan5E As String,  _
                    ByVal Loan1F As String,  _
                    ByVal Loan2F As String,  _
                    ByVal Loan3F As String,  _
                    ByVal Loan4F As String,  _
                    ByVal Loan5F As String,  _
                    ByVal Loan1G As String,  _
                    ByVal Loan2G As String,  _
                    ByVal Loan3G As String,  _
                    ByVal Loan4G As String,  _
                    ByVal Loan5G As String,  _
                    ByVal Loan1H As String,  _
                    ByVal Loan2H As String,  _
                    ByVal Loan3H As String,  _
                    ByVal Loan4H As String,  _
                    ByVal Loan5H As String,  _
                    ByVal Loan1J As String,  _
                    ByVal Loan2J As String,  _
                    ByVal Loan3J As String,  _
                    ByVal Loan4J As String,  _
                    ByVal Loan5J As String,  _
                    ByVal Loan1K As String,  _
                    ByVal Loan2K As String,  _
                    ByVal Loan3K As String,  _
                    ByVal Loan4K As String,  _
                    ByVal Loan5K As String,  _
                    ByVal Loan1L As String,  _
                    ByVal Loan2L As String,  _
                    ByVal Loan3L As String,  _
                    ByVal Loan4L As String,  _
                    ByVal Loan5L As String,  _
                    ByVal Loan1JointBorrowers As Integer,  _
                    ByVal Loan2JointBorrowers As Integer,  _
                    ByVal Loan3JointBorrowers As Integer,  _
                    ByVal Loan4JointBorrowers As Integer,  _
                    ByVal Loan5JointBorrowers As Integer,  _
                    ByVal Loan1DateStart As Date,  _
                    ByVal Loan2DateStart As Date,  _
                    ByVal Loan3DateStart As Date,  _
                    ByVal Loan4DateStart As Date,  _
                    ByVal Loan5DateStart As Date,  _
                    ByVal Loan1DateEnd As Date,  _
                    ByVal Loan2DateEnd As Date,  _
                    ByVal Loan3DateEnd As Date,  _
                    ByVal Loan4DateEnd As Date,  _
                    ByVal Loan5DateEnd As Date) As WS4Row
            Dim rowWS4Row As WS4Row = CType(Me.NewRow,WS4Row)
            rowWS4Row.ItemArray = New Object() {Nothing, ClientId, EmployerName, EmployeeName, PAYETaxRef, WorksNumber, NINo, Loan1Max, Loan2Max, Loan3Max, Loan4Max, Loan5Max, Loan1Currency, Loan2Currency, Loan3Currency, Loan4Currency, Loan5Currency, Loan1A, Loan2A, Loan3A, Loan4A, Loan5A, Loan1B, Loan2B, Loan3B, Loan4B, Loan5B, Loan1C, Loan2C, Loan3C, Loan4C, Loan5C, Loan1D, Loan2D, Loan3D, Loan4D, Loan5D, Loan1E, Loan2E, Loan3E, Loan4E, Loan5E, Loan1F, Loan2F, Loan3F, Loan4F, Loan5F, Loan1G, Loan2G, Loan3G, Loan4G, Loan5G, Loan1H, Loan2H, Loan3H, Loan4H, Loan5H, Loan1J, Loan2J, Loan3J, Loan4J, Loan5J, Loan1K, Loan2K, Loan3K, Loan4K, Loan5K, Loan1L, Loan2L, Loan3L, Loan4L, Loan5L, Loan1JointBorrowers, Loan2JointBorrowers, Loan3JointBorrowers, Loan4JointBorrowers, Loan5JointBorrowers, Loan1DateStart, Loan2DateStart, Loan3DateStart, Loan4DateStart, Loan5DateStart, Loan1DateEnd, Loan2DateEnd, Loan3DateEnd, Loan4DateEnd, Loan5DateEnd}
            Me.Rows.Add(rowWS4Row)
            Return rowWS4Row
        End Function
        
        Public Function FindByws4Id(ByVal ws4Id As Integer) As WS4Row
            Return CType(Me.Rows.Find(New Object() {ws4Id}),WS4Row)
        End Function
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WS4DataTable = CType(MyBase.Clone,WS4DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WS4DataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnws4Id = MyBase.Columns("ws4Id")
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnEmployerName = MyBase.Columns("EmployerName")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnPAYETaxRef = MyBase.Columns("PAYETaxRef")
            Me.columnWorksNumber = MyBase.Columns("WorksNumber")
            Me.columnNINo = MyBase.Columns("NINo")
            Me.columnLoan1Max = MyBase.Columns("Loan1Max")
            Me.columnLoan2Max = MyBase.Columns("Loan2Max")
            Me.columnLoan3Max = MyBase.Columns("Loan3Max")
            Me.columnLoan4Max = MyBase.Columns("Loan4Max")
            Me.columnLoan5Max = MyBase.Columns("Loan5Max")
            Me.columnLoan1Currency = MyBase.Columns("Loan1Currency")
            Me.columnLoan2Currency = MyBase.Columns("Loan2Currency")
            Me.columnLoan3Currency = MyBase.Columns("Loan3Currency")
            Me.columnLoan4Currency = MyBase.Columns("Loan4Currency")
            Me.columnLoan5Currency = MyBase.Columns("Loan5Currency")
            Me.columnLoan1A = MyBase.Columns("Loan1A")
            Me.columnLoan2A = MyBase.Columns("Loan2A")
            Me.columnLoan3A = MyBase.Columns("Loan3A")
            Me.columnLoan4A = MyBase.Columns("Loan4A")
            Me.columnLoan5A = MyBase.Columns("Loan5A")
            Me.columnLoan1B = MyBase.Columns("Loan1B")
            Me.columnLoan2B = MyBase.Columns("Loan2B")
            Me.columnLoan3B = MyBase.Columns("Loan3B")
            Me.columnLoan4B = MyBase.Columns("Loan4B")
            Me.columnLoan5B = MyBase.Columns("Loan5B")
            Me.columnLoan1C = MyBase.Columns("Loan1C")
            Me.columnLoan2C = MyBase.Columns("Loan2C")
            Me.columnLoan3C = MyBase.Columns("Loan3C")
            Me.columnLoan4C = MyBase.Columns("Loan4C")
            Me.columnLoan5C = MyBase.Columns("Loan5C")
            Me.columnLoan1D = MyBase.Columns("Loan1D")
            Me.columnLoan2D = MyBase.Columns("Loan2D")
            Me.columnLoan3D = MyBase.Columns("Loan3D")
            Me.columnLoan4D = MyBase.Columns("Loan4D")
            Me.columnLoan5D = MyBase.Columns("Loan5D")
            Me.columnLoan1E = MyBase.Columns("Loan1E")
            Me.columnLoan2E = MyBase.Columns("Loan2E")
            Me.columnLoan3E = MyBase.Columns("Loan3E")
            Me.columnLoan4E = MyBase.Columns("Loan4E")
            Me.columnLoan5E = MyBase.Columns("Loan5E")
            Me.columnLoan1F = MyBase.Columns("Loan1F")
            Me.columnLoan2F = MyBase.Columns("Loan2F")
            Me.columnLoan3F = MyBase.Columns("Loan3F")
            Me.columnLoan4F = MyBase.Columns("Loan4F")
            Me.columnLoan5F = MyBase.Columns("Loan5F")
            Me.columnLoan1G = MyBase.Columns("Loan1G")
            Me.columnLoan2G = MyBase.Columns("Loan2G")
            Me.columnLoan3G = MyBase.Columns("Loan3G")
            Me.columnLoan4G = MyBase.Columns("Loan4G")
            Me.columnLoan5G = MyBase.Columns("Loan5G")
            Me.columnLoan1H = MyBase.Columns("Loan1H")
            Me.columnLoan2H = MyBase.Columns("Loan2H")
            Me.columnLoan3H = MyBase.Columns("Loan3H")
            Me.columnLoan4H = MyBase.Columns("Loan4H")
            Me.columnLoan5H = MyBase.Columns("Loan5H")
            Me.columnLoan1J = MyBase.Columns("Loan1J")
            Me.columnLoan2J = MyBase.Columns("Loan2J")
            Me.columnLoan3J = MyBase.Columns("Loan3J")
            Me.columnLoan4J = MyBase.Columns("Loan4J")
            Me.columnLoan5J = MyBase.Columns("Loan5J")
            Me.columnLoan1K = MyBase.Columns("Loan1K")
            Me.columnLoan2K = MyBase.Columns("Loan2K")
            Me.columnLoan3K = MyBase.Columns("Loan3K")
            Me.columnLoan4K = MyBase.Columns("Loan4K")
            Me.columnLoan5K = MyBase.Columns("Loan5K")
            Me.columnLoan1L = MyBase.Columns("Loan1L")
            Me.columnLoan2L = MyBase.Columns("Loan2L")
            Me.columnLoan3L = MyBase.Columns("Loan3L")
            Me.columnLoan4L = MyBase.Columns("Loan4L")
            Me.columnLoan5L = MyBase.Columns("Loan5L")
            Me.columnLoan1JointBorrowers = MyBase.Columns("Loan1JointBorrowers")
            Me.columnLoan2JointBorrowers = MyBase.Columns("Loan2JointBorrowers")
            Me.columnLoan3JointBorrowers = MyBase.Columns("Loan3JointBorrowers")
            Me.columnLoan4JointBorrowers = MyBase.Columns("Loan4JointBorrowers")
            Me.columnLoan5JointBorrowers = MyBase.Columns("Loan5JointBorrowers")
            Me.columnLoan1DateStart = MyBase.Columns("Loan1DateStart")
            Me.columnLoan2DateStart = MyBase.Columns("Loan2DateStart")
            Me.columnLoan3DateStart = MyBase.Columns("Loan3DateStart")
            Me.columnLoan4DateStart = MyBase.Columns("Loan4DateStart")
            Me.columnLoan5DateStart = MyBase.Columns("Loan5DateStart")
            Me.columnLoan1DateEnd = MyBase.Columns("Loan1DateEnd")
            Me.columnLoan2DateEnd = MyBase.Columns("Loan2DateEnd")
            Me.columnLoan3DateEnd = MyBase.Columns("Loan3DateEnd")
            Me.columnLoan4DateEnd = MyBase.Columns("Loan4DateEnd")
            Me.columnLoan5DateEnd = MyBase.Columns("Loan5DateEnd")
        End Sub
        
    End Class
    
End Class
