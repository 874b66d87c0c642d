' Defines two typed tables of the dsReports DataSet that hold loan report data: a detail table
' whose InitClass creates nine columns and a summary table whose InitClass creates six. Each table
' keeps its columns in private fields that its column properties return, and InitVars rebinds
' those fields by column name after Clone or deserialization. Row creation goes through
' NewRowFromBuilder, so each row is a typed row; the row-event overrides rely on this to cast and
' re-raise each change as a typed event. The detail table also sets captions and display styles
' once initialization ends, builds its XML schema for serialization, and reports its report kind
' through IAEReportTable.
Option Explicit On
Option Strict On
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Serialization
Imports MELRAREN.Reports
Partial Friend Class dsReports
    Inherits System.Data.DataSet
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class dtLoanDataTable
        Inherits System.Data.TypedTableBase(Of dtLoanRow)
        Implements dsReports.IAEReportTable
        ''' <summary>
        ''' These fields are assigned in InitClass and read back through the column properties, for
        ''' example by EndInit when it sets captions and styles, so they must be filled before
        ''' EndInit runs.
        ''' </summary>
        Private columnAccountDescription As System.Data.DataColumn
        Private columnLoanDate As System.Data.DataColumn
        Private columnDescription As System.Data.DataColumn
        Private columnAuditNumber As System.Data.DataColumn
        Private columnOpeningBalance As System.Data.DataColumn
        Private columnAdditions As System.Data.DataColumn
        Private columnPayments As System.Data.DataColumn
        Private columnGroupSort As System.Data.DataColumn
        Private columnBalance As System.Data.DataColumn
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Private Sub InitClass()
            ' Columns are added in a fixed order, and that order sets each column's position in
            ' ItemArray. MappingType.Element makes each value serialize as a child XML element of
            ' its row.
            Me.columnAccountDescription = New System.Data.DataColumn("AccountDescription", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountDescription)
            Me.columnLoanDate = New System.Data.DataColumn("LoanDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoanDate)
            Me.columnDescription = New System.Data.DataColumn("Description", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnAuditNumber = New System.Data.DataColumn("AuditNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuditNumber)
            Me.columnOpeningBalance = New System.Data.DataColumn("OpeningBalance", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpeningBalance)
            Me.columnAdditions = New System.Data.DataColumn("Additions", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdditions)
            Me.columnPayments = New System.Data.DataColumn("Payments", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayments)
            Me.columnGroupSort = New System.Data.DataColumn("GroupSort", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupSort)
            Me.columnBalance = New System.Data.DataColumn("Balance", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalance)
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function NewdtLoanRow() As dtLoanRow
            ' The cast succeeds because NewRow builds the row through NewRowFromBuilder below. The
            ' returned row is detached and only joins the table once it is added to Rows.
            Return CType(Me.NewRow, dtLoanRow)
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' This override makes each row in the table a dtLoanRow, which the casts in
            ' NewdtLoanRow and in the row-event overrides depend on.
            Return New dtLoanRow(builder)
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function GetRowType() As System.Type
            ' Tells the base table which row class it holds, matching the rows that
            ' NewRowFromBuilder builds.
            Return GetType(dtLoanRow)
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so plain RowChanged subscribers hear of the change
            ' before the typed dtLoanRowChanged event does.
            MyBase.OnRowChanged(e)
            RaiseEvent dtLoanRowChanged(Me, New dtLoanRowChangeEvent(CType(e.Row, dtLoanRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Changing is raised before the change is committed, so a handler of either the base
            ' event or the typed event can throw to cancel it.
            RaiseEvent dtLoanRowChanging(Me, New dtLoanRowChangeEvent(CType(e.Row, dtLoanRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' By this point the row's state is Deleted and reading its current values throws, so
            ' handlers should use e.Row only for identity or original values.
            RaiseEvent dtLoanRowDeleted(Me, New dtLoanRowChangeEvent(CType(e.Row, dtLoanRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Deleting is raised before the row becomes Deleted, so the row's current values can
            ' still be read here.
            RaiseEvent dtLoanRowDeleting(Me, New dtLoanRowChangeEvent(CType(e.Row, dtLoanRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub RemovedtLoanRow(ByVal row As dtLoanRow)
            ' Rows.Remove deletes and accepts in one step, so the row leaves the table outright
            ' and no pending delete remains for RejectChanges to restore.
            Me.Rows.Remove(row)
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            ' Builds the complex type that XmlSerializer uses for this table: a sequence of open
            ' XML Schema content followed by one diffgram element, plus fixed attributes naming
            ' the dataset namespace and the table class. It also makes sure xs holds the dataset
            ' schema exactly once.
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dataset is created here only to read its Namespace and its serializable
            ' schema.
            Dim ds As dsReports = New dsReports()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' A MaxOccurs of Decimal.MaxValue is how the schema object model writes maxOccurs as
            ' unbounded, so any number of schema elements may come before the diffgram.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram part must appear once: MinOccurs is 1 and MaxOccurs is left at its
            ' default of 1.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed value ties this table type to the namespace of the dsReports dataset.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtLoanDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The dataset schema is added to xs only if no schema with identical written text is
            ' already registered under its target namespace. If the namespace is absent
            ' altogether, the comparison is skipped and the schema is added at the end.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    ' Each candidate schema under the same target namespace is compared in turn
                    ' against the bytes of the dataset schema held in s1.
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        ' s2 is emptied before each write, so it holds only the current
                        ' candidate's bytes and not the leftovers of an earlier one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Lengths are compared first as a cheap filter. For example, a 1200-byte
                        ' dataset schema against a 1180-byte candidate rules the candidate out
                        ' without reading a single byte.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Both streams advance one byte per test, and the loop stops at the
                            ' first mismatch or at the end of s1. Because the lengths are equal,
                            ' reaching the end of s1 means every byte matched.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                ' An identical schema is already registered, so the type is
                                ' returned without adding a duplicate.
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Both streams are closed on every exit, including the early return from
                    ' inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' This is reached when no identical copy was found, either because the namespace was
            ' new or because every candidate differed.
            xs.Add(dsSchema)
            Return type
        End Function
        ''' <summary>
        ''' Dresses the columns for display once table initialization ends. It reads each column
        ''' through its property, so it must run after InitClass has assigned the fields.
        ''' </summary>
        Public Overrides Sub EndInit()
            ' The base EndInit completes the table's own initialization before any caption or
            ' style is changed.
            MyBase.EndInit()

            ' Each caption comes from utlMsg.GetString by a numeric id with three empty extra
            ' arguments, so changing a heading means changing the id passed here.
            AccountDescriptionColumn.Caption = utlMsg.GetString(1540357285, "", "", "")
            LoanDateColumn.Caption = utlMsg.GetString(1482860233, "", "", "")
            DescriptionColumn.Caption = utlMsg.GetString(-1203825117, "", "", "")
            AuditNumberColumn.Caption = utlMsg.GetString(1140887283, "", "", "")
            OpeningBalanceColumn.Caption = utlMsg.GetString(100616803, "", "", "")
            AdditionsColumn.Caption = utlMsg.GetString(-1056965098, "", "", "")
            PaymentsColumn.Caption = utlMsg.GetString(-813660258, "", "", "")
            ' GroupSort and Balance get empty captions, so they carry no heading text of their
            ' own.
            GroupSortColumn.Caption = String.Empty
            BalanceColumn.Caption = String.Empty

            ' LoanDate gets a date style, the four money columns get a currency style and
            ' GroupSort gets an integer style. AccountDescription, Description and AuditNumber get
            ' no style here.
            LoanDateColumn.SetStyle(agxXtraGridRptView.enmStyle.iDate)
            OpeningBalanceColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            AdditionsColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            PaymentsColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            GroupSortColumn.SetStyle(agxXtraGridRptView.enmStyle.iInteger)
            BalanceColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        End Sub
        ''' <summary>
        ''' Returns the type of report associated with this table
        ''' </summary>
        ''' <returns>utlReport.genmReportType.intLoan</returns>
        ''' <remarks>Returns the type of report associated with this table</remarks>
        Public ReadOnly Property ReportType As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                ' Code that holds the table only as IAEReportTable reads this to learn its report
                ' kind. The value is the same for every instance.
                Return utlReport.genmReportType.intLoan
            End Get
        End Property
    End Class
    <Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class dtLoanSummaryDataTable
        Inherits System.Data.TypedTableBase(Of dtLoanSummaryRow)
        Implements dsReports.IAEReportTable
        ''' <summary>
        ''' These fields back the six column properties. InitClass fills them on construction, and
        ''' InitVars refills them by name after Clone or deserialization.
        ''' </summary>
        Private columnAccountNumberString As System.Data.DataColumn
        Private columnAccountDescription As System.Data.DataColumn
        Private columnOpeningBalance As System.Data.DataColumn
        Private columnAdditions As System.Data.DataColumn
        Private columnPayments As System.Data.DataColumn
        Private columnBalance As System.Data.DataColumn
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub New()
            ' The table name is set first, and the columns are created between BeginInit and
            ' EndInit, so initialization completes once with all six columns in place.
            MyBase.New()
            Me.TableName = "dtLoanSummary"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Friend Sub New(ByVal table As System.Data.DataTable)
            ' Copies table-level settings from another table. That table must belong to a DataSet,
            ' because its DataSet's properties are read for comparison.
            MyBase.New()
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only where the source table differs
            ' from its DataSet, so values it merely inherited stay unset here. For example, a
            ' case-insensitive table in a case-insensitive DataSet leaves CaseSensitive untouched.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names rather than as objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            ' The base restores columns and rows from the serialized data. InitVars then binds the
            ' private fields to those restored columns by name; InitClass is not called because
            ' the columns already exist.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property AccountNumberStringColumn() As System.Data.DataColumn
            Get
                Return Me.columnAccountNumberString
            End Get
        End Property
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property AccountDescriptionColumn() As System.Data.DataColumn
            Get
                Return Me.columnAccountDescription
            End Get
        End Property
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property OpeningBalanceColumn() As System.Data.DataColumn
            Get
                Return Me.columnOpeningBalance
            End Get
        End Property
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property AdditionsColumn() As System.Data.DataColumn
            Get
                Return Me.columnAdditions
            End Get
        End Property
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property PaymentsColumn() As System.Data.DataColumn
            Get
                Return Me.columnPayments
            End Get
        End Property
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property BalanceColumn() As System.Data.DataColumn
            Get
                Return Me.columnBalance
            End Get
        End Property
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' The count includes rows in any state, including those marked Deleted but not yet
                ' accepted.
                Return Me.Rows.Count
            End Get
        End Property
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As dtLoanSummaryRow
            Get
                ' This delegates to Rows, so an index outside 0 to Count - 1 throws
                ' IndexOutOfRangeException. The cast holds because each row is built as a
                ' dtLoanSummaryRow.
                Return CType(Me.Rows(index), dtLoanSummaryRow)
            End Get
        End Property
        ''' <summary>
        ''' These typed events are raised by the row-event overrides below, each after the matching
        ''' base event.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event dtLoanSummaryRowChanging As dtLoanSummaryRowChangeEventHandler
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event dtLoanSummaryRowChanged As dtLoanSummaryRowChangeEventHandler
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event dtLoanSummaryRowDeleting As dtLoanSummaryRowChangeEventHandler
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event dtLoanSummaryRowDeleted As dtLoanSummaryRowChangeEventHandler
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Overloads Sub AdddtLoanSummaryRow(ByVal row As dtLoanSummaryRow)
            ' The row must be detached and come from this table, for example from
            ' NewdtLoanSummaryRow. Rows.Add rejects a row that already belongs to a table.
            Me.Rows.Add(row)
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Overloads Function AdddtLoanSummaryRow(ByVal AccountNumberString As String, ByVal AccountDescription As String, ByVal OpeningBalance As Decimal, ByVal Additions As Decimal, ByVal Payments As Decimal, ByVal Balance As Decimal) As dtLoanSummaryRow
            ' Values are assigned through ItemArray, so their order must match the order InitClass
            ' adds the columns: AccountNumberString at 0, AccountDescription 1, OpeningBalance 2,
            ' Additions 3, Payments 4, Balance 5. Reordering one list without the other puts
            ' values in the wrong columns or fails type conversion.
            Dim rowdtLoanSummaryRow As dtLoanSummaryRow = CType(Me.NewRow, dtLoanSummaryRow)
            Dim columnValuesArray() As Object = New Object() {AccountNumberString, AccountDescription, OpeningBalance, Additions, Payments, Balance}
            rowdtLoanSummaryRow.ItemArray = columnValuesArray
            ' The row is added only after all its values are set, so the Add row events see a
            ' complete row.
            Me.Rows.Add(rowdtLoanSummaryRow)
            Return rowdtLoanSummaryRow
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Overrides Function Clone() As System.Data.DataTable
            ' The base Clone copies the schema into a new instance made by CreateInstance.
            ' InitVars then points the clone's fields at the clone's own columns, found by name.
            Dim cln As dtLoanSummaryDataTable = CType(MyBase.Clone, dtLoanSummaryDataTable)
            cln.InitVars()
            Return cln
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Lets base operations such as Clone produce a dtLoanSummaryDataTable rather than a
            ' plain DataTable.
            Return New dtLoanSummaryDataTable()
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Friend Sub InitVars()
            ' Each lookup is by column name and yields Nothing when no such column exists, so a
            ' renamed column leaves its property returning Nothing.
            Me.columnAccountNumberString = MyBase.Columns("AccountNumberString")
            Me.columnAccountDescription = MyBase.Columns("AccountDescription")
            Me.columnOpeningBalance = MyBase.Columns("OpeningBalance")
            Me.columnAdditions = MyBase.Columns("Additions")
            Me.columnPayments = MyBase.Columns("Payments")
            Me.columnBalance = MyBase.Columns("Balance")
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Private Sub InitClass()
            ' This column order fixes the ItemArray positions that the value-taking
            ' AdddtLoanSummaryRow overload depends on.
            Me.columnAccountNumberString = New System.Data.DataColumn("AccountNumberString", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumberString)
            Me.columnAccountDescription = New System.Data.DataColumn("AccountDescription", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountDescription)
            Me.columnOpeningBalance = New System.Data.DataColumn("OpeningBalance", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpeningBalance)
            Me.columnAdditions = New System.Data.DataColumn("Additions", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdditions)
            Me.columnPayments = New System.Data.DataColumn("Payments", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayments)
            Me.columnBalance = New System.Data.DataColumn("Balance", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalance)
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function NewdtLoanSummaryRow() As dtLoanSummaryRow
            ' The cast succeeds because NewRow builds the row through NewRowFromBuilder. The row
            ' stays detached until it is added.
            Return CType(Me.NewRow, dtLoanSummaryRow)
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' This override makes each row a dtLoanSummaryRow, which the casts in Item,
            ' NewdtLoanSummaryRow and the event overrides rely on.
            Return New dtLoanSummaryRow(builder)
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function GetRowType() As System.Type
            ' Tells the base table which row class it holds, matching the rows that
            ' NewRowFromBuilder builds.
            Return GetType(dtLoanSummaryRow)
        End Function
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The base RowChanged subscribers are notified before the typed
            ' dtLoanSummaryRowChanged event.
            RaiseEvent dtLoanSummaryRowChanged(Me, New dtLoanSummaryRowChangeEvent(CType(e.Row, dtLoanSummaryRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Raised before the change is committed, so a handler can throw to cancel it.
            RaiseEvent dtLoanSummaryRowChanging(Me, New dtLoanSummaryRowChangeEvent(CType(e.Row, dtLoanSummaryRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' The row is already Deleted here, so its current values can no longer be read.
            RaiseEvent dtLoanSummaryRowDeleted(Me, New dtLoanSummaryRowChangeEvent(CType(e.Row, dtLoanSummaryRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' The row's current values are still readable, because its state has not yet become
            ' Deleted.
            RaiseEvent dtLoanSummaryRowDeleting(Me, New dtLoanSummaryRowChangeEvent(CType(e.Row, dtLoanSummaryRow), e.Action))
        End Sub
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub RemovedtLoanSummaryRow(ByVal row As dtLoanSummaryRow)
            ' The row is deleted and accepted at once, leaving no pending delete that
            ' RejectChanges could restore.
            Me.Rows.Remove(row)
        End Sub
    End Class
End Class
