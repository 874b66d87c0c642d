Option Strict Off
Option Explicit On

' The typed DataSet's generated core and the parts of its tables that dsReports*.vb do not hold:
' the DataSet's tables, the report-table interface, each table's missing members, and the row,
' row-change event and handler of every table.
Partial Class dsReports
    Inherits Global.System.Data.DataSet

    Private tabledt5YearCashFlow As dt5YearCashFlowDataTable
    Private tabledtAdvancedInventory As dtAdvancedInventoryDataTable
    Private tabledtBank As dtBankDataTable
    Private tabledtBudget As dtBudgetDataTable
    Private tabledtCAISDrillDownInv As dtCAISDrillDownInvDataTable
    Private tabledtCAISDrillDownTrans As dtCAISDrillDownTransDataTable
    Private tabledtCCASchedule As dtCCAScheduleDataTable
    Private tabledtCapitalAsset As dtCapitalAssetDataTable
    Private tabledtCashFlow As dtCashFlowDataTable
    Private tabledtCashReconciliation As dtCashReconciliationDataTable
    Private tabledtChartOfAccounts As dtChartOfAccountsDataTable
    Private tabledtEarningsDeductions As dtEarningsDeductionsDataTable
    Private tabledtGSTAudit As dtGSTAuditDataTable
    Private tabledtInventory As dtInventoryDataTable
    Private tabledtInventorySummary As dtInventorySummaryDataTable
    Private tabledtLoan As dtLoanDataTable
    Private tabledtLoanSummary As dtLoanSummaryDataTable
    Private tabledtPayrollROE As dtPayrollROEDataTable
    Private tabledtPayrollTax As dtPayrollTaxDataTable
    Private tabledtPurchasesSales As dtPurchasesSalesDataTable
    Private tabledtRetainedEarnings As dtRetainedEarningsDataTable
    Private tabledtTransaction As dtTransactionDataTable
    Private tabledtWCBRemit As dtWCBRemitDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dt5YearCashFlow() As dt5YearCashFlowDataTable
        Get
            Return Me.tabledt5YearCashFlow
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtAdvancedInventory() As dtAdvancedInventoryDataTable
        Get
            Return Me.tabledtAdvancedInventory
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtBank() As dtBankDataTable
        Get
            Return Me.tabledtBank
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtBudget() As dtBudgetDataTable
        Get
            Return Me.tabledtBudget
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtCAISDrillDownInv() As dtCAISDrillDownInvDataTable
        Get
            Return Me.tabledtCAISDrillDownInv
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtCAISDrillDownTrans() As dtCAISDrillDownTransDataTable
        Get
            Return Me.tabledtCAISDrillDownTrans
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtCCASchedule() As dtCCAScheduleDataTable
        Get
            Return Me.tabledtCCASchedule
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtCapitalAsset() As dtCapitalAssetDataTable
        Get
            Return Me.tabledtCapitalAsset
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtCashFlow() As dtCashFlowDataTable
        Get
            Return Me.tabledtCashFlow
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtCashReconciliation() As dtCashReconciliationDataTable
        Get
            Return Me.tabledtCashReconciliation
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtChartOfAccounts() As dtChartOfAccountsDataTable
        Get
            Return Me.tabledtChartOfAccounts
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtEarningsDeductions() As dtEarningsDeductionsDataTable
        Get
            Return Me.tabledtEarningsDeductions
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtGSTAudit() As dtGSTAuditDataTable
        Get
            Return Me.tabledtGSTAudit
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtInventory() As dtInventoryDataTable
        Get
            Return Me.tabledtInventory
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtInventorySummary() As dtInventorySummaryDataTable
        Get
            Return Me.tabledtInventorySummary
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtLoan() As dtLoanDataTable
        Get
            Return Me.tabledtLoan
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtLoanSummary() As dtLoanSummaryDataTable
        Get
            Return Me.tabledtLoanSummary
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtPayrollROE() As dtPayrollROEDataTable
        Get
            Return Me.tabledtPayrollROE
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtPayrollTax() As dtPayrollTaxDataTable
        Get
            Return Me.tabledtPayrollTax
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtPurchasesSales() As dtPurchasesSalesDataTable
        Get
            Return Me.tabledtPurchasesSales
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtRetainedEarnings() As dtRetainedEarningsDataTable
        Get
            Return Me.tabledtRetainedEarnings
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtTransaction() As dtTransactionDataTable
        Get
            Return Me.tabledtTransaction
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtWCBRemit() As dtWCBRemitDataTable
        Get
            Return Me.tabledtWCBRemit
        End Get
    End Property

    Private Sub InitClass()
        Me.DataSetName = "dsReports"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReports.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledt5YearCashFlow = New dt5YearCashFlowDataTable()
        MyBase.Tables.Add(Me.tabledt5YearCashFlow)
        Me.tabledtAdvancedInventory = New dtAdvancedInventoryDataTable()
        MyBase.Tables.Add(Me.tabledtAdvancedInventory)
        Me.tabledtBank = New dtBankDataTable()
        MyBase.Tables.Add(Me.tabledtBank)
        Me.tabledtBudget = New dtBudgetDataTable()
        MyBase.Tables.Add(Me.tabledtBudget)
        Me.tabledtCAISDrillDownInv = New dtCAISDrillDownInvDataTable()
        MyBase.Tables.Add(Me.tabledtCAISDrillDownInv)
        Me.tabledtCAISDrillDownTrans = New dtCAISDrillDownTransDataTable()
        MyBase.Tables.Add(Me.tabledtCAISDrillDownTrans)
        Me.tabledtCCASchedule = New dtCCAScheduleDataTable()
        MyBase.Tables.Add(Me.tabledtCCASchedule)
        Me.tabledtCapitalAsset = New dtCapitalAssetDataTable()
        MyBase.Tables.Add(Me.tabledtCapitalAsset)
        Me.tabledtCashFlow = New dtCashFlowDataTable()
        MyBase.Tables.Add(Me.tabledtCashFlow)
        Me.tabledtCashReconciliation = New dtCashReconciliationDataTable()
        MyBase.Tables.Add(Me.tabledtCashReconciliation)
        Me.tabledtChartOfAccounts = New dtChartOfAccountsDataTable()
        MyBase.Tables.Add(Me.tabledtChartOfAccounts)
        Me.tabledtEarningsDeductions = New dtEarningsDeductionsDataTable()
        MyBase.Tables.Add(Me.tabledtEarningsDeductions)
        Me.tabledtGSTAudit = New dtGSTAuditDataTable()
        MyBase.Tables.Add(Me.tabledtGSTAudit)
        Me.tabledtInventory = New dtInventoryDataTable()
        MyBase.Tables.Add(Me.tabledtInventory)
        Me.tabledtInventorySummary = New dtInventorySummaryDataTable()
        MyBase.Tables.Add(Me.tabledtInventorySummary)
        Me.tabledtLoan = New dtLoanDataTable()
        MyBase.Tables.Add(Me.tabledtLoan)
        Me.tabledtLoanSummary = New dtLoanSummaryDataTable()
        MyBase.Tables.Add(Me.tabledtLoanSummary)
        Me.tabledtPayrollROE = New dtPayrollROEDataTable()
        MyBase.Tables.Add(Me.tabledtPayrollROE)
        Me.tabledtPayrollTax = New dtPayrollTaxDataTable()
        MyBase.Tables.Add(Me.tabledtPayrollTax)
        Me.tabledtPurchasesSales = New dtPurchasesSalesDataTable()
        MyBase.Tables.Add(Me.tabledtPurchasesSales)
        Me.tabledtRetainedEarnings = New dtRetainedEarningsDataTable()
        MyBase.Tables.Add(Me.tabledtRetainedEarnings)
        Me.tabledtTransaction = New dtTransactionDataTable()
        MyBase.Tables.Add(Me.tabledtTransaction)
        Me.tabledtWCBRemit = New dtWCBRemitDataTable()
        MyBase.Tables.Add(Me.tabledtWCBRemit)
    End Sub

    ''' <summary>
    ''' A report table: the report type its grid saves column settings under.
    ''' </summary>
    Public Interface IAEReportTable
        ReadOnly Property ReportType() As utlReport.genmReportType
    End Interface

    Partial Public Class dt5YearCashFlowDataTable


        Public Event dt5YearCashFlowRowChanging As dt5YearCashFlowRowChangeEventHandler
        Public Event dt5YearCashFlowRowChanged As dt5YearCashFlowRowChangeEventHandler
        Public Event dt5YearCashFlowRowDeleting As dt5YearCashFlowRowChangeEventHandler
        Public Event dt5YearCashFlowRowDeleted As dt5YearCashFlowRowChangeEventHandler

        Public Overloads Sub Adddt5YearCashFlowRow(ByVal row As dt5YearCashFlowRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dt5YearCashFlowDataTable = CType(MyBase.Clone, dt5YearCashFlowDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dt5YearCashFlowDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSection = MyBase.Columns("Section")
            Me.columnYear5 = MyBase.Columns("Year5")
            Me.columnYear4 = MyBase.Columns("Year4")
            Me.columnYear3 = MyBase.Columns("Year3")
            Me.columnYear2 = MyBase.Columns("Year2")
            Me.columnYear1 = MyBase.Columns("Year1")
            Me.columnProjected = MyBase.Columns("Projected")
        End Sub

        Private Sub InitClass()
            Me.columnSection = New Global.System.Data.DataColumn("Section", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSection)
            Me.columnYear5 = New Global.System.Data.DataColumn("Year5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear5)
            Me.columnYear4 = New Global.System.Data.DataColumn("Year4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear4)
            Me.columnYear3 = New Global.System.Data.DataColumn("Year3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear3)
            Me.columnYear2 = New Global.System.Data.DataColumn("Year2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear2)
            Me.columnYear1 = New Global.System.Data.DataColumn("Year1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYear1)
            Me.columnProjected = New Global.System.Data.DataColumn("Projected", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjected)
        End Sub

        Public Function Newdt5YearCashFlowRow() As dt5YearCashFlowRow
            Return CType(Me.NewRow, dt5YearCashFlowRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dt5YearCashFlowRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dt5YearCashFlowRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dt5YearCashFlowRowChanged(Me, New dt5YearCashFlowRowChangeEvent(CType(e.Row, dt5YearCashFlowRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dt5YearCashFlowRowChanging(Me, New dt5YearCashFlowRowChangeEvent(CType(e.Row, dt5YearCashFlowRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dt5YearCashFlowRowDeleted(Me, New dt5YearCashFlowRowChangeEvent(CType(e.Row, dt5YearCashFlowRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dt5YearCashFlowRowDeleting(Me, New dt5YearCashFlowRowChangeEvent(CType(e.Row, dt5YearCashFlowRow), e.Action))
        End Sub

        Public Sub Removedt5YearCashFlowRow(ByVal row As dt5YearCashFlowRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intCashFlow5Year
            End Get
        End Property
    End Class

    Partial Public Class dt5YearCashFlowRow
        Inherits Global.System.Data.DataRow

        Private tabledt5YearCashFlow As dt5YearCashFlowDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledt5YearCashFlow = CType(Me.Table, dt5YearCashFlowDataTable)
        End Sub

        Public Property Section() As String
            Get
                Try
                    Return CType(Me(Me.tabledt5YearCashFlow.SectionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Section' in table 'dt5YearCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledt5YearCashFlow.SectionColumn) = value
            End Set
        End Property

        Public Property Year5() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledt5YearCashFlow.Year5Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Year5' in table 'dt5YearCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledt5YearCashFlow.Year5Column) = value
            End Set
        End Property

        Public Property Year4() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledt5YearCashFlow.Year4Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Year4' in table 'dt5YearCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledt5YearCashFlow.Year4Column) = value
            End Set
        End Property

        Public Property Year3() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledt5YearCashFlow.Year3Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Year3' in table 'dt5YearCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledt5YearCashFlow.Year3Column) = value
            End Set
        End Property

        Public Property Year2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledt5YearCashFlow.Year2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Year2' in table 'dt5YearCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledt5YearCashFlow.Year2Column) = value
            End Set
        End Property

        Public Property Year1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledt5YearCashFlow.Year1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Year1' in table 'dt5YearCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledt5YearCashFlow.Year1Column) = value
            End Set
        End Property

        Public Property Projected() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledt5YearCashFlow.ProjectedColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Projected' in table 'dt5YearCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledt5YearCashFlow.ProjectedColumn) = value
            End Set
        End Property
    End Class

    Public Class dt5YearCashFlowRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dt5YearCashFlowRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dt5YearCashFlowRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dt5YearCashFlowRow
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

    Public Delegate Sub dt5YearCashFlowRowChangeEventHandler(ByVal sender As Object, ByVal e As dt5YearCashFlowRowChangeEvent)

    Partial Public Class dtAdvancedInventoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtAdvancedInventoryRow)
        Implements IAEReportTable

        Private columnAccountNumber As Global.System.Data.DataColumn
        Private columnGrade As Global.System.Data.DataColumn
        Private columnTransTypeText As Global.System.Data.DataColumn
        Private columnTransTypeAbbrev As Global.System.Data.DataColumn
        Private columnAuditNumber As Global.System.Data.DataColumn
        Private columnTransDate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnChgQty As Global.System.Data.DataColumn
        Private columnAgriStabilityCommodityID As Global.System.Data.DataColumn
        Private columnTransType As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtAdvancedInventory"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        Public ReadOnly Property GradeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrade
            End Get
        End Property

        Public ReadOnly Property TransTypeTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransTypeText
            End Get
        End Property

        Public ReadOnly Property TransTypeAbbrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransTypeAbbrev
            End Get
        End Property

        Public ReadOnly Property AuditNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuditNumber
            End Get
        End Property

        Public ReadOnly Property TransDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransDate
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property ChgQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChgQty
            End Get
        End Property

        Public ReadOnly Property AgriStabilityCommodityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgriStabilityCommodityID
            End Get
        End Property

        Public ReadOnly Property TransTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransType
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtAdvancedInventoryRow
            Get
                Return CType(Me.Rows(index), dtAdvancedInventoryRow)
            End Get
        End Property

        Public Event dtAdvancedInventoryRowChanging As dtAdvancedInventoryRowChangeEventHandler
        Public Event dtAdvancedInventoryRowChanged As dtAdvancedInventoryRowChangeEventHandler
        Public Event dtAdvancedInventoryRowDeleting As dtAdvancedInventoryRowChangeEventHandler
        Public Event dtAdvancedInventoryRowDeleted As dtAdvancedInventoryRowChangeEventHandler

        Public Overloads Sub AdddtAdvancedInventoryRow(ByVal row As dtAdvancedInventoryRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtAdvancedInventoryDataTable = CType(MyBase.Clone, dtAdvancedInventoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtAdvancedInventoryDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnGrade = MyBase.Columns("Grade")
            Me.columnTransTypeText = MyBase.Columns("TransTypeText")
            Me.columnTransTypeAbbrev = MyBase.Columns("TransTypeAbbrev")
            Me.columnAuditNumber = MyBase.Columns("AuditNumber")
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnChgQty = MyBase.Columns("ChgQty")
            Me.columnAgriStabilityCommodityID = MyBase.Columns("AgriStabilityCommodityID")
            Me.columnTransType = MyBase.Columns("TransType")
        End Sub

        Private Sub InitClass()
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnGrade = New Global.System.Data.DataColumn("Grade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrade)
            Me.columnTransTypeText = New Global.System.Data.DataColumn("TransTypeText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransTypeText)
            Me.columnTransTypeAbbrev = New Global.System.Data.DataColumn("TransTypeAbbrev", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransTypeAbbrev)
            Me.columnAuditNumber = New Global.System.Data.DataColumn("AuditNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuditNumber)
            Me.columnTransDate = New Global.System.Data.DataColumn("TransDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnChgQty = New Global.System.Data.DataColumn("ChgQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgQty)
            Me.columnAgriStabilityCommodityID = New Global.System.Data.DataColumn("AgriStabilityCommodityID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgriStabilityCommodityID)
            Me.columnTransType = New Global.System.Data.DataColumn("TransType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransType)
        End Sub

        Public Function NewdtAdvancedInventoryRow() As dtAdvancedInventoryRow
            Return CType(Me.NewRow, dtAdvancedInventoryRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtAdvancedInventoryRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtAdvancedInventoryRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtAdvancedInventoryRowChanged(Me, New dtAdvancedInventoryRowChangeEvent(CType(e.Row, dtAdvancedInventoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtAdvancedInventoryRowChanging(Me, New dtAdvancedInventoryRowChangeEvent(CType(e.Row, dtAdvancedInventoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtAdvancedInventoryRowDeleted(Me, New dtAdvancedInventoryRowChangeEvent(CType(e.Row, dtAdvancedInventoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtAdvancedInventoryRowDeleting(Me, New dtAdvancedInventoryRowChangeEvent(CType(e.Row, dtAdvancedInventoryRow), e.Action))
        End Sub

        Public Sub RemovedtAdvancedInventoryRow(ByVal row As dtAdvancedInventoryRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intAdvancedInventory
            End Get
        End Property
    End Class

    Partial Public Class dtAdvancedInventoryRow
        Inherits Global.System.Data.DataRow

        Private tabledtAdvancedInventory As dtAdvancedInventoryDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtAdvancedInventory = CType(Me.Table, dtAdvancedInventoryDataTable)
        End Sub

        Public Property AccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.AccountNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtAdvancedInventory.AccountNumberColumn) = value
            End Set
        End Property

        Public Property Grade() As String
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.GradeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grade' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtAdvancedInventory.GradeColumn) = value
            End Set
        End Property

        Public Property TransTypeText() As String
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.TransTypeTextColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransTypeText' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtAdvancedInventory.TransTypeTextColumn) = value
            End Set
        End Property

        Public Property TransTypeAbbrev() As String
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.TransTypeAbbrevColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransTypeAbbrev' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtAdvancedInventory.TransTypeAbbrevColumn) = value
            End Set
        End Property

        Public Property AuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.AuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNumber' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtAdvancedInventory.AuditNumberColumn) = value
            End Set
        End Property

        Public Property TransDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.TransDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtAdvancedInventory.TransDateColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtAdvancedInventory.DescriptionColumn) = value
            End Set
        End Property

        Public Property ChgQty() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.ChgQtyColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChgQty' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtAdvancedInventory.ChgQtyColumn) = value
            End Set
        End Property

        Public Property AgriStabilityCommodityID() As String
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.AgriStabilityCommodityIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgriStabilityCommodityID' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtAdvancedInventory.AgriStabilityCommodityIDColumn) = value
            End Set
        End Property

        Public Property TransType() As String
            Get
                Try
                    Return CType(Me(Me.tabledtAdvancedInventory.TransTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransType' in table 'dtAdvancedInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtAdvancedInventory.TransTypeColumn) = value
            End Set
        End Property
    End Class

    Public Class dtAdvancedInventoryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtAdvancedInventoryRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtAdvancedInventoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtAdvancedInventoryRow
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

    Public Delegate Sub dtAdvancedInventoryRowChangeEventHandler(ByVal sender As Object, ByVal e As dtAdvancedInventoryRowChangeEvent)

    Partial Public Class dtBankDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtBankRow)
        Implements IAEReportTable

        Private columnAudit As Global.System.Data.DataColumn
        Private columnTransactionDate As Global.System.Data.DataColumn
        Private columnReference As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private column_Column As Global.System.Data.DataColumn
        Private columnAmount As Global.System.Data.DataColumn
        Private columnItemClearedOnBankRec As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtBank"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AuditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAudit
            End Get
        End Property

        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        Public ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property _ColumnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_Column
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        Public ReadOnly Property ItemClearedOnBankRecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemClearedOnBankRec
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtBankRow
            Get
                Return CType(Me.Rows(index), dtBankRow)
            End Get
        End Property

        Public Event dtBankRowChanging As dtBankRowChangeEventHandler
        Public Event dtBankRowChanged As dtBankRowChangeEventHandler
        Public Event dtBankRowDeleting As dtBankRowChangeEventHandler
        Public Event dtBankRowDeleted As dtBankRowChangeEventHandler

        Public Overloads Sub AdddtBankRow(ByVal row As dtBankRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtBankDataTable = CType(MyBase.Clone, dtBankDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtBankDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAudit = MyBase.Columns("Audit")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnDescription = MyBase.Columns("Description")
            Me.column_Column = MyBase.Columns("Column")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnItemClearedOnBankRec = MyBase.Columns("ItemClearedOnBankRec")
        End Sub

        Private Sub InitClass()
            Me.columnAudit = New Global.System.Data.DataColumn("Audit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAudit)
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.column_Column = New Global.System.Data.DataColumn("Column", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Column)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnItemClearedOnBankRec = New Global.System.Data.DataColumn("ItemClearedOnBankRec", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemClearedOnBankRec)
        End Sub

        Public Function NewdtBankRow() As dtBankRow
            Return CType(Me.NewRow, dtBankRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtBankRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtBankRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtBankRowChanged(Me, New dtBankRowChangeEvent(CType(e.Row, dtBankRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtBankRowChanging(Me, New dtBankRowChangeEvent(CType(e.Row, dtBankRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtBankRowDeleted(Me, New dtBankRowChangeEvent(CType(e.Row, dtBankRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtBankRowDeleting(Me, New dtBankRowChangeEvent(CType(e.Row, dtBankRow), e.Action))
        End Sub

        Public Sub RemovedtBankRow(ByVal row As dtBankRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intBank
            End Get
        End Property
    End Class

    Partial Public Class dtBankRow
        Inherits Global.System.Data.DataRow

        Private tabledtBank As dtBankDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtBank = CType(Me.Table, dtBankDataTable)
        End Sub

        Public Property Audit() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtBank.AuditColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Audit' in table 'dtBank' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtBank.AuditColumn) = value
            End Set
        End Property

        Public Property TransactionDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtBank.TransactionDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'dtBank' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtBank.TransactionDateColumn) = value
            End Set
        End Property

        Public Property Reference() As String
            Get
                Try
                    Return CType(Me(Me.tabledtBank.ReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reference' in table 'dtBank' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtBank.ReferenceColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtBank.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtBank' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtBank.DescriptionColumn) = value
            End Set
        End Property

        Public Property Column() As String
            Get
                Try
                    Return CType(Me(Me.tabledtBank._ColumnColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Column' in table 'dtBank' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtBank._ColumnColumn) = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtBank.AmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'dtBank' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtBank.AmountColumn) = value
            End Set
        End Property

        Public Property ItemClearedOnBankRec() As String
            Get
                Try
                    Return CType(Me(Me.tabledtBank.ItemClearedOnBankRecColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemClearedOnBankRec' in table 'dtBank' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtBank.ItemClearedOnBankRecColumn) = value
            End Set
        End Property
    End Class

    Public Class dtBankRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtBankRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtBankRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtBankRow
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

    Public Delegate Sub dtBankRowChangeEventHandler(ByVal sender As Object, ByVal e As dtBankRowChangeEvent)

    Partial Public Class dtBudgetDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtBudgetRow)
        Implements IAEReportTable

        Private columnDescription As Global.System.Data.DataColumn
        Private columnTotal As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtBudget"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtBudgetRow
            Get
                Return CType(Me.Rows(index), dtBudgetRow)
            End Get
        End Property

        Public Event dtBudgetRowChanging As dtBudgetRowChangeEventHandler
        Public Event dtBudgetRowChanged As dtBudgetRowChangeEventHandler
        Public Event dtBudgetRowDeleting As dtBudgetRowChangeEventHandler
        Public Event dtBudgetRowDeleted As dtBudgetRowChangeEventHandler

        Public Overloads Sub AdddtBudgetRow(ByVal row As dtBudgetRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtBudgetDataTable = CType(MyBase.Clone, dtBudgetDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtBudgetDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub

        Private Sub InitClass()
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
        End Sub

        Public Function NewdtBudgetRow() As dtBudgetRow
            Return CType(Me.NewRow, dtBudgetRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtBudgetRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtBudgetRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtBudgetRowChanged(Me, New dtBudgetRowChangeEvent(CType(e.Row, dtBudgetRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtBudgetRowChanging(Me, New dtBudgetRowChangeEvent(CType(e.Row, dtBudgetRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtBudgetRowDeleted(Me, New dtBudgetRowChangeEvent(CType(e.Row, dtBudgetRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtBudgetRowDeleting(Me, New dtBudgetRowChangeEvent(CType(e.Row, dtBudgetRow), e.Action))
        End Sub

        Public Sub RemovedtBudgetRow(ByVal row As dtBudgetRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intBudgetMonthly
            End Get
        End Property
    End Class

    Partial Public Class dtBudgetRow
        Inherits Global.System.Data.DataRow

        Private tabledtBudget As dtBudgetDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtBudget = CType(Me.Table, dtBudgetDataTable)
        End Sub

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtBudget.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtBudget' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtBudget.DescriptionColumn) = value
            End Set
        End Property

        Public Property Total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtBudget.TotalColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'dtBudget' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtBudget.TotalColumn) = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tabledtBudget.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'dtBudget' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtBudget.NotesColumn) = value
            End Set
        End Property
    End Class

    Public Class dtBudgetRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtBudgetRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtBudgetRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtBudgetRow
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

    Public Delegate Sub dtBudgetRowChangeEventHandler(ByVal sender As Object, ByVal e As dtBudgetRowChangeEvent)

    Partial Public Class dtCAISDrillDownInvDataTable



        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtCAISDrillDownInvRowChanged(Me, New dtCAISDrillDownInvRowChangeEvent(CType(e.Row, dtCAISDrillDownInvRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtCAISDrillDownInvRowChanging(Me, New dtCAISDrillDownInvRowChangeEvent(CType(e.Row, dtCAISDrillDownInvRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtCAISDrillDownInvRowDeleted(Me, New dtCAISDrillDownInvRowChangeEvent(CType(e.Row, dtCAISDrillDownInvRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtCAISDrillDownInvRowDeleting(Me, New dtCAISDrillDownInvRowChangeEvent(CType(e.Row, dtCAISDrillDownInvRow), e.Action))
        End Sub

        Public Sub RemovedtCAISDrillDownInvRow(ByVal row As dtCAISDrillDownInvRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intCAISDrillDown
            End Get
        End Property
    End Class

    Partial Public Class dtCAISDrillDownInvRow
        Inherits Global.System.Data.DataRow

        Private tabledtCAISDrillDownInv As dtCAISDrillDownInvDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCAISDrillDownInv = CType(Me.Table, dtCAISDrillDownInvDataTable)
        End Sub

        Public Property Grade() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.GradeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grade' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.GradeColumn) = value
            End Set
        End Property

        Public Property TransTypeText() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.TransTypeTextColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransTypeText' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.TransTypeTextColumn) = value
            End Set
        End Property

        Public Property AuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.AuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNumber' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtCAISDrillDownInv.AuditNumberColumn) = value
            End Set
        End Property

        Public Property TransDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.TransDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtCAISDrillDownInv.TransDateColumn) = value
            End Set
        End Property

        Public Property TransTypeAbbrev() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.TransTypeAbbrevColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransTypeAbbrev' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.TransTypeAbbrevColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.DescriptionColumn) = value
            End Set
        End Property

        Public Property AccountNumberString() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.AccountNumberStringColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumberString' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.AccountNumberStringColumn) = value
            End Set
        End Property

        Public Property AccountName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.AccountNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountName' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.AccountNameColumn) = value
            End Set
        End Property

        Public Property Quantity() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.QuantityColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCAISDrillDownInv.QuantityColumn) = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.AmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCAISDrillDownInv.AmountColumn) = value
            End Set
        End Property

        Public Property AgriStabilityCommodityID() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.AgriStabilityCommodityIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgriStabilityCommodityID' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.AgriStabilityCommodityIDColumn) = value
            End Set
        End Property

        Public Property TransType() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownInv.TransTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransType' in table 'dtCAISDrillDownInv' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownInv.TransTypeColumn) = value
            End Set
        End Property
    End Class

    Public Class dtCAISDrillDownInvRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtCAISDrillDownInvRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtCAISDrillDownInvRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCAISDrillDownInvRow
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

    Public Delegate Sub dtCAISDrillDownInvRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCAISDrillDownInvRowChangeEvent)

    Partial Public Class dtCAISDrillDownTransDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtCAISDrillDownTransRow)
        Implements IAEReportTable

        Private columnAccountNo As Global.System.Data.DataColumn
        Private columnAccountName As Global.System.Data.DataColumn
        Private columnDetailLineType As Global.System.Data.DataColumn
        Private columnAuditNumber As Global.System.Data.DataColumn
        Private columnTransactionDate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnQuantity As Global.System.Data.DataColumn
        Private columnAmount As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtCAISDrillDownTrans"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AccountNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNo
            End Get
        End Property

        Public ReadOnly Property AccountNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountName
            End Get
        End Property

        Public ReadOnly Property DetailLineTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailLineType
            End Get
        End Property

        Public ReadOnly Property AuditNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuditNumber
            End Get
        End Property

        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtCAISDrillDownTransRow
            Get
                Return CType(Me.Rows(index), dtCAISDrillDownTransRow)
            End Get
        End Property

        Public Event dtCAISDrillDownTransRowChanging As dtCAISDrillDownTransRowChangeEventHandler
        Public Event dtCAISDrillDownTransRowChanged As dtCAISDrillDownTransRowChangeEventHandler
        Public Event dtCAISDrillDownTransRowDeleting As dtCAISDrillDownTransRowChangeEventHandler
        Public Event dtCAISDrillDownTransRowDeleted As dtCAISDrillDownTransRowChangeEventHandler

        Public Overloads Sub AdddtCAISDrillDownTransRow(ByVal row As dtCAISDrillDownTransRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtCAISDrillDownTransDataTable = CType(MyBase.Clone, dtCAISDrillDownTransDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCAISDrillDownTransDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountNo = MyBase.Columns("AccountNo")
            Me.columnAccountName = MyBase.Columns("AccountName")
            Me.columnDetailLineType = MyBase.Columns("DetailLineType")
            Me.columnAuditNumber = MyBase.Columns("AuditNumber")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnAmount = MyBase.Columns("Amount")
        End Sub

        Private Sub InitClass()
            Me.columnAccountNo = New Global.System.Data.DataColumn("AccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNo)
            Me.columnAccountName = New Global.System.Data.DataColumn("AccountName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountName)
            Me.columnDetailLineType = New Global.System.Data.DataColumn("DetailLineType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailLineType)
            Me.columnAuditNumber = New Global.System.Data.DataColumn("AuditNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuditNumber)
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
        End Sub

        Public Function NewdtCAISDrillDownTransRow() As dtCAISDrillDownTransRow
            Return CType(Me.NewRow, dtCAISDrillDownTransRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtCAISDrillDownTransRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtCAISDrillDownTransRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtCAISDrillDownTransRowChanged(Me, New dtCAISDrillDownTransRowChangeEvent(CType(e.Row, dtCAISDrillDownTransRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtCAISDrillDownTransRowChanging(Me, New dtCAISDrillDownTransRowChangeEvent(CType(e.Row, dtCAISDrillDownTransRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtCAISDrillDownTransRowDeleted(Me, New dtCAISDrillDownTransRowChangeEvent(CType(e.Row, dtCAISDrillDownTransRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtCAISDrillDownTransRowDeleting(Me, New dtCAISDrillDownTransRowChangeEvent(CType(e.Row, dtCAISDrillDownTransRow), e.Action))
        End Sub

        Public Sub RemovedtCAISDrillDownTransRow(ByVal row As dtCAISDrillDownTransRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intCAISDrillDownRecPay
            End Get
        End Property
    End Class

    Partial Public Class dtCAISDrillDownTransRow
        Inherits Global.System.Data.DataRow

        Private tabledtCAISDrillDownTrans As dtCAISDrillDownTransDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCAISDrillDownTrans = CType(Me.Table, dtCAISDrillDownTransDataTable)
        End Sub

        Public Property AccountNo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.AccountNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNo' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownTrans.AccountNoColumn) = value
            End Set
        End Property

        Public Property AccountName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.AccountNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountName' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownTrans.AccountNameColumn) = value
            End Set
        End Property

        Public Property DetailLineType() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.DetailLineTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DetailLineType' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownTrans.DetailLineTypeColumn) = value
            End Set
        End Property

        Public Property AuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.AuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNumber' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtCAISDrillDownTrans.AuditNumberColumn) = value
            End Set
        End Property

        Public Property TransactionDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.TransactionDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtCAISDrillDownTrans.TransactionDateColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCAISDrillDownTrans.DescriptionColumn) = value
            End Set
        End Property

        Public Property Quantity() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.QuantityColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCAISDrillDownTrans.QuantityColumn) = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCAISDrillDownTrans.AmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'dtCAISDrillDownTrans' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCAISDrillDownTrans.AmountColumn) = value
            End Set
        End Property
    End Class

    Public Class dtCAISDrillDownTransRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtCAISDrillDownTransRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtCAISDrillDownTransRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCAISDrillDownTransRow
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

    Public Delegate Sub dtCAISDrillDownTransRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCAISDrillDownTransRowChangeEvent)

    Partial Public Class dtCCAScheduleDataTable

        Private columnPurchaseDate As Global.System.Data.DataColumn
        Private columnVehicleCost As Global.System.Data.DataColumn
        Private columnCol1ClassNumberOrAssetDescription As Global.System.Data.DataColumn
        Private columnCol2BeginningBalance As Global.System.Data.DataColumn
        Private columnCol3Purchase As Global.System.Data.DataColumn
        Private columnCol4PurchaseDIEPColumn As Global.System.Data.DataColumn
        Private columnCol5Sales As Global.System.Data.DataColumn
        Private columnCol6SalesDIEPColumn As Global.System.Data.DataColumn
        Private columnCol7SubTotal As Global.System.Data.DataColumn
        Private columnCol8UCCDIEP As Global.System.Data.DataColumn
        Private columnCol9ImmediateExpensing As Global.System.Data.DataColumn
        Private columnCol10RemainderAdditions As Global.System.Data.DataColumn
        Private columnCol11AdditionsAIIP As Global.System.Data.DataColumn
        Private columnCol12RemainingUCC As Global.System.Data.DataColumn
        Private columnCol13SalesToReduceAIIP As Global.System.Data.DataColumn
        Private columnCol14CostAIIPPurchases As Global.System.Data.DataColumn
        Private columnCol15AdjustmentAIIP As Global.System.Data.DataColumn
        Private columnCol16HalfOf As Global.System.Data.DataColumn
        Private columnCol17BaseAmount As Global.System.Data.DataColumn
        Private columnCol18RateCCA As Global.System.Data.DataColumn
        Private columnCol19ClaimCCA As Global.System.Data.DataColumn
        Private columnCol20UCCEndOfYear As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtCCASchedule"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property PurchaseDate() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDate
            End Get
        End Property

        Public ReadOnly Property VehicleCost() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicleCost
            End Get
        End Property

        Public ReadOnly Property Col1ClassNumberOrAssetDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol1ClassNumberOrAssetDescription
            End Get
        End Property

        Public ReadOnly Property Col2BeginningBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol2BeginningBalance
            End Get
        End Property

        Public ReadOnly Property Col3PurchaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol3Purchase
            End Get
        End Property

        Public ReadOnly Property Col4PurchaseDIEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol4PurchaseDIEPColumn
            End Get
        End Property

        Public ReadOnly Property Col5SalesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol5Sales
            End Get
        End Property

        Public ReadOnly Property Col6SalesDIEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol6SalesDIEPColumn
            End Get
        End Property

        Public ReadOnly Property Col7SubTotal() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol7SubTotal
            End Get
        End Property

        Public ReadOnly Property Col8AUCCDIEP() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol8UCCDIEP
            End Get
        End Property

        Public ReadOnly Property Col9ImmediateExpensing() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol9ImmediateExpensing
            End Get
        End Property

        Public ReadOnly Property Col10RemainderAdditions() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol10RemainderAdditions
            End Get
        End Property

        Public ReadOnly Property Col11AdditionsAIIP() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol11AdditionsAIIP
            End Get
        End Property

        Public ReadOnly Property Col12RemainingUCC() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol12RemainingUCC
            End Get
        End Property

        Public ReadOnly Property Col13SalesToReduceAIIP() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol13SalesToReduceAIIP
            End Get
        End Property

        Public ReadOnly Property Col14CostAIIPPurchases() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol14CostAIIPPurchases
            End Get
        End Property

        Public ReadOnly Property Col15AdjustmentAIIP() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol15AdjustmentAIIP
            End Get
        End Property

        Public ReadOnly Property Col16HalfOf() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol16HalfOf
            End Get
        End Property

        Public ReadOnly Property Col17BaseAmount() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol17BaseAmount
            End Get
        End Property

        Public ReadOnly Property Col18RateCCA() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol18RateCCA
            End Get
        End Property

        Public ReadOnly Property Col19ClaimCCA() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol19ClaimCCA
            End Get
        End Property

        Public ReadOnly Property Col20UCCEndOfYear() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol20UCCEndOfYear
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtCCAScheduleRow
            Get
                Return CType(Me.Rows(index), dtCCAScheduleRow)
            End Get
        End Property

        Public Event dtCCAScheduleRowChanging As dtCCAScheduleRowChangeEventHandler
        Public Event dtCCAScheduleRowChanged As dtCCAScheduleRowChangeEventHandler
    End Class

    Partial Public Class dtCCAScheduleRow
        Inherits Global.System.Data.DataRow

        Private tabledtCCASchedule As dtCCAScheduleDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCCASchedule = CType(Me.Table, dtCCAScheduleDataTable)
        End Sub

        Public Property PurchaseDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.PurchaseDate), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseDate' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtCCASchedule.PurchaseDate) = value
            End Set
        End Property

        Public Property VehicleCost() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.VehicleCost), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VehicleCost' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.VehicleCost) = value
            End Set
        End Property

        Public Property Col1ClassNumberOrAssetDescription() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col1ClassNumberOrAssetDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col1ClassNumberOrAssetDescription' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCCASchedule.Col1ClassNumberOrAssetDescriptionColumn) = value
            End Set
        End Property

        Public Property Col2BeginningBalance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col2BeginningBalanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col2BeginningBalance' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col2BeginningBalanceColumn) = value
            End Set
        End Property

        Public Property Col3Purchase() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col3PurchaseColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col3Purchase' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col3PurchaseColumn) = value
            End Set
        End Property

        Public Property Col4PurchaseDIEP() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col4PurchaseDIEPColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col4PurchaseAIIP' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col4PurchaseDIEPColumn) = value
            End Set
        End Property

        Public Property Col5Sales() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col5SalesColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col5Sales' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col5SalesColumn) = value
            End Set
        End Property

        Public Property Col6SalesDIEPColumn() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col6SalesDIEPColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col6SalesDIEPColumn' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col6SalesDIEPColumn) = value
            End Set
        End Property

        Public Property Col7SubTotal() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col7SubTotal), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col7SubTotal' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col7SubTotal) = value
            End Set
        End Property

        Public Property Col8AUCCDIEP() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col8AUCCDIEP), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col8UCCDIEP' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col8AUCCDIEP) = value
            End Set
        End Property

        Public Property Col9ImmediateExpensing() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col9ImmediateExpensing), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col9ImmediateExpensing' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col9ImmediateExpensing) = value
            End Set
        End Property

        Public Property Col10RemainderAdditions() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col10RemainderAdditions), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col10RemainderAdditions' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col10RemainderAdditions) = value
            End Set
        End Property

        Public Property Col11AdditionsAIIP() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col11AdditionsAIIP), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col11AdditionsAIIP' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col11AdditionsAIIP) = value
            End Set
        End Property

        Public Property Col12RemainingUCC() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col12RemainingUCC), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col12RemainingUCC' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col12RemainingUCC) = value
            End Set
        End Property

        Public Property Col13SalesToReduceAIIP() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col13SalesToReduceAIIP), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col13SalesToReduceAIIP' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col13SalesToReduceAIIP) = value
            End Set
        End Property

        Public Property Col14CostAIIPPurchases() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col14CostAIIPPurchases), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col14CostAIIPPurchases' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col14CostAIIPPurchases) = value
            End Set
        End Property

        Public Property Col15AdjustmentAIIP() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col15AdjustmentAIIP), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col15AdjustmentAIIP' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col15AdjustmentAIIP) = value
            End Set
        End Property

        Public Property Col16HalfOf() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col16HalfOf), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col16HalfOf' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col16HalfOf) = value
            End Set
        End Property

        Public Property Col17BaseAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col17BaseAmount), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col17BaseAmount' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col17BaseAmount) = value
            End Set
        End Property

        Public Property Col18RateCCA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col18RateCCA), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col18RateCCA' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col18RateCCA) = value
            End Set
        End Property

        Public Property Col19ClaimCCA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col19ClaimCCA), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col19ClaimCCA' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col19ClaimCCA) = value
            End Set
        End Property

        Public Property Col20UCCEndOfYear() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCCASchedule.Col20UCCEndOfYear), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col20UCCEndOfYear' in table 'dtCCASchedule' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCCASchedule.Col20UCCEndOfYear) = value
            End Set
        End Property
    End Class

    Public Class dtCCAScheduleRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtCCAScheduleRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtCCAScheduleRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCCAScheduleRow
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

    Public Delegate Sub dtCCAScheduleRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCCAScheduleRowChangeEvent)

    Partial Public Class dtCapitalAssetDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtCapitalAssetRow)
        Implements IAEReportTable

        Private columnTag As Global.System.Data.DataColumn
        Private columnClassNumber As Global.System.Data.DataColumn
        Private columnAssetDescription As Global.System.Data.DataColumn
        Private columnSerialNumber As Global.System.Data.DataColumn
        Private columnPurchaseDate As Global.System.Data.DataColumn
        Private columnPurchaseAuditNumber As Global.System.Data.DataColumn
        Private columnBusinessPercent As Global.System.Data.DataColumn
        Private columnUseAcceleratedInvestmentIncentive As Global.System.Data.DataColumn
        Private columnUseDesignatedImmediateExpensingProperties As Global.System.Data.DataColumn
        Private columnBusinessPortion As Global.System.Data.DataColumn
        Private columnOriginalCost As Global.System.Data.DataColumn
        Private columnAdjustedCost As Global.System.Data.DataColumn
        Private columnPersonalPortion As Global.System.Data.DataColumn
        Private columnSaleDate As Global.System.Data.DataColumn
        Private columnSaleAuditNumber As Global.System.Data.DataColumn
        Private columnSaleAmount As Global.System.Data.DataColumn
        Private columnGainOrLoss As Global.System.Data.DataColumn
        Private columnInPossession As Global.System.Data.DataColumn
        Private columnNetBookValue As Global.System.Data.DataColumn
        Private columnLastEnteredMarketValue As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtCapitalAsset"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property TagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTag
            End Get
        End Property

        Public ReadOnly Property ClassNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassNumber
            End Get
        End Property

        Public ReadOnly Property AssetDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetDescription
            End Get
        End Property

        Public ReadOnly Property SerialNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerialNumber
            End Get
        End Property

        Public ReadOnly Property PurchaseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDate
            End Get
        End Property

        Public ReadOnly Property PurchaseAuditNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseAuditNumber
            End Get
        End Property

        Public ReadOnly Property BusinessPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessPercent
            End Get
        End Property

        Public ReadOnly Property UseAcceleratedInvestmentIncentiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUseAcceleratedInvestmentIncentive
            End Get
        End Property

        Public ReadOnly Property UseDesignatedImmediateExpensingPropertiesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUseDesignatedImmediateExpensingProperties
            End Get
        End Property

        Public ReadOnly Property BusinessPortionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusinessPortion
            End Get
        End Property

        Public ReadOnly Property OriginalCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginalCost
            End Get
        End Property

        Public ReadOnly Property AdjustedCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustedCost
            End Get
        End Property

        Public ReadOnly Property PersonalPortionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPersonalPortion
            End Get
        End Property

        Public ReadOnly Property SaleDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaleDate
            End Get
        End Property

        Public ReadOnly Property SaleAuditNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaleAuditNumber
            End Get
        End Property

        Public ReadOnly Property SaleAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaleAmount
            End Get
        End Property

        Public ReadOnly Property GainOrLossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGainOrLoss
            End Get
        End Property

        Public ReadOnly Property InPossessionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInPossession
            End Get
        End Property

        Public ReadOnly Property NetBookValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetBookValue
            End Get
        End Property

        Public ReadOnly Property LastEnteredMarketValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastEnteredMarketValue
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtCapitalAssetRow
            Get
                Return CType(Me.Rows(index), dtCapitalAssetRow)
            End Get
        End Property

        Public Event dtCapitalAssetRowChanging As dtCapitalAssetRowChangeEventHandler
        Public Event dtCapitalAssetRowChanged As dtCapitalAssetRowChangeEventHandler
        Public Event dtCapitalAssetRowDeleting As dtCapitalAssetRowChangeEventHandler
        Public Event dtCapitalAssetRowDeleted As dtCapitalAssetRowChangeEventHandler

        Public Overloads Sub AdddtCapitalAssetRow(ByVal row As dtCapitalAssetRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtCapitalAssetDataTable = CType(MyBase.Clone, dtCapitalAssetDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCapitalAssetDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnTag = MyBase.Columns("Tag")
            Me.columnClassNumber = MyBase.Columns("ClassNumber")
            Me.columnAssetDescription = MyBase.Columns("AssetDescription")
            Me.columnSerialNumber = MyBase.Columns("SerialNumber")
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnPurchaseAuditNumber = MyBase.Columns("PurchaseAuditNumber")
            Me.columnBusinessPercent = MyBase.Columns("BusinessPercent")
            Me.columnUseAcceleratedInvestmentIncentive = MyBase.Columns("UseAcceleratedInvestmentIncentive")
            Me.columnUseDesignatedImmediateExpensingProperties = MyBase.Columns("UseDesignatedImmediateExpensingProperties")
            Me.columnBusinessPortion = MyBase.Columns("BusinessPortion")
            Me.columnOriginalCost = MyBase.Columns("OriginalCost")
            Me.columnAdjustedCost = MyBase.Columns("AdjustedCost")
            Me.columnPersonalPortion = MyBase.Columns("PersonalPortion")
            Me.columnSaleDate = MyBase.Columns("SaleDate")
            Me.columnSaleAuditNumber = MyBase.Columns("SaleAuditNumber")
            Me.columnSaleAmount = MyBase.Columns("SaleAmount")
            Me.columnGainOrLoss = MyBase.Columns("GainOrLoss")
            Me.columnInPossession = MyBase.Columns("InPossession")
            Me.columnNetBookValue = MyBase.Columns("NetBookValue")
            Me.columnLastEnteredMarketValue = MyBase.Columns("LastEnteredMarketValue")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub

        Private Sub InitClass()
            Me.columnTag = New Global.System.Data.DataColumn("Tag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTag)
            Me.columnClassNumber = New Global.System.Data.DataColumn("ClassNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassNumber)
            Me.columnAssetDescription = New Global.System.Data.DataColumn("AssetDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetDescription)
            Me.columnSerialNumber = New Global.System.Data.DataColumn("SerialNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNumber)
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnPurchaseAuditNumber = New Global.System.Data.DataColumn("PurchaseAuditNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseAuditNumber)
            Me.columnBusinessPercent = New Global.System.Data.DataColumn("BusinessPercent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessPercent)
            Me.columnUseAcceleratedInvestmentIncentive = New Global.System.Data.DataColumn("UseAcceleratedInvestmentIncentive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseAcceleratedInvestmentIncentive)
            Me.columnUseDesignatedImmediateExpensingProperties = New Global.System.Data.DataColumn("UseDesignatedImmediateExpensingProperties", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseDesignatedImmediateExpensingProperties)
            Me.columnBusinessPortion = New Global.System.Data.DataColumn("BusinessPortion", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusinessPortion)
            Me.columnOriginalCost = New Global.System.Data.DataColumn("OriginalCost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginalCost)
            Me.columnAdjustedCost = New Global.System.Data.DataColumn("AdjustedCost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustedCost)
            Me.columnPersonalPortion = New Global.System.Data.DataColumn("PersonalPortion", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPersonalPortion)
            Me.columnSaleDate = New Global.System.Data.DataColumn("SaleDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleDate)
            Me.columnSaleAuditNumber = New Global.System.Data.DataColumn("SaleAuditNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleAuditNumber)
            Me.columnSaleAmount = New Global.System.Data.DataColumn("SaleAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleAmount)
            Me.columnGainOrLoss = New Global.System.Data.DataColumn("GainOrLoss", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGainOrLoss)
            Me.columnInPossession = New Global.System.Data.DataColumn("InPossession", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInPossession)
            Me.columnNetBookValue = New Global.System.Data.DataColumn("NetBookValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetBookValue)
            Me.columnLastEnteredMarketValue = New Global.System.Data.DataColumn("LastEnteredMarketValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastEnteredMarketValue)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
        End Sub

        Public Function NewdtCapitalAssetRow() As dtCapitalAssetRow
            Return CType(Me.NewRow, dtCapitalAssetRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtCapitalAssetRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtCapitalAssetRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtCapitalAssetRowChanged(Me, New dtCapitalAssetRowChangeEvent(CType(e.Row, dtCapitalAssetRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtCapitalAssetRowChanging(Me, New dtCapitalAssetRowChangeEvent(CType(e.Row, dtCapitalAssetRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtCapitalAssetRowDeleted(Me, New dtCapitalAssetRowChangeEvent(CType(e.Row, dtCapitalAssetRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtCapitalAssetRowDeleting(Me, New dtCapitalAssetRowChangeEvent(CType(e.Row, dtCapitalAssetRow), e.Action))
        End Sub

        Public Sub RemovedtCapitalAssetRow(ByVal row As dtCapitalAssetRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intCapitalAsset
            End Get
        End Property
    End Class

    Partial Public Class dtCapitalAssetRow
        Inherits Global.System.Data.DataRow

        Private tabledtCapitalAsset As dtCapitalAssetDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCapitalAsset = CType(Me.Table, dtCapitalAssetDataTable)
        End Sub

        Public Property Tag() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.TagColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tag' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCapitalAsset.TagColumn) = value
            End Set
        End Property

        Public Property ClassNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.ClassNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassNumber' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCapitalAsset.ClassNumberColumn) = value
            End Set
        End Property

        Public Property AssetDescription() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.AssetDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssetDescription' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCapitalAsset.AssetDescriptionColumn) = value
            End Set
        End Property

        Public Property SerialNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.SerialNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNumber' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCapitalAsset.SerialNumberColumn) = value
            End Set
        End Property

        Public Property PurchaseDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.PurchaseDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseDate' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtCapitalAsset.PurchaseDateColumn) = value
            End Set
        End Property

        Public Property PurchaseAuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.PurchaseAuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseAuditNumber' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtCapitalAsset.PurchaseAuditNumberColumn) = value
            End Set
        End Property

        Public Property BusinessPercent() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.BusinessPercentColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessPercent' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.BusinessPercentColumn) = value
            End Set
        End Property

        Public Property UseAcceleratedInvestmentIncentive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.UseAcceleratedInvestmentIncentiveColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UseAcceleratedInvestmentIncentive' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabledtCapitalAsset.UseAcceleratedInvestmentIncentiveColumn) = value
            End Set
        End Property

        Public Property UseDesignatedImmediateExpensingProperties() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.UseDesignatedImmediateExpensingPropertiesColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UseDesignatedImmediateExpensingProperties' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabledtCapitalAsset.UseDesignatedImmediateExpensingPropertiesColumn) = value
            End Set
        End Property

        Public Property BusinessPortion() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.BusinessPortionColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BusinessPortion' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.BusinessPortionColumn) = value
            End Set
        End Property

        Public Property OriginalCost() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.OriginalCostColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OriginalCost' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.OriginalCostColumn) = value
            End Set
        End Property

        Public Property AdjustedCost() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.AdjustedCostColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedCost' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.AdjustedCostColumn) = value
            End Set
        End Property

        Public Property PersonalPortion() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.PersonalPortionColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PersonalPortion' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.PersonalPortionColumn) = value
            End Set
        End Property

        Public Property SaleDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.SaleDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleDate' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtCapitalAsset.SaleDateColumn) = value
            End Set
        End Property

        Public Property SaleAuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.SaleAuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleAuditNumber' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtCapitalAsset.SaleAuditNumberColumn) = value
            End Set
        End Property

        Public Property SaleAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.SaleAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleAmount' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.SaleAmountColumn) = value
            End Set
        End Property

        Public Property GainOrLoss() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.GainOrLossColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GainOrLoss' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.GainOrLossColumn) = value
            End Set
        End Property

        Public Property InPossession() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.InPossessionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InPossession' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCapitalAsset.InPossessionColumn) = value
            End Set
        End Property

        Public Property NetBookValue() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.NetBookValueColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetBookValue' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.NetBookValueColumn) = value
            End Set
        End Property

        Public Property LastEnteredMarketValue() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.LastEnteredMarketValueColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastEnteredMarketValue' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCapitalAsset.LastEnteredMarketValueColumn) = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCapitalAsset.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'dtCapitalAsset' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCapitalAsset.NotesColumn) = value
            End Set
        End Property
    End Class

    Public Class dtCapitalAssetRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtCapitalAssetRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtCapitalAssetRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCapitalAssetRow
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

    Public Delegate Sub dtCapitalAssetRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCapitalAssetRowChangeEvent)

    Partial Public Class dtCashFlowDataTable


        Public Sub New()
            MyBase.New()
            Me.TableName = "dtCashFlow"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        Public ReadOnly Property LastYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastYear
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtCashFlowRow
            Get
                Return CType(Me.Rows(index), dtCashFlowRow)
            End Get
        End Property

        Public Event dtCashFlowRowChanging As dtCashFlowRowChangeEventHandler
        Public Event dtCashFlowRowChanged As dtCashFlowRowChangeEventHandler
        Public Event dtCashFlowRowDeleting As dtCashFlowRowChangeEventHandler
        Public Event dtCashFlowRowDeleted As dtCashFlowRowChangeEventHandler

        Public Overloads Sub AdddtCashFlowRow(ByVal row As dtCashFlowRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtCashFlowDataTable = CType(MyBase.Clone, dtCashFlowDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCashFlowDataTable()
        End Function
    End Class

    Partial Public Class dtCashFlowRow
        Inherits Global.System.Data.DataRow

        Private tabledtCashFlow As dtCashFlowDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCashFlow = CType(Me.Table, dtCashFlowDataTable)
        End Sub

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCashFlow.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCashFlow.DescriptionColumn) = value
            End Set
        End Property

        Public Property Total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCashFlow.TotalColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'dtCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCashFlow.TotalColumn) = value
            End Set
        End Property

        Public Property LastYear() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCashFlow.LastYearColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastYear' in table 'dtCashFlow' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCashFlow.LastYearColumn) = value
            End Set
        End Property
    End Class

    Public Class dtCashFlowRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtCashFlowRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtCashFlowRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCashFlowRow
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

    Public Delegate Sub dtCashFlowRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCashFlowRowChangeEvent)

    Partial Public Class dtCashReconciliationDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtCashReconciliationRow)
        Implements IAEReportTable

        Private columnAccountNumber As Global.System.Data.DataColumn
        Private columnAccountType As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnAccrual As Global.System.Data.DataColumn
        Private columnCharges As Global.System.Data.DataColumn
        Private columnPayments As Global.System.Data.DataColumn
        Private columnCash As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtCashReconciliation"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        Public ReadOnly Property AccountTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountType
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property AccrualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccrual
            End Get
        End Property

        Public ReadOnly Property ChargesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharges
            End Get
        End Property

        Public ReadOnly Property PaymentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayments
            End Get
        End Property

        Public ReadOnly Property CashColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCash
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtCashReconciliationRow
            Get
                Return CType(Me.Rows(index), dtCashReconciliationRow)
            End Get
        End Property

        Public Event dtCashReconciliationRowChanging As dtCashReconciliationRowChangeEventHandler
        Public Event dtCashReconciliationRowChanged As dtCashReconciliationRowChangeEventHandler
        Public Event dtCashReconciliationRowDeleting As dtCashReconciliationRowChangeEventHandler
        Public Event dtCashReconciliationRowDeleted As dtCashReconciliationRowChangeEventHandler

        Public Overloads Sub AdddtCashReconciliationRow(ByVal row As dtCashReconciliationRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtCashReconciliationDataTable = CType(MyBase.Clone, dtCashReconciliationDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCashReconciliationDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnAccountType = MyBase.Columns("AccountType")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnAccrual = MyBase.Columns("Accrual")
            Me.columnCharges = MyBase.Columns("Charges")
            Me.columnPayments = MyBase.Columns("Payments")
            Me.columnCash = MyBase.Columns("Cash")
        End Sub

        Private Sub InitClass()
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnAccountType = New Global.System.Data.DataColumn("AccountType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountType)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnAccrual = New Global.System.Data.DataColumn("Accrual", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrual)
            Me.columnCharges = New Global.System.Data.DataColumn("Charges", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharges)
            Me.columnPayments = New Global.System.Data.DataColumn("Payments", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayments)
            Me.columnCash = New Global.System.Data.DataColumn("Cash", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCash)
        End Sub

        Public Function NewdtCashReconciliationRow() As dtCashReconciliationRow
            Return CType(Me.NewRow, dtCashReconciliationRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtCashReconciliationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtCashReconciliationRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtCashReconciliationRowChanged(Me, New dtCashReconciliationRowChangeEvent(CType(e.Row, dtCashReconciliationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtCashReconciliationRowChanging(Me, New dtCashReconciliationRowChangeEvent(CType(e.Row, dtCashReconciliationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtCashReconciliationRowDeleted(Me, New dtCashReconciliationRowChangeEvent(CType(e.Row, dtCashReconciliationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtCashReconciliationRowDeleting(Me, New dtCashReconciliationRowChangeEvent(CType(e.Row, dtCashReconciliationRow), e.Action))
        End Sub

        Public Sub RemovedtCashReconciliationRow(ByVal row As dtCashReconciliationRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intCashReconcilliation
            End Get
        End Property
    End Class

    Partial Public Class dtCashReconciliationRow
        Inherits Global.System.Data.DataRow

        Private tabledtCashReconciliation As dtCashReconciliationDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCashReconciliation = CType(Me.Table, dtCashReconciliationDataTable)
        End Sub

        Public Property AccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCashReconciliation.AccountNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'dtCashReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCashReconciliation.AccountNumberColumn) = value
            End Set
        End Property

        Public Property AccountType() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCashReconciliation.AccountTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountType' in table 'dtCashReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCashReconciliation.AccountTypeColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtCashReconciliation.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtCashReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtCashReconciliation.DescriptionColumn) = value
            End Set
        End Property

        Public Property Accrual() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCashReconciliation.AccrualColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Accrual' in table 'dtCashReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCashReconciliation.AccrualColumn) = value
            End Set
        End Property

        Public Property Charges() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCashReconciliation.ChargesColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Charges' in table 'dtCashReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCashReconciliation.ChargesColumn) = value
            End Set
        End Property

        Public Property Payments() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCashReconciliation.PaymentsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payments' in table 'dtCashReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCashReconciliation.PaymentsColumn) = value
            End Set
        End Property

        Public Property Cash() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtCashReconciliation.CashColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cash' in table 'dtCashReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtCashReconciliation.CashColumn) = value
            End Set
        End Property
    End Class

    Public Class dtCashReconciliationRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtCashReconciliationRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtCashReconciliationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtCashReconciliationRow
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

    Public Delegate Sub dtCashReconciliationRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCashReconciliationRowChangeEvent)

    Partial Public Class dtChartOfAccountsDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtChartOfAccountsRow)
        Implements IAEReportTable

        Private columnAccountNumberString As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnUnit As Global.System.Data.DataColumn
        Private columnCommodity As Global.System.Data.DataColumn
        Private columnGSTUsed As Global.System.Data.DataColumn
        Private columnPSTUsed As Global.System.Data.DataColumn
        Private columnT2042 As Global.System.Data.DataColumn
        Private columnT1163 As Global.System.Data.DataColumn
        Private columnPercentBus As Global.System.Data.DataColumn
        Private columnPersAccount As Global.System.Data.DataColumn
        Private columnInvAccount As Global.System.Data.DataColumn
        Private columnInvAdjAccount As Global.System.Data.DataColumn
        Private columnBalance As Global.System.Data.DataColumn
        Private columnIsActive As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtChartOfAccounts"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AccountNumberStringColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumberString
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        Public ReadOnly Property UnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property

        Public ReadOnly Property CommodityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommodity
            End Get
        End Property

        Public ReadOnly Property GSTUsedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTUsed
            End Get
        End Property

        Public ReadOnly Property PSTUsedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPSTUsed
            End Get
        End Property

        Public ReadOnly Property T2042Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnT2042
            End Get
        End Property

        Public ReadOnly Property T1163Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnT1163
            End Get
        End Property

        Public ReadOnly Property PercentBusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentBus
            End Get
        End Property

        Public ReadOnly Property PersAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPersAccount
            End Get
        End Property

        Public ReadOnly Property InvAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvAccount
            End Get
        End Property

        Public ReadOnly Property InvAdjAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvAdjAccount
            End Get
        End Property

        Public ReadOnly Property BalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalance
            End Get
        End Property

        Public ReadOnly Property IsActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsActive
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtChartOfAccountsRow
            Get
                Return CType(Me.Rows(index), dtChartOfAccountsRow)
            End Get
        End Property

        Public Event dtChartOfAccountsRowChanging As dtChartOfAccountsRowChangeEventHandler
        Public Event dtChartOfAccountsRowChanged As dtChartOfAccountsRowChangeEventHandler
        Public Event dtChartOfAccountsRowDeleting As dtChartOfAccountsRowChangeEventHandler
        Public Event dtChartOfAccountsRowDeleted As dtChartOfAccountsRowChangeEventHandler

        Public Overloads Sub AdddtChartOfAccountsRow(ByVal row As dtChartOfAccountsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtChartOfAccountsDataTable = CType(MyBase.Clone, dtChartOfAccountsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtChartOfAccountsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountNumberString = MyBase.Columns("AccountNumberString")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnType = MyBase.Columns("Type")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnCommodity = MyBase.Columns("Commodity")
            Me.columnGSTUsed = MyBase.Columns("GSTUsed")
            Me.columnPSTUsed = MyBase.Columns("PSTUsed")
            Me.columnT2042 = MyBase.Columns("T2042")
            Me.columnT1163 = MyBase.Columns("T1163")
            Me.columnPercentBus = MyBase.Columns("PercentBus")
            Me.columnPersAccount = MyBase.Columns("PersAccount")
            Me.columnInvAccount = MyBase.Columns("InvAccount")
            Me.columnInvAdjAccount = MyBase.Columns("InvAdjAccount")
            Me.columnBalance = MyBase.Columns("Balance")
            Me.columnIsActive = MyBase.Columns("IsActive")
        End Sub

        Private Sub InitClass()
            Me.columnAccountNumberString = New Global.System.Data.DataColumn("AccountNumberString", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumberString)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnCommodity = New Global.System.Data.DataColumn("Commodity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommodity)
            Me.columnGSTUsed = New Global.System.Data.DataColumn("GSTUsed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTUsed)
            Me.columnPSTUsed = New Global.System.Data.DataColumn("PSTUsed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSTUsed)
            Me.columnT2042 = New Global.System.Data.DataColumn("T2042", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT2042)
            Me.columnT1163 = New Global.System.Data.DataColumn("T1163", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT1163)
            Me.columnPercentBus = New Global.System.Data.DataColumn("PercentBus", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentBus)
            Me.columnPersAccount = New Global.System.Data.DataColumn("PersAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPersAccount)
            Me.columnInvAccount = New Global.System.Data.DataColumn("InvAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvAccount)
            Me.columnInvAdjAccount = New Global.System.Data.DataColumn("InvAdjAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvAdjAccount)
            Me.columnBalance = New Global.System.Data.DataColumn("Balance", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalance)
            Me.columnIsActive = New Global.System.Data.DataColumn("IsActive", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsActive)
        End Sub

        Public Function NewdtChartOfAccountsRow() As dtChartOfAccountsRow
            Return CType(Me.NewRow, dtChartOfAccountsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtChartOfAccountsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtChartOfAccountsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtChartOfAccountsRowChanged(Me, New dtChartOfAccountsRowChangeEvent(CType(e.Row, dtChartOfAccountsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtChartOfAccountsRowChanging(Me, New dtChartOfAccountsRowChangeEvent(CType(e.Row, dtChartOfAccountsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtChartOfAccountsRowDeleted(Me, New dtChartOfAccountsRowChangeEvent(CType(e.Row, dtChartOfAccountsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtChartOfAccountsRowDeleting(Me, New dtChartOfAccountsRowChangeEvent(CType(e.Row, dtChartOfAccountsRow), e.Action))
        End Sub

        Public Sub RemovedtChartOfAccountsRow(ByVal row As dtChartOfAccountsRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intChartOfAccounts
            End Get
        End Property
    End Class

    Partial Public Class dtChartOfAccountsRow
        Inherits Global.System.Data.DataRow

        Private tabledtChartOfAccounts As dtChartOfAccountsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtChartOfAccounts = CType(Me.Table, dtChartOfAccountsDataTable)
        End Sub

        Public Property AccountNumberString() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.AccountNumberStringColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumberString' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.AccountNumberStringColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.DescriptionColumn) = value
            End Set
        End Property

        Public Property Type() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.TypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.TypeColumn) = value
            End Set
        End Property

        Public Property Unit() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.UnitColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Unit' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.UnitColumn) = value
            End Set
        End Property

        Public Property Commodity() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.CommodityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Commodity' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.CommodityColumn) = value
            End Set
        End Property

        Public Property GSTUsed() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.GSTUsedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSTUsed' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.GSTUsedColumn) = value
            End Set
        End Property

        Public Property PSTUsed() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.PSTUsedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PSTUsed' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.PSTUsedColumn) = value
            End Set
        End Property

        Public Property T2042() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.T2042Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'T2042' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.T2042Column) = value
            End Set
        End Property

        Public Property T1163() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.T1163Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'T1163' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.T1163Column) = value
            End Set
        End Property

        Public Property PercentBus() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.PercentBusColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PercentBus' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtChartOfAccounts.PercentBusColumn) = value
            End Set
        End Property

        Public Property PersAccount() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.PersAccountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PersAccount' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.PersAccountColumn) = value
            End Set
        End Property

        Public Property InvAccount() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.InvAccountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvAccount' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.InvAccountColumn) = value
            End Set
        End Property

        Public Property InvAdjAccount() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.InvAdjAccountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvAdjAccount' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.InvAdjAccountColumn) = value
            End Set
        End Property

        Public Property Balance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.BalanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtChartOfAccounts.BalanceColumn) = value
            End Set
        End Property

        Public Property IsActive() As String
            Get
                Try
                    Return CType(Me(Me.tabledtChartOfAccounts.IsActiveColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsActive' in table 'dtChartOfAccounts' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtChartOfAccounts.IsActiveColumn) = value
            End Set
        End Property
    End Class

    Public Class dtChartOfAccountsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtChartOfAccountsRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtChartOfAccountsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtChartOfAccountsRow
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

    Public Delegate Sub dtChartOfAccountsRowChangeEventHandler(ByVal sender As Object, ByVal e As dtChartOfAccountsRowChangeEvent)

    Partial Public Class dtEarningsDeductionsDataTable
    End Class

    Partial Public Class dtEarningsDeductionsRow
        Inherits Global.System.Data.DataRow

        Private tabledtEarningsDeductions As dtEarningsDeductionsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtEarningsDeductions = CType(Me.Table, dtEarningsDeductionsDataTable)
        End Sub

        Public Property EmployeeInfo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.EmployeeInfoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeInfo' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtEarningsDeductions.EmployeeInfoColumn) = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.FirstNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtEarningsDeductions.FirstNameColumn) = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.LastNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtEarningsDeductions.LastNameColumn) = value
            End Set
        End Property

        Public Property ChequeNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.ChequeNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtEarningsDeductions.ChequeNumberColumn) = value
            End Set
        End Property

        Public Property PayPeriodEndDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.PayPeriodEndDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayPeriodEndDate' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtEarningsDeductions.PayPeriodEndDateColumn) = value
            End Set
        End Property

        Public Property ChequeDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.ChequeDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeDate' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtEarningsDeductions.ChequeDateColumn) = value
            End Set
        End Property

        Public Property Hours() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.HoursColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.HoursColumn) = value
            End Set
        End Property

        Public Property HoursRate() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.HoursRateColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoursRate' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.HoursRateColumn) = value
            End Set
        End Property

        Public Property VacationPay() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.VacationPayColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VacationPay' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.VacationPayColumn) = value
            End Set
        End Property

        Public Property Pay() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.PayColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pay' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.PayColumn) = value
            End Set
        End Property

        Public Property Benefits() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.BenefitsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Benefits' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.BenefitsColumn) = value
            End Set
        End Property

        Public Property NoncashBenefits() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.NoncashBenefitsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NoncashBenefits' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.NoncashBenefitsColumn) = value
            End Set
        End Property

        Public Property Deductions() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.DeductionsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deductions' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.DeductionsColumn) = value
            End Set
        End Property

        Public Property EI() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.EIColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EI' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.EIColumn) = value
            End Set
        End Property

        Public Property PPIP() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.PPIPColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PPIP' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.PPIPColumn) = value
            End Set
        End Property

        Public Property CPP() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.CPPColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPP' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.CPPColumn) = value
            End Set
        End Property

        Public Property ITX() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.ITXColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITX' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.ITXColumn) = value
            End Set
        End Property

        Public Property NetPay() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtEarningsDeductions.NetPayColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetPay' in table 'dtEarningsDeductions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtEarningsDeductions.NetPayColumn) = value
            End Set
        End Property
    End Class

    Public Class dtEarningsDeductionsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtEarningsDeductionsRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtEarningsDeductionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtEarningsDeductionsRow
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

    Public Delegate Sub dtEarningsDeductionsRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEarningsDeductionsRowChangeEvent)

    Partial Public Class dtGSTAuditDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtGSTAuditRow)
        Implements IAEReportTable

        Private columnAuditNo As Global.System.Data.DataColumn
        Private columnReference As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnTransactionDate As Global.System.Data.DataColumn
        Private columnAccountNo As Global.System.Data.DataColumn
        Private columnAccountName As Global.System.Data.DataColumn
        Private columnMemo As Global.System.Data.DataColumn
        Private columnDebit As Global.System.Data.DataColumn
        Private columnCredit As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtGSTAudit"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AuditNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuditNo
            End Get
        End Property

        Public ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        Public ReadOnly Property AccountNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNo
            End Get
        End Property

        Public ReadOnly Property AccountNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountName
            End Get
        End Property

        Public ReadOnly Property MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDebit
            End Get
        End Property

        Public ReadOnly Property CreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredit
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtGSTAuditRow
            Get
                Return CType(Me.Rows(index), dtGSTAuditRow)
            End Get
        End Property

        Public Event dtGSTAuditRowChanging As dtGSTAuditRowChangeEventHandler
        Public Event dtGSTAuditRowChanged As dtGSTAuditRowChangeEventHandler
        Public Event dtGSTAuditRowDeleting As dtGSTAuditRowChangeEventHandler
        Public Event dtGSTAuditRowDeleted As dtGSTAuditRowChangeEventHandler

        Public Overloads Sub AdddtGSTAuditRow(ByVal row As dtGSTAuditRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtGSTAuditDataTable = CType(MyBase.Clone, dtGSTAuditDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtGSTAuditDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAuditNo = MyBase.Columns("AuditNo")
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnAccountNo = MyBase.Columns("AccountNo")
            Me.columnAccountName = MyBase.Columns("AccountName")
            Me.columnMemo = MyBase.Columns("Memo")
            Me.columnDebit = MyBase.Columns("Debit")
            Me.columnCredit = MyBase.Columns("Credit")
        End Sub

        Private Sub InitClass()
            Me.columnAuditNo = New Global.System.Data.DataColumn("AuditNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuditNo)
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnAccountNo = New Global.System.Data.DataColumn("AccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNo)
            Me.columnAccountName = New Global.System.Data.DataColumn("AccountName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountName)
            Me.columnMemo = New Global.System.Data.DataColumn("Memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo)
            Me.columnDebit = New Global.System.Data.DataColumn("Debit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDebit)
            Me.columnCredit = New Global.System.Data.DataColumn("Credit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCredit)
        End Sub

        Public Function NewdtGSTAuditRow() As dtGSTAuditRow
            Return CType(Me.NewRow, dtGSTAuditRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtGSTAuditRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtGSTAuditRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtGSTAuditRowChanged(Me, New dtGSTAuditRowChangeEvent(CType(e.Row, dtGSTAuditRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtGSTAuditRowChanging(Me, New dtGSTAuditRowChangeEvent(CType(e.Row, dtGSTAuditRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtGSTAuditRowDeleted(Me, New dtGSTAuditRowChangeEvent(CType(e.Row, dtGSTAuditRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtGSTAuditRowDeleting(Me, New dtGSTAuditRowChangeEvent(CType(e.Row, dtGSTAuditRow), e.Action))
        End Sub

        Public Sub RemovedtGSTAuditRow(ByVal row As dtGSTAuditRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intGSTAudit
            End Get
        End Property
    End Class

    Partial Public Class dtGSTAuditRow
        Inherits Global.System.Data.DataRow

        Private tabledtGSTAudit As dtGSTAuditDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtGSTAudit = CType(Me.Table, dtGSTAuditDataTable)
        End Sub

        Public Property AuditNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.AuditNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNo' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtGSTAudit.AuditNoColumn) = value
            End Set
        End Property

        Public Property Reference() As String
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.ReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reference' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtGSTAudit.ReferenceColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtGSTAudit.DescriptionColumn) = value
            End Set
        End Property

        Public Property TransactionDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.TransactionDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtGSTAudit.TransactionDateColumn) = value
            End Set
        End Property

        Public Property AccountNo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.AccountNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNo' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtGSTAudit.AccountNoColumn) = value
            End Set
        End Property

        Public Property AccountName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.AccountNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountName' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtGSTAudit.AccountNameColumn) = value
            End Set
        End Property

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.MemoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Memo' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtGSTAudit.MemoColumn) = value
            End Set
        End Property

        Public Property Debit() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.DebitColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Debit' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtGSTAudit.DebitColumn) = value
            End Set
        End Property

        Public Property Credit() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtGSTAudit.CreditColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Credit' in table 'dtGSTAudit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtGSTAudit.CreditColumn) = value
            End Set
        End Property
    End Class

    Public Class dtGSTAuditRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtGSTAuditRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtGSTAuditRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtGSTAuditRow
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

    Public Delegate Sub dtGSTAuditRowChangeEventHandler(ByVal sender As Object, ByVal e As dtGSTAuditRowChangeEvent)

    Partial Public Class dtInventoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtInventoryRow)
        Implements IAEReportTable

        Private columnAccountNumber As Global.System.Data.DataColumn
        Private columnAuditNumber As Global.System.Data.DataColumn
        Private columnTransDate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnChgQty As Global.System.Data.DataColumn
        Private columnUnitValue As Global.System.Data.DataColumn
        Private columnChgBal As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtInventory"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        Public ReadOnly Property AuditNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuditNumber
            End Get
        End Property

        Public ReadOnly Property TransDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransDate
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property ChgQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChgQty
            End Get
        End Property

        Public ReadOnly Property UnitValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitValue
            End Get
        End Property

        Public ReadOnly Property ChgBalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChgBal
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtInventoryRow
            Get
                Return CType(Me.Rows(index), dtInventoryRow)
            End Get
        End Property

        Public Event dtInventoryRowChanging As dtInventoryRowChangeEventHandler
        Public Event dtInventoryRowChanged As dtInventoryRowChangeEventHandler
        Public Event dtInventoryRowDeleting As dtInventoryRowChangeEventHandler
        Public Event dtInventoryRowDeleted As dtInventoryRowChangeEventHandler

        Public Overloads Sub AdddtInventoryRow(ByVal row As dtInventoryRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtInventoryDataTable = CType(MyBase.Clone, dtInventoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtInventoryDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnAuditNumber = MyBase.Columns("AuditNumber")
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnChgQty = MyBase.Columns("ChgQty")
            Me.columnUnitValue = MyBase.Columns("UnitValue")
            Me.columnChgBal = MyBase.Columns("ChgBal")
        End Sub

        Private Sub InitClass()
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnAuditNumber = New Global.System.Data.DataColumn("AuditNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuditNumber)
            Me.columnTransDate = New Global.System.Data.DataColumn("TransDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnChgQty = New Global.System.Data.DataColumn("ChgQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgQty)
            Me.columnUnitValue = New Global.System.Data.DataColumn("UnitValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitValue)
            Me.columnChgBal = New Global.System.Data.DataColumn("ChgBal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgBal)
        End Sub

        Public Function NewdtInventoryRow() As dtInventoryRow
            Return CType(Me.NewRow, dtInventoryRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtInventoryRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtInventoryRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtInventoryRowChanged(Me, New dtInventoryRowChangeEvent(CType(e.Row, dtInventoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtInventoryRowChanging(Me, New dtInventoryRowChangeEvent(CType(e.Row, dtInventoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtInventoryRowDeleted(Me, New dtInventoryRowChangeEvent(CType(e.Row, dtInventoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtInventoryRowDeleting(Me, New dtInventoryRowChangeEvent(CType(e.Row, dtInventoryRow), e.Action))
        End Sub

        Public Sub RemovedtInventoryRow(ByVal row As dtInventoryRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intInventory
            End Get
        End Property
    End Class

    Partial Public Class dtInventoryRow
        Inherits Global.System.Data.DataRow

        Private tabledtInventory As dtInventoryDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtInventory = CType(Me.Table, dtInventoryDataTable)
        End Sub

        Public Property AccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtInventory.AccountNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'dtInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtInventory.AccountNumberColumn) = value
            End Set
        End Property

        Public Property AuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtInventory.AuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNumber' in table 'dtInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtInventory.AuditNumberColumn) = value
            End Set
        End Property

        Public Property TransDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtInventory.TransDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'dtInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtInventory.TransDateColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtInventory.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtInventory.DescriptionColumn) = value
            End Set
        End Property

        Public Property ChgQty() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtInventory.ChgQtyColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChgQty' in table 'dtInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtInventory.ChgQtyColumn) = value
            End Set
        End Property

        Public Property UnitValue() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtInventory.UnitValueColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitValue' in table 'dtInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtInventory.UnitValueColumn) = value
            End Set
        End Property

        Public Property ChgBal() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtInventory.ChgBalColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChgBal' in table 'dtInventory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtInventory.ChgBalColumn) = value
            End Set
        End Property
    End Class

    Public Class dtInventoryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtInventoryRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtInventoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtInventoryRow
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

    Public Delegate Sub dtInventoryRowChangeEventHandler(ByVal sender As Object, ByVal e As dtInventoryRowChangeEvent)

    Partial Public Class dtInventorySummaryDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtInventorySummaryRow)
        Implements IAEReportTable

        Private columnAccountNumber As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnEndQty As Global.System.Data.DataColumn
        Private columnUnitValue As Global.System.Data.DataColumn
        Private columnEndBal As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtInventorySummary"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property EndQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndQty
            End Get
        End Property

        Public ReadOnly Property UnitValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitValue
            End Get
        End Property

        Public ReadOnly Property EndBalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndBal
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtInventorySummaryRow
            Get
                Return CType(Me.Rows(index), dtInventorySummaryRow)
            End Get
        End Property

        Public Event dtInventorySummaryRowChanging As dtInventorySummaryRowChangeEventHandler
        Public Event dtInventorySummaryRowChanged As dtInventorySummaryRowChangeEventHandler
        Public Event dtInventorySummaryRowDeleting As dtInventorySummaryRowChangeEventHandler
        Public Event dtInventorySummaryRowDeleted As dtInventorySummaryRowChangeEventHandler

        Public Overloads Sub AdddtInventorySummaryRow(ByVal row As dtInventorySummaryRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtInventorySummaryDataTable = CType(MyBase.Clone, dtInventorySummaryDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtInventorySummaryDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnEndQty = MyBase.Columns("EndQty")
            Me.columnUnitValue = MyBase.Columns("UnitValue")
            Me.columnEndBal = MyBase.Columns("EndBal")
        End Sub

        Private Sub InitClass()
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnEndQty = New Global.System.Data.DataColumn("EndQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndQty)
            Me.columnUnitValue = New Global.System.Data.DataColumn("UnitValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitValue)
            Me.columnEndBal = New Global.System.Data.DataColumn("EndBal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndBal)
        End Sub

        Public Function NewdtInventorySummaryRow() As dtInventorySummaryRow
            Return CType(Me.NewRow, dtInventorySummaryRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtInventorySummaryRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtInventorySummaryRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtInventorySummaryRowChanged(Me, New dtInventorySummaryRowChangeEvent(CType(e.Row, dtInventorySummaryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtInventorySummaryRowChanging(Me, New dtInventorySummaryRowChangeEvent(CType(e.Row, dtInventorySummaryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtInventorySummaryRowDeleted(Me, New dtInventorySummaryRowChangeEvent(CType(e.Row, dtInventorySummaryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtInventorySummaryRowDeleting(Me, New dtInventorySummaryRowChangeEvent(CType(e.Row, dtInventorySummaryRow), e.Action))
        End Sub

        Public Sub RemovedtInventorySummaryRow(ByVal row As dtInventorySummaryRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intInventorySummary
            End Get
        End Property
    End Class

    Partial Public Class dtInventorySummaryRow
        Inherits Global.System.Data.DataRow

        Private tabledtInventorySummary As dtInventorySummaryDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtInventorySummary = CType(Me.Table, dtInventorySummaryDataTable)
        End Sub

        Public Property AccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtInventorySummary.AccountNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'dtInventorySummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtInventorySummary.AccountNumberColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtInventorySummary.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtInventorySummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtInventorySummary.DescriptionColumn) = value
            End Set
        End Property

        Public Property EndQty() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtInventorySummary.EndQtyColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndQty' in table 'dtInventorySummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtInventorySummary.EndQtyColumn) = value
            End Set
        End Property

        Public Property UnitValue() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtInventorySummary.UnitValueColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitValue' in table 'dtInventorySummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtInventorySummary.UnitValueColumn) = value
            End Set
        End Property

        Public Property EndBal() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtInventorySummary.EndBalColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndBal' in table 'dtInventorySummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtInventorySummary.EndBalColumn) = value
            End Set
        End Property
    End Class

    Public Class dtInventorySummaryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtInventorySummaryRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtInventorySummaryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtInventorySummaryRow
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

    Public Delegate Sub dtInventorySummaryRowChangeEventHandler(ByVal sender As Object, ByVal e As dtInventorySummaryRowChangeEvent)

    Partial Public Class dtLoanDataTable


        Public Sub New()
            MyBase.New()
            Me.TableName = "dtLoan"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AccountDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountDescription
            End Get
        End Property

        Public ReadOnly Property LoanDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoanDate
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property AuditNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuditNumber
            End Get
        End Property

        Public ReadOnly Property OpeningBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpeningBalance
            End Get
        End Property

        Public ReadOnly Property AdditionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdditions
            End Get
        End Property

        Public ReadOnly Property PaymentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayments
            End Get
        End Property

        Public ReadOnly Property GroupSortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupSort
            End Get
        End Property

        Public ReadOnly Property BalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalance
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtLoanRow
            Get
                Return CType(Me.Rows(index), dtLoanRow)
            End Get
        End Property

        Public Event dtLoanRowChanging As dtLoanRowChangeEventHandler
        Public Event dtLoanRowChanged As dtLoanRowChangeEventHandler
        Public Event dtLoanRowDeleting As dtLoanRowChangeEventHandler
        Public Event dtLoanRowDeleted As dtLoanRowChangeEventHandler

        Public Overloads Sub AdddtLoanRow(ByVal row As dtLoanRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtLoanDataTable = CType(MyBase.Clone, dtLoanDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtLoanDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountDescription = MyBase.Columns("AccountDescription")
            Me.columnLoanDate = MyBase.Columns("LoanDate")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnAuditNumber = MyBase.Columns("AuditNumber")
            Me.columnOpeningBalance = MyBase.Columns("OpeningBalance")
            Me.columnAdditions = MyBase.Columns("Additions")
            Me.columnPayments = MyBase.Columns("Payments")
            Me.columnGroupSort = MyBase.Columns("GroupSort")
            Me.columnBalance = MyBase.Columns("Balance")
        End Sub
    End Class

    Partial Public Class dtLoanRow
        Inherits Global.System.Data.DataRow

        Private tabledtLoan As dtLoanDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtLoan = CType(Me.Table, dtLoanDataTable)
        End Sub

        Public Property AccountDescription() As String
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.AccountDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountDescription' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtLoan.AccountDescriptionColumn) = value
            End Set
        End Property

        Public Property LoanDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.LoanDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoanDate' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtLoan.LoanDateColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtLoan.DescriptionColumn) = value
            End Set
        End Property

        Public Property AuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.AuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNumber' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtLoan.AuditNumberColumn) = value
            End Set
        End Property

        Public Property OpeningBalance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.OpeningBalanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OpeningBalance' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoan.OpeningBalanceColumn) = value
            End Set
        End Property

        Public Property Additions() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.AdditionsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Additions' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoan.AdditionsColumn) = value
            End Set
        End Property

        Public Property Payments() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.PaymentsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payments' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoan.PaymentsColumn) = value
            End Set
        End Property

        Public Property GroupSort() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.GroupSortColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupSort' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtLoan.GroupSortColumn) = value
            End Set
        End Property

        Public Property Balance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoan.BalanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance' in table 'dtLoan' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoan.BalanceColumn) = value
            End Set
        End Property
    End Class

    Public Class dtLoanRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtLoanRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtLoanRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtLoanRow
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

    Public Delegate Sub dtLoanRowChangeEventHandler(ByVal sender As Object, ByVal e As dtLoanRowChangeEvent)

    Partial Public Class dtLoanSummaryDataTable



        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intLoanSummary
            End Get
        End Property
    End Class

    Partial Public Class dtLoanSummaryRow
        Inherits Global.System.Data.DataRow

        Private tabledtLoanSummary As dtLoanSummaryDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtLoanSummary = CType(Me.Table, dtLoanSummaryDataTable)
        End Sub

        Public Property AccountNumberString() As String
            Get
                Try
                    Return CType(Me(Me.tabledtLoanSummary.AccountNumberStringColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumberString' in table 'dtLoanSummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtLoanSummary.AccountNumberStringColumn) = value
            End Set
        End Property

        Public Property AccountDescription() As String
            Get
                Try
                    Return CType(Me(Me.tabledtLoanSummary.AccountDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountDescription' in table 'dtLoanSummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtLoanSummary.AccountDescriptionColumn) = value
            End Set
        End Property

        Public Property OpeningBalance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoanSummary.OpeningBalanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OpeningBalance' in table 'dtLoanSummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoanSummary.OpeningBalanceColumn) = value
            End Set
        End Property

        Public Property Additions() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoanSummary.AdditionsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Additions' in table 'dtLoanSummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoanSummary.AdditionsColumn) = value
            End Set
        End Property

        Public Property Payments() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoanSummary.PaymentsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payments' in table 'dtLoanSummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoanSummary.PaymentsColumn) = value
            End Set
        End Property

        Public Property Balance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtLoanSummary.BalanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance' in table 'dtLoanSummary' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtLoanSummary.BalanceColumn) = value
            End Set
        End Property
    End Class

    Public Class dtLoanSummaryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtLoanSummaryRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtLoanSummaryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtLoanSummaryRow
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

    Public Delegate Sub dtLoanSummaryRowChangeEventHandler(ByVal sender As Object, ByVal e As dtLoanSummaryRowChangeEvent)

    Partial Public Class dtPayrollROEDataTable


        Public Event dtPayrollROERowChanging As dtPayrollROERowChangeEventHandler
        Public Event dtPayrollROERowChanged As dtPayrollROERowChangeEventHandler
        Public Event dtPayrollROERowDeleting As dtPayrollROERowChangeEventHandler
        Public Event dtPayrollROERowDeleted As dtPayrollROERowChangeEventHandler

        Public Overloads Sub AdddtPayrollROERow(ByVal row As dtPayrollROERow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtPayrollROEDataTable = CType(MyBase.Clone, dtPayrollROEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtPayrollROEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnPayChequeID = MyBase.Columns("PayChequeID")
            Me.columnROEPeriod = MyBase.Columns("ROEPeriod")
            Me.columnROEPeriodStartDate = MyBase.Columns("ROEPeriodStartDate")
            Me.columnROEPeriodEndDate = MyBase.Columns("ROEPeriodEndDate")
            Me.columnChequeNumber = MyBase.Columns("ChequeNumber")
            Me.columnROEHoursOrEarnings = MyBase.Columns("ROEHoursOrEarnings")
        End Sub

        Private Sub InitClass()
            Me.columnPayChequeID = New Global.System.Data.DataColumn("PayChequeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayChequeID)
            Me.columnROEPeriod = New Global.System.Data.DataColumn("ROEPeriod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnROEPeriod)
            Me.columnROEPeriodStartDate = New Global.System.Data.DataColumn("ROEPeriodStartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnROEPeriodStartDate)
            Me.columnROEPeriodEndDate = New Global.System.Data.DataColumn("ROEPeriodEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnROEPeriodEndDate)
            Me.columnChequeNumber = New Global.System.Data.DataColumn("ChequeNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeNumber)
            Me.columnROEHoursOrEarnings = New Global.System.Data.DataColumn("ROEHoursOrEarnings", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnROEHoursOrEarnings)
        End Sub

        Public Function NewdtPayrollROERow() As dtPayrollROERow
            Return CType(Me.NewRow, dtPayrollROERow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtPayrollROERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtPayrollROERow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtPayrollROERowChanged(Me, New dtPayrollROERowChangeEvent(CType(e.Row, dtPayrollROERow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtPayrollROERowChanging(Me, New dtPayrollROERowChangeEvent(CType(e.Row, dtPayrollROERow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtPayrollROERowDeleted(Me, New dtPayrollROERowChangeEvent(CType(e.Row, dtPayrollROERow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtPayrollROERowDeleting(Me, New dtPayrollROERowChangeEvent(CType(e.Row, dtPayrollROERow), e.Action))
        End Sub

        Public Sub RemovedtPayrollROERow(ByVal row As dtPayrollROERow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intPayrollROE
            End Get
        End Property
    End Class

    Partial Public Class dtPayrollROERow
        Inherits Global.System.Data.DataRow

        Private tabledtPayrollROE As dtPayrollROEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPayrollROE = CType(Me.Table, dtPayrollROEDataTable)
        End Sub

        Public Property PayChequeID() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollROE.PayChequeIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayChequeID' in table 'dtPayrollROE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPayrollROE.PayChequeIDColumn) = value
            End Set
        End Property

        Public Property ROEPeriod() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollROE.ROEPeriodColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ROEPeriod' in table 'dtPayrollROE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtPayrollROE.ROEPeriodColumn) = value
            End Set
        End Property

        Public Property ROEPeriodStartDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollROE.ROEPeriodStartDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ROEPeriodStartDate' in table 'dtPayrollROE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtPayrollROE.ROEPeriodStartDateColumn) = value
            End Set
        End Property

        Public Property ROEPeriodEndDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollROE.ROEPeriodEndDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ROEPeriodEndDate' in table 'dtPayrollROE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtPayrollROE.ROEPeriodEndDateColumn) = value
            End Set
        End Property

        Public Property ChequeNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollROE.ChequeNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'dtPayrollROE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPayrollROE.ChequeNumberColumn) = value
            End Set
        End Property

        Public Property ROEHoursOrEarnings() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollROE.ROEHoursOrEarningsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ROEHoursOrEarnings' in table 'dtPayrollROE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollROE.ROEHoursOrEarningsColumn) = value
            End Set
        End Property
    End Class

    Public Class dtPayrollROERowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtPayrollROERow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtPayrollROERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtPayrollROERow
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

    Public Delegate Sub dtPayrollROERowChangeEventHandler(ByVal sender As Object, ByVal e As dtPayrollROERowChangeEvent)

    Partial Public Class dtPayrollTaxDataTable


        Public Sub New()
            MyBase.New()
            Me.TableName = "dtPayrollTax"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property EmployeeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeID
            End Get
        End Property

        Public ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property

        Public ReadOnly Property ChequeNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeNumber
            End Get
        End Property

        Public ReadOnly Property ChequeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeDate
            End Get
        End Property

        Public ReadOnly Property GrossEarningsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossEarnings
            End Get
        End Property

        Public ReadOnly Property EIEmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEIEmployee
            End Get
        End Property

        Public ReadOnly Property EIEmployerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEIEmployer
            End Get
        End Property

        Public ReadOnly Property PPIPEmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPPIPEmployee
            End Get
        End Property

        Public ReadOnly Property PPIPEmployerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPPIPEmployer
            End Get
        End Property

        Public ReadOnly Property CPPEmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPPEmployee
            End Get
        End Property

        Public ReadOnly Property CPP2EmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPP2Employee
            End Get
        End Property

        Public ReadOnly Property CPPEmployerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPPEmployer
            End Get
        End Property

        Public ReadOnly Property CPP2EmployerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPP2Employer
            End Get
        End Property

        Public ReadOnly Property QPPEmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQPPEmployee
            End Get
        End Property

        Public ReadOnly Property QPP2EmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQPP2Employee
            End Get
        End Property

        Public ReadOnly Property QPPEmployerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQPPEmployer
            End Get
        End Property

        Public ReadOnly Property QPP2EmployerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQPP2Employer
            End Get
        End Property

        Public ReadOnly Property ITXNonQuebecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITXNonQuebec
            End Get
        End Property

        Public ReadOnly Property ITXQuebecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITXQuebec
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtPayrollTaxRow
            Get
                Return CType(Me.Rows(index), dtPayrollTaxRow)
            End Get
        End Property

        Public Event dtPayrollTaxRowChanging As dtPayrollTaxRowChangeEventHandler
    End Class

    Partial Public Class dtPayrollTaxRow
        Inherits Global.System.Data.DataRow

        Private tabledtPayrollTax As dtPayrollTaxDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPayrollTax = CType(Me.Table, dtPayrollTaxDataTable)
        End Sub

        Public Property EmployeeID() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.EmployeeIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeID' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPayrollTax.EmployeeIDColumn) = value
            End Set
        End Property

        Public Property EmployeeName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.EmployeeNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeName' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPayrollTax.EmployeeNameColumn) = value
            End Set
        End Property

        Public Property ChequeNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.ChequeNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPayrollTax.ChequeNumberColumn) = value
            End Set
        End Property

        Public Property ChequeDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.ChequeDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeDate' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtPayrollTax.ChequeDateColumn) = value
            End Set
        End Property

        Public Property GrossEarnings() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.GrossEarningsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossEarnings' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.GrossEarningsColumn) = value
            End Set
        End Property

        Public Property EIEmployee() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.EIEmployeeColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EIEmployee' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.EIEmployeeColumn) = value
            End Set
        End Property

        Public Property EIEmployer() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.EIEmployerColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EIEmployer' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.EIEmployerColumn) = value
            End Set
        End Property

        Public Property PPIPEmployee() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.PPIPEmployeeColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PPIPEmployee' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.PPIPEmployeeColumn) = value
            End Set
        End Property

        Public Property PPIPEmployer() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.PPIPEmployerColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PPIPEmployer' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.PPIPEmployerColumn) = value
            End Set
        End Property

        Public Property CPPEmployee() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.CPPEmployeeColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPPEmployee' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.CPPEmployeeColumn) = value
            End Set
        End Property

        Public Property CPP2Employee() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.CPP2EmployeeColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPP2Employee' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.CPP2EmployeeColumn) = value
            End Set
        End Property

        Public Property CPPEmployer() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.CPPEmployerColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPPEmployer' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.CPPEmployerColumn) = value
            End Set
        End Property

        Public Property CPP2Employer() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.CPP2EmployerColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPP2Employer' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.CPP2EmployerColumn) = value
            End Set
        End Property

        Public Property QPPEmployee() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.QPPEmployeeColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QPPEmployee' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.QPPEmployeeColumn) = value
            End Set
        End Property

        Public Property QPP2Employee() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.QPP2EmployeeColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QPP2Employee' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.QPP2EmployeeColumn) = value
            End Set
        End Property

        Public Property QPPEmployer() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.QPPEmployerColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QPPEmployer' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.QPPEmployerColumn) = value
            End Set
        End Property

        Public Property QPP2Employer() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.QPP2EmployerColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QPP2Employer' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.QPP2EmployerColumn) = value
            End Set
        End Property

        Public Property ITXNonQuebec() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.ITXNonQuebecColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITXNonQuebec' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.ITXNonQuebecColumn) = value
            End Set
        End Property

        Public Property ITXQuebec() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPayrollTax.ITXQuebecColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITXQuebec' in table 'dtPayrollTax' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPayrollTax.ITXQuebecColumn) = value
            End Set
        End Property
    End Class

    Public Class dtPayrollTaxRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtPayrollTaxRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtPayrollTaxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtPayrollTaxRow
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

    Public Delegate Sub dtPayrollTaxRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPayrollTaxRowChangeEvent)

    Partial Public Class dtPurchasesSalesDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPurchasesSalesRow)
        Implements IAEReportTable

        Private columnAuditNumber As Global.System.Data.DataColumn
        Private columnReference As Global.System.Data.DataColumn
        Private columnAccountNumberString As Global.System.Data.DataColumn
        Private columnFullName As Global.System.Data.DataColumn
        Private columnTransactionDetailType As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnAmount As Global.System.Data.DataColumn
        Private columnQuantity As Global.System.Data.DataColumn
        Private columnQuantityLabel As Global.System.Data.DataColumn
        Private columnTransactionDate As Global.System.Data.DataColumn
        Private mblnPurchases As Boolean

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtPurchasesSales"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' The same table serves the purchases and the sales report; the flag picks the report type.
        ''' </summary>
        Public Sub New(ByVal blnPurchases As Boolean)
            MyClass.New()
            mblnPurchases = blnPurchases
        End Sub

        Public ReadOnly Property AuditNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuditNumber
            End Get
        End Property

        Public ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Public ReadOnly Property AccountNumberStringColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumberString
            End Get
        End Property

        Public ReadOnly Property FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullName
            End Get
        End Property

        Public ReadOnly Property TransactionDetailTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDetailType
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property

        Public ReadOnly Property QuantityLabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantityLabel
            End Get
        End Property

        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtPurchasesSalesRow
            Get
                Return CType(Me.Rows(index), dtPurchasesSalesRow)
            End Get
        End Property

        Public Event dtPurchasesSalesRowChanging As dtPurchasesSalesRowChangeEventHandler
        Public Event dtPurchasesSalesRowChanged As dtPurchasesSalesRowChangeEventHandler
        Public Event dtPurchasesSalesRowDeleting As dtPurchasesSalesRowChangeEventHandler
        Public Event dtPurchasesSalesRowDeleted As dtPurchasesSalesRowChangeEventHandler

        Public Overloads Sub AdddtPurchasesSalesRow(ByVal row As dtPurchasesSalesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtPurchasesSalesDataTable = CType(MyBase.Clone, dtPurchasesSalesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtPurchasesSalesDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAuditNumber = MyBase.Columns("AuditNumber")
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnAccountNumberString = MyBase.Columns("AccountNumberString")
            Me.columnFullName = MyBase.Columns("FullName")
            Me.columnTransactionDetailType = MyBase.Columns("TransactionDetailType")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnQuantityLabel = MyBase.Columns("QuantityLabel")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
        End Sub

        Private Sub InitClass()
            Me.columnAuditNumber = New Global.System.Data.DataColumn("AuditNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuditNumber)
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnAccountNumberString = New Global.System.Data.DataColumn("AccountNumberString", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumberString)
            Me.columnFullName = New Global.System.Data.DataColumn("FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullName)
            Me.columnTransactionDetailType = New Global.System.Data.DataColumn("TransactionDetailType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDetailType)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnQuantityLabel = New Global.System.Data.DataColumn("QuantityLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantityLabel)
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
        End Sub

        Public Function NewdtPurchasesSalesRow() As dtPurchasesSalesRow
            Return CType(Me.NewRow, dtPurchasesSalesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtPurchasesSalesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtPurchasesSalesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtPurchasesSalesRowChanged(Me, New dtPurchasesSalesRowChangeEvent(CType(e.Row, dtPurchasesSalesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtPurchasesSalesRowChanging(Me, New dtPurchasesSalesRowChangeEvent(CType(e.Row, dtPurchasesSalesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtPurchasesSalesRowDeleted(Me, New dtPurchasesSalesRowChangeEvent(CType(e.Row, dtPurchasesSalesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtPurchasesSalesRowDeleting(Me, New dtPurchasesSalesRowChangeEvent(CType(e.Row, dtPurchasesSalesRow), e.Action))
        End Sub

        Public Sub RemovedtPurchasesSalesRow(ByVal row As dtPurchasesSalesRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return If(mblnPurchases, utlReport.genmReportType.intPurchases, utlReport.genmReportType.intSales)
            End Get
        End Property
    End Class

    Partial Public Class dtPurchasesSalesRow
        Inherits Global.System.Data.DataRow

        Private tabledtPurchasesSales As dtPurchasesSalesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPurchasesSales = CType(Me.Table, dtPurchasesSalesDataTable)
        End Sub

        Public Property AuditNumber() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.AuditNumberColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNumber' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtPurchasesSales.AuditNumberColumn) = value
            End Set
        End Property

        Public Property Reference() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.ReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reference' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPurchasesSales.ReferenceColumn) = value
            End Set
        End Property

        Public Property AccountNumberString() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.AccountNumberStringColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumberString' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPurchasesSales.AccountNumberStringColumn) = value
            End Set
        End Property

        Public Property FullName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.FullNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPurchasesSales.FullNameColumn) = value
            End Set
        End Property

        Public Property TransactionDetailType() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.TransactionDetailTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDetailType' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPurchasesSales.TransactionDetailTypeColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPurchasesSales.DescriptionColumn) = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.AmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPurchasesSales.AmountColumn) = value
            End Set
        End Property

        Public Property Quantity() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.QuantityColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtPurchasesSales.QuantityColumn) = value
            End Set
        End Property

        Public Property QuantityLabel() As String
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.QuantityLabelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QuantityLabel' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtPurchasesSales.QuantityLabelColumn) = value
            End Set
        End Property

        Public Property TransactionDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtPurchasesSales.TransactionDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'dtPurchasesSales' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtPurchasesSales.TransactionDateColumn) = value
            End Set
        End Property
    End Class

    Public Class dtPurchasesSalesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtPurchasesSalesRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtPurchasesSalesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtPurchasesSalesRow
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

    Public Delegate Sub dtPurchasesSalesRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPurchasesSalesRowChangeEvent)

    Partial Public Class dtRetainedEarningsDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtRetainedEarningsRow)
        Implements IAEReportTable

        Private columnFiscalYear As Global.System.Data.DataColumn
        Private columnAudit As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnTransactionDate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnCurrentEarnings As Global.System.Data.DataColumn
        Private columnPersonalAdvance As Global.System.Data.DataColumn
        Private columnPersonalDrawing As Global.System.Data.DataColumn
        Private columnAmount As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtRetainedEarnings"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property FiscalYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFiscalYear
            End Get
        End Property

        Public ReadOnly Property AuditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAudit
            End Get
        End Property

        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property CurrentEarningsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentEarnings
            End Get
        End Property

        Public ReadOnly Property PersonalAdvanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPersonalAdvance
            End Get
        End Property

        Public ReadOnly Property PersonalDrawingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPersonalDrawing
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtRetainedEarningsRow
            Get
                Return CType(Me.Rows(index), dtRetainedEarningsRow)
            End Get
        End Property

        Public Event dtRetainedEarningsRowChanging As dtRetainedEarningsRowChangeEventHandler
        Public Event dtRetainedEarningsRowChanged As dtRetainedEarningsRowChangeEventHandler
        Public Event dtRetainedEarningsRowDeleting As dtRetainedEarningsRowChangeEventHandler
        Public Event dtRetainedEarningsRowDeleted As dtRetainedEarningsRowChangeEventHandler

        Public Overloads Sub AdddtRetainedEarningsRow(ByVal row As dtRetainedEarningsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtRetainedEarningsDataTable = CType(MyBase.Clone, dtRetainedEarningsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtRetainedEarningsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnFiscalYear = MyBase.Columns("FiscalYear")
            Me.columnAudit = MyBase.Columns("Audit")
            Me.columnType = MyBase.Columns("Type")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCurrentEarnings = MyBase.Columns("CurrentEarnings")
            Me.columnPersonalAdvance = MyBase.Columns("PersonalAdvance")
            Me.columnPersonalDrawing = MyBase.Columns("PersonalDrawing")
            Me.columnAmount = MyBase.Columns("Amount")
        End Sub

        Private Sub InitClass()
            Me.columnFiscalYear = New Global.System.Data.DataColumn("FiscalYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiscalYear)
            Me.columnAudit = New Global.System.Data.DataColumn("Audit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAudit)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnCurrentEarnings = New Global.System.Data.DataColumn("CurrentEarnings", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentEarnings)
            Me.columnPersonalAdvance = New Global.System.Data.DataColumn("PersonalAdvance", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPersonalAdvance)
            Me.columnPersonalDrawing = New Global.System.Data.DataColumn("PersonalDrawing", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPersonalDrawing)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
        End Sub

        Public Function NewdtRetainedEarningsRow() As dtRetainedEarningsRow
            Return CType(Me.NewRow, dtRetainedEarningsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtRetainedEarningsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtRetainedEarningsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtRetainedEarningsRowChanged(Me, New dtRetainedEarningsRowChangeEvent(CType(e.Row, dtRetainedEarningsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtRetainedEarningsRowChanging(Me, New dtRetainedEarningsRowChangeEvent(CType(e.Row, dtRetainedEarningsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtRetainedEarningsRowDeleted(Me, New dtRetainedEarningsRowChangeEvent(CType(e.Row, dtRetainedEarningsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtRetainedEarningsRowDeleting(Me, New dtRetainedEarningsRowChangeEvent(CType(e.Row, dtRetainedEarningsRow), e.Action))
        End Sub

        Public Sub RemovedtRetainedEarningsRow(ByVal row As dtRetainedEarningsRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intRetainedEarnings
            End Get
        End Property
    End Class

    Partial Public Class dtRetainedEarningsRow
        Inherits Global.System.Data.DataRow

        Private tabledtRetainedEarnings As dtRetainedEarningsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtRetainedEarnings = CType(Me.Table, dtRetainedEarningsDataTable)
        End Sub

        Public Property FiscalYear() As String
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.FiscalYearColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FiscalYear' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtRetainedEarnings.FiscalYearColumn) = value
            End Set
        End Property

        Public Property Audit() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.AuditColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Audit' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtRetainedEarnings.AuditColumn) = value
            End Set
        End Property

        Public Property Type() As String
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.TypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtRetainedEarnings.TypeColumn) = value
            End Set
        End Property

        Public Property TransactionDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.TransactionDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtRetainedEarnings.TransactionDateColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtRetainedEarnings.DescriptionColumn) = value
            End Set
        End Property

        Public Property CurrentEarnings() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.CurrentEarningsColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentEarnings' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtRetainedEarnings.CurrentEarningsColumn) = value
            End Set
        End Property

        Public Property PersonalAdvance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.PersonalAdvanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PersonalAdvance' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtRetainedEarnings.PersonalAdvanceColumn) = value
            End Set
        End Property

        Public Property PersonalDrawing() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.PersonalDrawingColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PersonalDrawing' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtRetainedEarnings.PersonalDrawingColumn) = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtRetainedEarnings.AmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'dtRetainedEarnings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtRetainedEarnings.AmountColumn) = value
            End Set
        End Property
    End Class

    Public Class dtRetainedEarningsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtRetainedEarningsRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtRetainedEarningsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtRetainedEarningsRow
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

    Public Delegate Sub dtRetainedEarningsRowChangeEventHandler(ByVal sender As Object, ByVal e As dtRetainedEarningsRowChangeEvent)

    Partial Public Class dtTransactionDataTable

        Private columnAuditNo As Global.System.Data.DataColumn
        Private columnReference As Global.System.Data.DataColumn
        Private columnTransType As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnTransactionDate As Global.System.Data.DataColumn
        Private columnDetailLineType As Global.System.Data.DataColumn
        Private columnAccountNo As Global.System.Data.DataColumn
        Private columnAccountName As Global.System.Data.DataColumn
        Private columnMemo As Global.System.Data.DataColumn
        Private columnContact As Global.System.Data.DataColumn
        Private columnQty As Global.System.Data.DataColumn
        Private columnQtyLabel As Global.System.Data.DataColumn
        Private columnDebit As Global.System.Data.DataColumn
        Private columnCredit As Global.System.Data.DataColumn
        Private columnGSTAmount As Global.System.Data.DataColumn
        Private columnPSTAmount As Global.System.Data.DataColumn
        Private columnGSTUsed As Global.System.Data.DataColumn
        Private columnPSTUsed As Global.System.Data.DataColumn
        Private columnGSTRemittanceID As Global.System.Data.DataColumn
        Private columnGSTRemittanceNo As Global.System.Data.DataColumn
        Private columnPSTRemittanceID As Global.System.Data.DataColumn
        Private columnPSTRemittanceNo As Global.System.Data.DataColumn
        Private columnInternalNote As Global.System.Data.DataColumn
        Private columnExternalNote As Global.System.Data.DataColumn
        Private columnEntryDate As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtTransaction"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property AuditNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuditNo
            End Get
        End Property

        Public ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Public ReadOnly Property TransTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransType
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        Public ReadOnly Property DetailLineTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetailLineType
            End Get
        End Property

        Public ReadOnly Property AccountNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNo
            End Get
        End Property

        Public ReadOnly Property AccountNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountName
            End Get
        End Property

        Public ReadOnly Property MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Public ReadOnly Property ContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact
            End Get
        End Property

        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property

        Public ReadOnly Property QtyLabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtyLabel
            End Get
        End Property

        Public ReadOnly Property DebitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDebit
            End Get
        End Property

        Public ReadOnly Property CreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredit
            End Get
        End Property

        Public ReadOnly Property GSTAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTAmount
            End Get
        End Property

        Public ReadOnly Property PSTAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPSTAmount
            End Get
        End Property

        Public ReadOnly Property GSTUsedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTUsed
            End Get
        End Property

        Public ReadOnly Property PSTUsedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPSTUsed
            End Get
        End Property

        Public ReadOnly Property GSTRemittanceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTRemittanceID
            End Get
        End Property

        Public ReadOnly Property GSTRemittanceNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTRemittanceNo
            End Get
        End Property

        Public ReadOnly Property PSTRemittanceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPSTRemittanceID
            End Get
        End Property

        Public ReadOnly Property PSTRemittanceNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPSTRemittanceNo
            End Get
        End Property

        Public ReadOnly Property InternalNoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInternalNote
            End Get
        End Property

        Public ReadOnly Property ExternalNoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExternalNote
            End Get
        End Property

        Public ReadOnly Property EntryDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntryDate
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtTransactionRow
            Get
                Return CType(Me.Rows(index), dtTransactionRow)
            End Get
        End Property

        Public Event dtTransactionRowChanging As dtTransactionRowChangeEventHandler
    End Class

    Partial Public Class dtTransactionRow
        Inherits Global.System.Data.DataRow

        Private tabledtTransaction As dtTransactionDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtTransaction = CType(Me.Table, dtTransactionDataTable)
        End Sub

        Public Property AuditNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.AuditNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuditNo' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledtTransaction.AuditNoColumn) = value
            End Set
        End Property

        Public Property Reference() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.ReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reference' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.ReferenceColumn) = value
            End Set
        End Property

        Public Property TransType() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.TransTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransType' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.TransTypeColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.DescriptionColumn) = value
            End Set
        End Property

        Public Property TransactionDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.TransactionDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtTransaction.TransactionDateColumn) = value
            End Set
        End Property

        Public Property DetailLineType() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.DetailLineTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DetailLineType' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.DetailLineTypeColumn) = value
            End Set
        End Property

        Public Property AccountNo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.AccountNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNo' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.AccountNoColumn) = value
            End Set
        End Property

        Public Property AccountName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.AccountNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountName' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.AccountNameColumn) = value
            End Set
        End Property

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.MemoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Memo' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.MemoColumn) = value
            End Set
        End Property

        Public Property Contact() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.ContactColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.ContactColumn) = value
            End Set
        End Property

        Public Property Qty() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.QtyColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtTransaction.QtyColumn) = value
            End Set
        End Property

        Public Property QtyLabel() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.QtyLabelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QtyLabel' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.QtyLabelColumn) = value
            End Set
        End Property

        Public Property Debit() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.DebitColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Debit' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtTransaction.DebitColumn) = value
            End Set
        End Property

        Public Property Credit() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.CreditColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Credit' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtTransaction.CreditColumn) = value
            End Set
        End Property

        Public Property GSTAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.GSTAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSTAmount' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtTransaction.GSTAmountColumn) = value
            End Set
        End Property

        Public Property PSTAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.PSTAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PSTAmount' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtTransaction.PSTAmountColumn) = value
            End Set
        End Property

        Public Property GSTUsed() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.GSTUsedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSTUsed' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.GSTUsedColumn) = value
            End Set
        End Property

        Public Property PSTUsed() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.PSTUsedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PSTUsed' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.PSTUsedColumn) = value
            End Set
        End Property

        Public Property GSTRemittanceID() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.GSTRemittanceIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSTRemittanceID' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.GSTRemittanceIDColumn) = value
            End Set
        End Property

        Public Property GSTRemittanceNo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.GSTRemittanceNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GSTRemittanceNo' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.GSTRemittanceNoColumn) = value
            End Set
        End Property

        Public Property PSTRemittanceID() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.PSTRemittanceIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PSTRemittanceID' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.PSTRemittanceIDColumn) = value
            End Set
        End Property

        Public Property PSTRemittanceNo() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.PSTRemittanceNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PSTRemittanceNo' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.PSTRemittanceNoColumn) = value
            End Set
        End Property

        Public Property InternalNote() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.InternalNoteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InternalNote' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.InternalNoteColumn) = value
            End Set
        End Property

        Public Property ExternalNote() As String
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.ExternalNoteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExternalNote' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtTransaction.ExternalNoteColumn) = value
            End Set
        End Property

        Public Property EntryDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtTransaction.EntryDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EntryDate' in table 'dtTransaction' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtTransaction.EntryDateColumn) = value
            End Set
        End Property
    End Class

    Public Class dtTransactionRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtTransactionRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtTransactionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtTransactionRow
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

    Public Delegate Sub dtTransactionRowChangeEventHandler(ByVal sender As Object, ByVal e As dtTransactionRowChangeEvent)

    Partial Public Class dtWCBRemitDataTable


        Public ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property

        Public ReadOnly Property ChequeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeDate
            End Get
        End Property

        Public ReadOnly Property ChequeNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeNumber
            End Get
        End Property

        Public ReadOnly Property GrossPayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossPay
            End Get
        End Property

        Public ReadOnly Property WCBEligibleWagesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWCBEligibleWages
            End Get
        End Property

        Public ReadOnly Property WCBRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWCBRate
            End Get
        End Property

        Public ReadOnly Property WCBAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWCBAmount
            End Get
        End Property

        Public ReadOnly Property WCBYTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWCBYTD
            End Get
        End Property

        Public ReadOnly Property WCBMaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWCBMax
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As dtWCBRemitRow
            Get
                Return CType(Me.Rows(index), dtWCBRemitRow)
            End Get
        End Property

        Public Event dtWCBRemitRowChanging As dtWCBRemitRowChangeEventHandler
        Public Event dtWCBRemitRowChanged As dtWCBRemitRowChangeEventHandler
        Public Event dtWCBRemitRowDeleting As dtWCBRemitRowChangeEventHandler
        Public Event dtWCBRemitRowDeleted As dtWCBRemitRowChangeEventHandler

        Public Overloads Sub AdddtWCBRemitRow(ByVal row As dtWCBRemitRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtWCBRemitDataTable = CType(MyBase.Clone, dtWCBRemitDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtWCBRemitDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnChequeDate = MyBase.Columns("ChequeDate")
            Me.columnChequeNumber = MyBase.Columns("ChequeNumber")
            Me.columnGrossPay = MyBase.Columns("GrossPay")
            Me.columnWCBEligibleWages = MyBase.Columns("WCBEligibleWages")
            Me.columnWCBRate = MyBase.Columns("WCBRate")
            Me.columnWCBAmount = MyBase.Columns("WCBAmount")
            Me.columnWCBYTD = MyBase.Columns("WCBYTD")
            Me.columnWCBMax = MyBase.Columns("WCBMax")
        End Sub

        Private Sub InitClass()
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnChequeDate = New Global.System.Data.DataColumn("ChequeDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeDate)
            Me.columnChequeNumber = New Global.System.Data.DataColumn("ChequeNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeNumber)
            Me.columnGrossPay = New Global.System.Data.DataColumn("GrossPay", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossPay)
            Me.columnWCBEligibleWages = New Global.System.Data.DataColumn("WCBEligibleWages", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWCBEligibleWages)
            Me.columnWCBRate = New Global.System.Data.DataColumn("WCBRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWCBRate)
            Me.columnWCBAmount = New Global.System.Data.DataColumn("WCBAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWCBAmount)
            Me.columnWCBYTD = New Global.System.Data.DataColumn("WCBYTD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWCBYTD)
            Me.columnWCBMax = New Global.System.Data.DataColumn("WCBMax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWCBMax)
        End Sub

        Public Function NewdtWCBRemitRow() As dtWCBRemitRow
            Return CType(Me.NewRow, dtWCBRemitRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtWCBRemitRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtWCBRemitRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtWCBRemitRowChanged(Me, New dtWCBRemitRowChangeEvent(CType(e.Row, dtWCBRemitRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtWCBRemitRowChanging(Me, New dtWCBRemitRowChangeEvent(CType(e.Row, dtWCBRemitRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtWCBRemitRowDeleted(Me, New dtWCBRemitRowChangeEvent(CType(e.Row, dtWCBRemitRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtWCBRemitRowDeleting(Me, New dtWCBRemitRowChangeEvent(CType(e.Row, dtWCBRemitRow), e.Action))
        End Sub

        Public Sub RemovedtWCBRemitRow(ByVal row As dtWCBRemitRow)
            Me.Rows.Remove(row)
        End Sub

        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intPayrollWCBRemit
            End Get
        End Property
    End Class

    Partial Public Class dtWCBRemitRow
        Inherits Global.System.Data.DataRow

        Private tabledtWCBRemit As dtWCBRemitDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtWCBRemit = CType(Me.Table, dtWCBRemitDataTable)
        End Sub

        Public Property EmployeeName() As String
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.EmployeeNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeName' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtWCBRemit.EmployeeNameColumn) = value
            End Set
        End Property

        Public Property ChequeDate() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.ChequeDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeDate' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtWCBRemit.ChequeDateColumn) = value
            End Set
        End Property

        Public Property ChequeNumber() As String
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.ChequeNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtWCBRemit.ChequeNumberColumn) = value
            End Set
        End Property

        Public Property GrossPay() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.GrossPayColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossPay' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtWCBRemit.GrossPayColumn) = value
            End Set
        End Property

        Public Property WCBEligibleWages() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.WCBEligibleWagesColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WCBEligibleWages' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtWCBRemit.WCBEligibleWagesColumn) = value
            End Set
        End Property

        Public Property WCBRate() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.WCBRateColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WCBRate' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtWCBRemit.WCBRateColumn) = value
            End Set
        End Property

        Public Property WCBAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.WCBAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WCBAmount' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtWCBRemit.WCBAmountColumn) = value
            End Set
        End Property

        Public Property WCBYTD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.WCBYTDColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WCBYTD' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtWCBRemit.WCBYTDColumn) = value
            End Set
        End Property

        Public Property WCBMax() As Decimal
            Get
                Try
                    Return CType(Me(Me.tabledtWCBRemit.WCBMaxColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WCBMax' in table 'dtWCBRemit' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtWCBRemit.WCBMaxColumn) = value
            End Set
        End Property
    End Class

    Public Class dtWCBRemitRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dtWCBRemitRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dtWCBRemitRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtWCBRemitRow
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

    Public Delegate Sub dtWCBRemitRowChangeEventHandler(ByVal sender As Object, ByVal e As dtWCBRemitRowChangeEvent)
End Class
