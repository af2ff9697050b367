Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet

    Partial Public Class GeneralDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.GeneralRowChangingEvent) Is Nothing) Then
                RaiseEvent GeneralRowChanging(Me, New GeneralRowChangeEvent(CType(e.Row, GeneralRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.GeneralRowDeletedEvent) Is Nothing) Then
                RaiseEvent GeneralRowDeleted(Me, New GeneralRowChangeEvent(CType(e.Row, GeneralRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.GeneralRowDeletingEvent) Is Nothing) Then
                RaiseEvent GeneralRowDeleting(Me, New GeneralRowChangeEvent(CType(e.Row, GeneralRow), e.Action))
            End If
        End Sub

        Public Sub RemoveGeneralRow(ByVal row As GeneralRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class GeneralRow
        Inherits Global.System.Data.DataRow

        Private tableGeneral As GeneralDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGeneral = CType(Me.Table, GeneralDataTable)
        End Sub

        Public Property Reference() As Integer
            Get
                Return CType(Me(Me.tableGeneral.ReferenceColumn), Integer)
            End Get
            Set(value As Integer)
                Me(Me.tableGeneral.ReferenceColumn) = value
            End Set
        End Property

        Public Property ClientID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableGeneral.ClientIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Integer)
                Me(Me.tableGeneral.ClientIDColumn) = value
            End Set
        End Property

        Public Property BenefitID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableGeneral.BenefitIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Integer)
                Me(Me.tableGeneral.BenefitIDColumn) = value
            End Set
        End Property

        Public Property BenefitDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableGeneral.BenefitDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableGeneral.BenefitDescriptionColumn) = value
            End Set
        End Property

        Public Property SubBenefitId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableGeneral.SubBenefitIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Integer)
                Me(Me.tableGeneral.SubBenefitIdColumn) = value
            End Set
        End Property

        Public Property DescriptionText() As String
            Get
                Try
                    Return CType(Me(Me.tableGeneral.DescriptionTextColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As String)
                Me(Me.tableGeneral.DescriptionTextColumn) = value
            End Set
        End Property

        Public Property Cost() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableGeneral.CostColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Decimal)
                Me(Me.tableGeneral.CostColumn) = value
            End Set
        End Property

        Public Property AmountGood() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableGeneral.AmountGoodColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Decimal)
                Me(Me.tableGeneral.AmountGoodColumn) = value
            End Set
        End Property

        Public Property Total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableGeneral.TotalColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Decimal)
                Me(Me.tableGeneral.TotalColumn) = value
            End Set
        End Property

        Public Property YesNo() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableGeneral.YesNoColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Boolean)
                Me(Me.tableGeneral.YesNoColumn) = value
            End Set
        End Property

        Public Property Trading() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableGeneral.TradingColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Boolean)
                Me(Me.tableGeneral.TradingColumn) = value
            End Set
        End Property

        Public Property TaxYear() As Integer
            Get
                Try
                    Return CType(Me(Me.tableGeneral.TaxYearColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Integer)
                Me(Me.tableGeneral.TaxYearColumn) = value
            End Set
        End Property

        Public Property S198Claim() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableGeneral.S198ClaimColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Boolean)
                Me(Me.tableGeneral.S198ClaimColumn) = value
            End Set
        End Property

        Public Function IsClientIDNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.ClientIDColumn)
        End Function

        Public Sub SetClientIDNull()
            Me(Me.tableGeneral.ClientIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBenefitIDNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.BenefitIDColumn)
        End Function

        Public Sub SetBenefitIDNull()
            Me(Me.tableGeneral.BenefitIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBenefitDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.BenefitDescriptionColumn)
        End Function

        Public Sub SetBenefitDescriptionNull()
            Me(Me.tableGeneral.BenefitDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSubBenefitIdNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.SubBenefitIdColumn)
        End Function

        Public Sub SetSubBenefitIdNull()
            Me(Me.tableGeneral.SubBenefitIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionTextNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.DescriptionTextColumn)
        End Function

        Public Sub SetDescriptionTextNull()
            Me(Me.tableGeneral.DescriptionTextColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCostNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.CostColumn)
        End Function

        Public Sub SetCostNull()
            Me(Me.tableGeneral.CostColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAmountGoodNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.AmountGoodColumn)
        End Function

        Public Sub SetAmountGoodNull()
            Me(Me.tableGeneral.AmountGoodColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.TotalColumn)
        End Function

        Public Sub SetTotalNull()
            Me(Me.tableGeneral.TotalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsYesNoNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.YesNoColumn)
        End Function

        Public Sub SetYesNoNull()
            Me(Me.tableGeneral.YesNoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTradingNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.TradingColumn)
        End Function

        Public Sub SetTradingNull()
            Me(Me.tableGeneral.TradingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxYearNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.TaxYearColumn)
        End Function

        Public Sub SetTaxYearNull()
            Me(Me.tableGeneral.TaxYearColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsS198ClaimNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.S198ClaimColumn)
        End Function

        Public Sub SetS198ClaimNull()
            Me(Me.tableGeneral.S198ClaimColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class GeneralRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As GeneralRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As GeneralRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As GeneralRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class InterestRateDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnInterestRate As Global.System.Data.DataColumn

        Private columnDateFrom As Global.System.Data.DataColumn

        Private columnDateTo As Global.System.Data.DataColumn

        Public Event InterestRateRowDeleting As InterestRateRowChangeEventHandler

        Public Event InterestRateRowDeleted As InterestRateRowChangeEventHandler

        Public Event InterestRateRowChanging As InterestRateRowChangeEventHandler

        Public Event InterestRateRowChanged As InterestRateRowChangeEventHandler

        Friend Sub New()
            MyBase.New("InterestRate")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString() <> table.DataSet.Locale.ToString()) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property InterestRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterestRate
            End Get
        End Property

        Friend ReadOnly Property DateFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateFrom
            End Get
        End Property

        Friend ReadOnly Property DateToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateTo
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As InterestRateRow
            Get
                Return CType(Me.Rows(index), InterestRateRow)
            End Get
        End Property

        Public Overloads Sub AddInterestRateRow(ByVal row As InterestRateRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddInterestRateRow(ByVal InterestRate As Double, ByVal DateFrom As Date, ByVal DateTo As Date) As InterestRateRow
            Dim rowInterestRateRow As InterestRateRow = CType(Me.NewRow(), InterestRateRow)
            Dim columnValuesArray() As Object = New Object() {InterestRate, DateFrom, DateTo}
            rowInterestRateRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInterestRateRow)
            Return rowInterestRateRow
        End Function

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InterestRateDataTable = CType(MyBase.Clone(), InterestRateDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InterestRateDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnInterestRate = Me.Columns("InterestRate")
            Me.columnDateFrom = Me.Columns("DateFrom")
            Me.columnDateTo = Me.Columns("DateTo")
        End Sub

        Private Sub InitClass()
            Me.columnInterestRate = New Global.System.Data.DataColumn("InterestRate", GetType(System.Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInterestRate)
            Me.columnDateFrom = New Global.System.Data.DataColumn("DateFrom", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDateFrom)
            Me.columnDateTo = New Global.System.Data.DataColumn("DateTo", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDateTo)
        End Sub

        Public Function NewInterestRateRow() As InterestRateRow
            Return CType(Me.NewRow(), InterestRateRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InterestRateRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InterestRateRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InterestRateRowChangedEvent) Is Nothing) Then
                RaiseEvent InterestRateRowChanged(Me, New InterestRateRowChangeEvent(CType(e.Row, InterestRateRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InterestRateRowChangingEvent) Is Nothing) Then
                RaiseEvent InterestRateRowChanging(Me, New InterestRateRowChangeEvent(CType(e.Row, InterestRateRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InterestRateRowDeletedEvent) Is Nothing) Then
                RaiseEvent InterestRateRowDeleted(Me, New InterestRateRowChangeEvent(CType(e.Row, InterestRateRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InterestRateRowDeletingEvent) Is Nothing) Then
                RaiseEvent InterestRateRowDeleting(Me, New InterestRateRowChangeEvent(CType(e.Row, InterestRateRow), e.Action))
            End If
        End Sub

        Public Sub RemoveInterestRateRow(ByVal row As InterestRateRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class InterestRateRow
        Inherits Global.System.Data.DataRow

        Private tableInterestRate As InterestRateDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInterestRate = CType(Me.Table, InterestRateDataTable)
        End Sub

        Public Property InterestRate() As Double
            Get
                Try
                    Return CType(Me(Me.tableInterestRate.InterestRateColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Double)
                Me(Me.tableInterestRate.InterestRateColumn) = value
            End Set
        End Property

        Public Property DateFrom() As Date
            Get
                Try
                    Return CType(Me(Me.tableInterestRate.DateFromColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Date)
                Me(Me.tableInterestRate.DateFromColumn) = value
            End Set
        End Property

        Public Property DateTo() As Date
            Get
                Try
                    Return CType(Me(Me.tableInterestRate.DateToColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(value As Date)
                Me(Me.tableInterestRate.DateToColumn) = value
            End Set
        End Property

        Public Function IsInterestRateNull() As Boolean
            Return Me.IsNull(Me.tableInterestRate.InterestRateColumn)
        End Function

        Public Sub SetInterestRateNull()
            Me(Me.tableInterestRate.InterestRateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateFromNull() As Boolean
            Return Me.IsNull(Me.tableInterestRate.DateFromColumn)
        End Function

        Public Sub SetDateFromNull()
            Me(Me.tableInterestRate.DateFromColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDateToNull() As Boolean
            Return Me.IsNull(Me.tableInterestRate.DateToColumn)
        End Function

        Public Sub SetDateToNull()
            Me(Me.tableInterestRate.DateToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class InterestRateRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InterestRateRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InterestRateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InterestRateRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class LoansDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnReference As Global.System.Data.DataColumn

        Private columnClientID As Global.System.Data.DataColumn

        Private columnLoanID As Global.System.Data.DataColumn

        Private columnLoanType As Global.System.Data.DataColumn

        Private columnOutstandingMade As Global.System.Data.DataColumn

        Private columnOutstandingDischarged As Global.System.Data.DataColumn

        Private columnMaximumOutstanding As Global.System.Data.DataColumn

        Private columnInterestPaid As Global.System.Data.DataColumn

        Private columnDateMade As Global.System.Data.DataColumn

        Private columnDateDischarged As Global.System.Data.DataColumn

        Private columnCashEquivalent As Global.System.Data.DataColumn

        Private columnNotes As Global.System.Data.DataColumn

        Private columnJointBorrowers As Global.System.Data.DataColumn

        Private columnTaxYear As Global.System.Data.DataColumn

        Public Event LoansRowChanged As LoansRowChangeEventHandler

        Public Event LoansRowChanging As LoansRowChangeEventHandler

        Public Event LoansRowDeleted As LoansRowChangeEventHandler

        Public Event LoansRowDeleting As LoansRowChangeEventHandler

        Friend Sub New()
            MyBase.New("Loans")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString() <> table.DataSet.Locale.ToString()) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Friend ReadOnly Property ClientIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientID
            End Get
        End Property

        Friend ReadOnly Property LoanIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoanID
            End Get
        End Property

        Friend ReadOnly Property LoanTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoanType
            End Get
        End Property

        Friend ReadOnly Property OutstandingMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutstandingMade
            End Get
        End Property

        Friend ReadOnly Property OutstandingDischargedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutstandingDischarged
            End Get
        End Property

        Friend ReadOnly Property MaximumOutstandingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaximumOutstanding
            End Get
        End Property

        Friend ReadOnly Property InterestPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterestPaid
            End Get
        End Property

        Friend ReadOnly Property DateMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateMade
            End Get
        End Property

        Friend ReadOnly Property DateDischargedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateDischarged
            End Get
        End Property

        Friend ReadOnly Property CashEquivalentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashEquivalent
            End Get
        End Property

        Friend ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Friend ReadOnly Property JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJointBorrowers
            End Get
        End Property

        Friend ReadOnly Property TaxYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxYear
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LoansRow
            Get
                Return CType(Me.Rows(index), LoansRow)
            End Get
        End Property

        Public Overloads Sub AddLoansRow(ByVal row As LoansRow)
            Me.Rows.Add(row)
        End Sub

    End Class

End Class
