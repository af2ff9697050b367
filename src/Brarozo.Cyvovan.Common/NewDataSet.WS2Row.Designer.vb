Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS2Row
        Inherits Global.System.Data.DataRow
        
        Private tableWS2 As WS2DataTable
        
        Public Property _4aG1() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aG1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aG1Column) = value
            End Set
        End Property
        
        Public Property _4aG2() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aG2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aG2Column) = value
            End Set
        End Property
        
        Public Property _4aH1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aH1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aH1Column) = value
            End Set
        End Property
        
        Public Property _4aH2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aH2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aH2Column) = value
            End Set
        End Property
        
        Public Property _4aJ1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aJ1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aJ1Column) = value
            End Set
        End Property
        
        Public Property _4aJ2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aJ2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aJ2Column) = value
            End Set
        End Property
        
        Public Property _4ak() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4akColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4akColumn) = value
            End Set
        End Property
        
        Public Property _4aL() As Double
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aLColumn) = value
            End Set
        End Property
        
        Public Property _4aM() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aMColumn) = value
            End Set
        End Property
        
        Public Property _4aN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aNColumn) = value
            End Set
        End Property
        
        Public Property _4aP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aPColumn) = value
            End Set
        End Property
        
        Public Property _4aQ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aQColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aQColumn) = value
            End Set
        End Property
        
        Public Property _4bG1() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bG1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bG1Column) = value
            End Set
        End Property
        
        Public Property _4bG2() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bG2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bG2Column) = value
            End Set
        End Property
        
        Public Property _4bH1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bH1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bH1Column) = value
            End Set
        End Property
        
        Public Property _4bH2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bH2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bH2Column) = value
            End Set
        End Property
        
        Public Property _4bH3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bH3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bH3Column) = value
            End Set
        End Property
        
        Public Property _4bJ1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bJ1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bJ1Column) = value
            End Set
        End Property
        
        Public Property _4bJ2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bJ2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bJ2Column) = value
            End Set
        End Property
        
        Public Property _4bJ3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bJ3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bJ3Column) = value
            End Set
        End Property
        
        Public Property _4bQ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4bQColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4bQColumn) = value
            End Set
        End Property
        
        Public Property _4cQ1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4cQ1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4cQ1Column) = value
            End Set
        End Property
        
        Public Property _4cQ2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4cQ2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4cQ2Column) = value
            End Set
        End Property
        
        Public Property _4cQ3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4cQ3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4cQ3Column) = value
            End Set
        End Property
        
        Public Property _5R() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5RColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5RColumn) = value
            End Set
        End Property
        
        Public Property _5S() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5SColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5SColumn) = value
            End Set
        End Property
        
        Public Property _5T() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5TColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5TColumn) = value
            End Set
        End Property
        
        Public Property _5U() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5UColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5UColumn) = value
            End Set
        End Property
        
        Public Property bFuelPetrol() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS2.bFuelPetrolColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.bFuelPetrolColumn) = value
            End Set
        End Property
        
        Public Property bFuelDiesel() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS2.bFuelDieselColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.bFuelDieselColumn) = value
            End Set
        End Property
        
        Public Property engineCapacity() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS2.engineCapacityColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.engineCapacityColumn) = value
            End Set
        End Property
        
        Public Property _6V() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._6VColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._6VColumn) = value
            End Set
        End Property
        
        Public Property _6W() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._6WColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._6WColumn) = value
            End Set
        End Property
        
        Public Property _6X() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._6XColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._6XColumn) = value
            End Set
        End Property
        
        Public Property _5aH() As Decimal
            Get
                Return CType(Me(Me.tableWS2._5aHColumn),Decimal)
            End Get
            Set
                Me(Me.tableWS2._5aHColumn) = value
            End Set
        End Property
        
        Public Property _5aM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5aMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5aMColumn) = value
            End Set
        End Property
        
        Public Property _5aN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5aNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5aNColumn) = value
            End Set
        End Property
        
        Public Property _5bH() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5bHColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5bHColumn) = value
            End Set
        End Property
        
        Public Property _5bJ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5bJColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5bJColumn) = value
            End Set
        End Property
        
        Public Property _5bN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5bNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5bNColumn) = value
            End Set
        End Property
        
        Public Property _5cN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5cNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5cNColumn) = value
            End Set
        End Property
        
        Public Property _5N() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._5NColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._5NColumn) = value
            End Set
        End Property
        
        Public Property _7R() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._7RColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._7RColumn) = value
            End Set
        End Property
        
        Public Property _9Q() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS2._9QColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._9QColumn) = value
            End Set
        End Property
        
        Public Property _9W() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS2._9WColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._9WColumn) = value
            End Set
        End Property
        
        Public Property DateFuelWithdrawn() As Date
            Get
                Try 
                    Return CType(Me(Me.tableWS2.DateFuelWithdrawnColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.DateFuelWithdrawnColumn) = value
            End Set
        End Property
        
        Public Property _9Z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._9ZColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._9ZColumn) = value
            End Set
        End Property
        
        Public Property _9V() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._9VColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._9VColumn) = value
            End Set
        End Property
        
        Public Property FuelReinstated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS2.FuelReinstatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.FuelReinstatedColumn) = value
            End Set
        End Property
        
        Public Property _9Y() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._9YColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._9YColumn) = value
            End Set
        End Property
        
        Public Function IsClientIdNull() As Boolean
            Return Me.IsNull(Me.tableWS2.ClientIdColumn)
        End Function
        
        Public Sub SetClientIdNull()
            Me(Me.tableWS2.ClientIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployerNameNull() As Boolean
            Return Me.IsNull(Me.tableWS2.EmployerNameColumn)
        End Function
        
        Public Sub SetEmployerNameNull()
            Me(Me.tableWS2.EmployerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tableWS2.EmployeeNameColumn)
        End Function
        
        Public Sub SetEmployeeNameNull()
            Me(Me.tableWS2.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPAYETaxRefNull() As Boolean
            Return Me.IsNull(Me.tableWS2.PAYETaxRefColumn)
        End Function
        
        Public Sub SetPAYETaxRefNull()
            Me(Me.tableWS2.PAYETaxRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsWorksNumberNull() As Boolean
            Return Me.IsNull(Me.tableWS2.WorksNumberColumn)
        End Function
        
        Public Sub SetWorksNumberNull()
            Me(Me.tableWS2.WorksNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNINoNull() As Boolean
            Return Me.IsNull(Me.tableWS2.NINoColumn)
        End Function
        
        Public Sub SetNINoNull()
            Me(Me.tableWS2.NINoColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCarMakeNull() As Boolean
            Return Me.IsNull(Me.tableWS2.CarMakeColumn)
        End Function
        
    End Class
    
End Class
