' Defines two typed DataTables nested in the dsReports dataset: a three-column cash flow table
' with current and last-year amounts, and a twelve-column drill-down table of per-transaction
' detail such as date, account, quantity and amount. Each table creates its columns in InitClass,
' rebinds its private column fields by name in InitVars after cloning or deserialization, and
' returns its own typed row class from NewRowFromBuilder so CType casts on NewRow succeed. Both
' implement IAEReportTable. The cash flow table picks its report type from a quarterly flag fixed
' at construction and sets captions and display styles once initialization ends.
Option Explicit On
Option Strict On

Imports MELRAREN.Reports.DataColumnExtensions

Partial Class dsReports
    Inherits DataSet

    Partial Class dtCashFlowDataTable
        Inherits TypedTableBase(Of dtCashFlowRow)
        Implements IAEReportTable

        ''' <summary>
        ''' Cached column references let typed accessors skip name lookups. InitVars must refresh
        ''' them whenever the Columns collection is rebuilt, or they keep pointing at another
        ''' table's columns.
        ''' </summary>
        Private columnDescription As DataColumn
        Private columnTotal As DataColumn
        Private columnLastYear As DataColumn

        ''' <summary>
        ''' Set only by the New(Boolean) constructor. It defaults to False, so a table built any
        ''' other way reports the annual report type.
        ''' </summary>
        Private mblnQuarterly As Boolean

        ''' <summary>
        ''' Binds the fields to columns that already exist, looking each one up by name instead of
        ''' creating it. A name that is not present leaves its field Nothing, because the string
        ''' indexer of DataColumnCollection returns Nothing for an unknown name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnLastYear = MyBase.Columns("LastYear")
        End Sub

        ''' <summary>
        ''' The order columns are added in fixes their positions, and ItemArray assignments depend
        ''' on those positions: Description is 0, Total is 1 and LastYear is 2.
        ''' </summary>
        Private Sub InitClass()
            Me.columnDescription = New DataColumn("Description", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDescription)
            Me.columnTotal = New DataColumn("Total", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTotal)
            Me.columnLastYear = New DataColumn("LastYear", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLastYear)
        End Sub

        ''' <summary>
        ''' NewRow routes through NewRowFromBuilder, so the cast always succeeds. The returned row
        ''' is detached until it is added to Rows.
        ''' </summary>
        Public Function NewdtCashFlowRow() As dtCashFlowRow
            Return CType(Me.NewRow, dtCashFlowRow)
        End Function

        ''' <summary>
        ''' Makes every row this table creates, including rows loaded from data, an instance of the
        ''' typed row class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New dtCashFlowRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row class to use when it creates row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(dtCashFlowRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so the standard RowChanged event fires before the typed
        ''' event. The typed event carries the same row, cast, and the same action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtCashFlowRowChanged(Me, New dtCashFlowRowChangeEvent(CType(e.Row, dtCashFlowRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtCashFlowRowChanging(Me, New dtCashFlowRowChangeEvent(CType(e.Row, dtCashFlowRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is marked deleted, so handlers can no longer read its current
        ''' values. The Deleting event below fires while they are still readable.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtCashFlowRowDeleted(Me, New dtCashFlowRowChangeEvent(CType(e.Row, dtCashFlowRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtCashFlowRowDeleting(Me, New dtCashFlowRowChangeEvent(CType(e.Row, dtCashFlowRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove detaches the row completely instead of marking it Deleted, so no deletion is
        ''' recorded for it in pending changes.
        ''' </summary>
        Public Sub RemovedtCashFlowRow(ByVal row As dtCashFlowRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Schema provider named by the XmlSchemaProvider attribute. It builds a complex type that
        ''' allows any number of XML Schema elements followed by exactly one diffgram element, and
        ''' pins the dataset namespace and the table type name as fixed attributes. It then makes
        ''' sure the dataset's own schema is present in xs, adding it at most once.
        ''' </summary>
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim complexType As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset is created only to read its Namespace and its serializable
            ' schema.
            Dim ds As dsReports = New dsReports()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs keeps its default of 1, so exactly one diffgram element is required.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            complexType.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtCashFlowDataTable"
            complexType.Attributes.Add(attribute2)
            complexType.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable()
            ' A schema set can hold several schemas under one target namespace. Each one is
            ' therefore serialized and compared byte for byte with this dataset's schema, and a
            ' match skips the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try
                    dsSchema.Write(s1)
                    Dim schemas As IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator()
                    Do While schemas.MoveNext()
                        Dim schema As System.Xml.Schema.XmlSchema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        ' Truncates s2 before each candidate so bytes left over from a longer
                        ' previous schema cannot affect the length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch rules a candidate out without reading any bytes. For
                        ' example, a 2000-byte candidate against a 1990-byte schema is skipped at
                        ' once.
                        If s1.Length = s2.Length Then
                            s1.Position = 0
                            s2.Position = 0
                            ' Stops at the first differing byte or at the end of s1. Reaching the
                            ' end means every byte matched, and the type is returned without
                            ' adding a duplicate.
                            Do While s1.Position <> s1.Length AndAlso s1.ReadByte() = s2.ReadByte()
                            Loop
                            If s1.Position = s1.Length Then
                                Return complexType
                            End If
                        End If
                    Loop
                Finally
                    ' Runs on the early return as well as after the loop, so both streams are
                    ' closed on every path.
                    If s1 IsNot Nothing Then
                        s1.Close()
                    End If
                    If s2 IsNot Nothing Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when xs has no schema for the target namespace or none matched byte for
            ' byte.
            xs.Add(dsSchema)
            Return complexType
        End Function

        ''' <summary>
        ''' Captions are applied after the base EndInit completes. Each caption comes from
        ''' utlMsg.GetString with a fixed numeric id and three empty arguments.
        ''' </summary>
        Public Overrides Sub EndInit()
            MyBase.EndInit()

            DescriptionColumn.Caption = utlMsg.GetString(-1203825117, "", "", "")
            TotalColumn.Caption = utlMsg.GetString(2024179940, "", "", "")
            LastYearColumn.Caption = utlMsg.GetString(1898664986, "", "", "")

            ' Only the two amount columns get the iCurrencyBlankZero style, and Description keeps
            ' its default.
            TotalColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            LastYearColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)

        End Sub

        ''' <summary>
        ''' Chosen per instance: a table built with New(True) reports intCashFlowQuarter, while
        ''' New(False) or the parameterless constructor reports intCashFlow.
        ''' </summary>
        Public ReadOnly Property ReportType As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                If mblnQuarterly Then
                    Return utlReport.genmReportType.intCashFlowQuarter
                End If
                Return utlReport.genmReportType.intCashFlow
            End Get
        End Property

        ''' <summary>
        ''' MyClass.New runs this class's own parameterless constructor first. The flag is stored
        ''' only after that constructor returns, so anything that reads ReportType during it sees
        ''' the annual type.
        ''' </summary>
        Public Sub New(blnQuarterly As Boolean)
            MyClass.New()
            mblnQuarterly = blnQuarterly
        End Sub
    End Class

    <System.Serializable(), System.Xml.Serialization.XmlSchemaProvider("GetTypedTableSchema")>
    Partial Class dtCAISDrillDownInvDataTable
        Inherits TypedTableBase(Of dtCAISDrillDownInvRow)
        Implements IAEReportTable

        ''' <summary>
        ''' Field order mirrors the column order in InitClass. InitVars must rebind each field after
        ''' a clone or deserialization.
        ''' </summary>
        Private columnGrade As DataColumn
        Private columnTransTypeText As DataColumn
        Private columnAuditNumber As DataColumn
        Private columnTransDate As DataColumn
        Private columnTransTypeAbbrev As DataColumn
        Private columnDescription As DataColumn
        Private columnAccountNumberString As DataColumn
        Private columnAccountName As DataColumn
        Private columnQuantity As DataColumn
        Private columnAmount As DataColumn
        Private columnAgriStabilityCommodityID As DataColumn
        Private columnTransType As DataColumn

        ''' <summary>
        ''' Typed counterparts of the base row events. They give handlers the row already cast to
        ''' dtCAISDrillDownInvRow.
        ''' </summary>
        Public Event dtCAISDrillDownInvRowChanging As dtCAISDrillDownInvRowChangeEventHandler
        Public Event dtCAISDrillDownInvRowChanged As dtCAISDrillDownInvRowChangeEventHandler
        Public Event dtCAISDrillDownInvRowDeleting As dtCAISDrillDownInvRowChangeEventHandler
        Public Event dtCAISDrillDownInvRowDeleted As dtCAISDrillDownInvRowChangeEventHandler

        ''' <summary>
        ''' BeginInit and EndInit bracket column creation. TableName is set first so the table
        ''' already has its name while the columns are added.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "dtCAISDrillDownInv"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies settings from an untyped table without creating any columns. CaseSensitive,
        ''' Locale and Namespace are copied only when they differ from the owning dataset's values,
        ''' so matching values keep being inherited. The table must belong to a DataSet, because a
        ''' detached table makes these comparisons throw.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by name, so two distinct CultureInfo objects for the same
            ' culture count as equal and nothing is copied.
            If table.Locale.ToString() <> table.DataSet.Locale.ToString() Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' Deserialization restores the columns from info through the base constructor. InitVars
        ''' then binds the fields to them instead of InitClass creating new ones.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' The column accessors return the cached fields, which are Nothing until InitClass or
        ''' InitVars has run.
        ''' </summary>
        Public ReadOnly Property GradeColumn() As DataColumn
            Get
                Return Me.columnGrade
            End Get
        End Property

        Public ReadOnly Property TransTypeTextColumn() As DataColumn
            Get
                Return Me.columnTransTypeText
            End Get
        End Property

        Public ReadOnly Property AuditNumberColumn() As DataColumn
            Get
                Return Me.columnAuditNumber
            End Get
        End Property

        Public ReadOnly Property TransDateColumn() As DataColumn
            Get
                Return Me.columnTransDate
            End Get
        End Property

        Public ReadOnly Property TransTypeAbbrevColumn() As DataColumn
            Get
                Return Me.columnTransTypeAbbrev
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property AccountNumberStringColumn() As DataColumn
            Get
                Return Me.columnAccountNumberString
            End Get
        End Property

        Public ReadOnly Property AccountNameColumn() As DataColumn
            Get
                Return Me.columnAccountName
            End Get
        End Property

        Public ReadOnly Property QuantityColumn() As DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property

        Public ReadOnly Property AmountColumn() As DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        Public ReadOnly Property AgriStabilityCommodityIDColumn() As DataColumn
            Get
                Return Me.columnAgriStabilityCommodityID
            End Get
        End Property

        Public ReadOnly Property TransTypeColumn() As DataColumn
            Get
                Return Me.columnTransType
            End Get
        End Property

        ''' <summary>
        ''' Hidden from designers and property grids. It always equals Rows.Count.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Default property, so table(i) returns the typed row. An out-of-range index throws from
        ''' Rows, and the cast holds because NewRowFromBuilder creates every row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As dtCAISDrillDownInvRow
            Get
                Return CType(Me.Rows(index), dtCAISDrillDownInvRow)
            End Get
        End Property

        ''' <summary>
        ''' The row should come from this table's NewdtCAISDrillDownInvRow. Adding a row that
        ''' belongs to another table throws.
        ''' </summary>
        Public Overloads Sub AdddtCAISDrillDownInvRow(ByVal row As dtCAISDrillDownInvRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are assigned by position, so the array must follow the column order in InitClass.
        ''' For example, Quantity is the ninth argument and lands in column index 8, and Amount
        ''' lands in index 9.
        ''' </summary>
        Public Overloads Function AdddtCAISDrillDownInvRow(ByVal Grade As String, ByVal TransTypeText As String, ByVal AuditNumber As Integer, ByVal TransDate As Date, ByVal TransTypeAbbrev As String, ByVal Description As String, ByVal AccountNumberString As String, ByVal AccountName As String, ByVal Quantity As Decimal, ByVal Amount As Decimal, ByVal AgriStabilityCommodityID As String, ByVal TransType As String) As dtCAISDrillDownInvRow
            Dim rowdtCAISDrillDownInvRow As dtCAISDrillDownInvRow = CType(Me.NewRow, dtCAISDrillDownInvRow)
            Dim columnValuesArray() As Object = New Object() {Grade, TransTypeText, AuditNumber, TransDate, TransTypeAbbrev, Description, AccountNumberString, AccountName, Quantity, Amount, AgriStabilityCommodityID, TransType}
            rowdtCAISDrillDownInvRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtCAISDrillDownInvRow)
            Return rowdtCAISDrillDownInvRow
        End Function

        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance. InitVars then points the copy's
        ''' fields at its own columns, because the copied field values would otherwise be left
        ''' unset.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As dtCAISDrillDownInvDataTable = CType(MyBase.Clone, dtCAISDrillDownInvDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Supplies the typed instance that the base Clone and other copy operations fill in.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New dtCAISDrillDownInvDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnGrade = MyBase.Columns("Grade")
            Me.columnTransTypeText = MyBase.Columns("TransTypeText")
            Me.columnAuditNumber = MyBase.Columns("AuditNumber")
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnTransTypeAbbrev = MyBase.Columns("TransTypeAbbrev")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnAccountNumberString = MyBase.Columns("AccountNumberString")
            Me.columnAccountName = MyBase.Columns("AccountName")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnAgriStabilityCommodityID = MyBase.Columns("AgriStabilityCommodityID")
            Me.columnTransType = MyBase.Columns("TransType")
        End Sub

        ''' <summary>
        ''' Column positions here define the ItemArray order that the multi-value Add overload
        ''' depends on.
        ''' </summary>
        Private Sub InitClass()
            Me.columnGrade = New DataColumn("Grade", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnGrade)
            Me.columnTransTypeText = New DataColumn("TransTypeText", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTransTypeText)
            Me.columnAuditNumber = New DataColumn("AuditNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAuditNumber)
            Me.columnTransDate = New DataColumn("TransDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTransDate)
            Me.columnTransTypeAbbrev = New DataColumn("TransTypeAbbrev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTransTypeAbbrev)
            Me.columnDescription = New DataColumn("Description", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDescription)
            Me.columnAccountNumberString = New DataColumn("AccountNumberString", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAccountNumberString)
            Me.columnAccountName = New DataColumn("AccountName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAccountName)
            Me.columnQuantity = New DataColumn("Quantity", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnQuantity)
            Me.columnAmount = New DataColumn("Amount", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAmount)
            Me.columnAgriStabilityCommodityID = New DataColumn("AgriStabilityCommodityID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAgriStabilityCommodityID)
            Me.columnTransType = New DataColumn("TransType", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTransType)

            ' Only these two columns get captions that differ from their names, and every other
            ' column keeps its ColumnName as its caption.
            Me.columnAccountNumberString.Caption = "AccountNo"
            Me.columnQuantity.Caption = "ChgQty"

        End Sub

        ''' <summary>
        ''' Returns a detached typed row. It becomes part of the table only when it is passed to
        ''' AdddtCAISDrillDownInvRow.
        ''' </summary>
        Public Function NewdtCAISDrillDownInvRow() As dtCAISDrillDownInvRow
            Return CType(Me.NewRow, dtCAISDrillDownInvRow)
        End Function

        ''' <summary>
        ''' Makes every row this table creates an instance of dtCAISDrillDownInvRow, which keeps the
        ''' casts in Item and NewdtCAISDrillDownInvRow valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New dtCAISDrillDownInvRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base table for its row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(dtCAISDrillDownInvRow)
        End Function

    End Class

End Class
