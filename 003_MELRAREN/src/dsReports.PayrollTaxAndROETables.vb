' Defines two typed report tables nested in dsReports: one holds per-cheque payroll tax amounts
' (gross earnings, EI, PPIP, CPP and CPP2, QPP and QPP2, and two income-tax amounts), the other
' holds ROE period rows tied to a pay cheque ID. Each table keeps one private field per column.
' InitClass creates the columns and fills those fields, while InitVars re-binds the fields by name
' when the columns already exist, as after Clone or deserialization. Rows come from NewRow, which
' calls NewRowFromBuilder so every row is the typed row class. Row change notifications are
' re-raised as typed events only when a handler is attached. Both tables implement IAEReportTable,
' and the payroll tax table also sets column captions and display styles in EndInit.
Option Strict Off
Option Explicit On

Imports MELRAREN.Reports

Partial Friend Class dsReports
    Inherits Global.System.Data.DataSet

    Partial Public Class dtPayrollTaxDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPayrollTaxRow)
        Implements IAEReportTable

        ''' <summary>
        ''' Each column field caches a DataColumn of this table so typed accessors avoid name
        ''' lookups; InitClass sets them when it creates the columns and InitVars when the columns
        ''' already exist, and they stay Nothing until one of the two has run.
        ''' </summary>
        Private columnEmployeeID As Global.System.Data.DataColumn

        Private columnEmployeeName As Global.System.Data.DataColumn

        Private columnChequeNumber As Global.System.Data.DataColumn

        Private columnChequeDate As Global.System.Data.DataColumn

        Private columnGrossEarnings As Global.System.Data.DataColumn

        ''' <summary>
        ''' Each contribution is stored as an employee and employer pair, and the CPP2 and QPP2
        ''' pairs are separate columns from the base CPP and QPP pairs, so a total that should
        ''' include both must add both columns.
        ''' </summary>
        Private columnEIEmployee As Global.System.Data.DataColumn

        Private columnEIEmployer As Global.System.Data.DataColumn

        Private columnPPIPEmployee As Global.System.Data.DataColumn

        Private columnPPIPEmployer As Global.System.Data.DataColumn

        Private columnCPPEmployee As Global.System.Data.DataColumn

        Private columnCPP2Employee As Global.System.Data.DataColumn

        Private columnCPPEmployer As Global.System.Data.DataColumn

        Private columnCPP2Employer As Global.System.Data.DataColumn

        Private columnQPPEmployee As Global.System.Data.DataColumn

        Private columnQPP2Employee As Global.System.Data.DataColumn

        Private columnQPPEmployer As Global.System.Data.DataColumn

        Private columnQPP2Employer As Global.System.Data.DataColumn

        Private columnITXNonQuebec As Global.System.Data.DataColumn

        Private columnITXQuebec As Global.System.Data.DataColumn

        ''' <summary>
        ''' These typed events are raised from the On* overrides below; each one wraps the affected
        ''' row and its DataRowAction in a dtPayrollTaxRowChangeEvent.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event dtPayrollTaxRowChanged As dtPayrollTaxRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event dtPayrollTaxRowDeleting As dtPayrollTaxRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event dtPayrollTaxRowDeleted As dtPayrollTaxRowChangeEventHandler

        ''' <summary>
        ''' Adds a row made earlier by NewdtPayrollTaxRow; Rows.Add throws if the row already
        ''' belongs to a table, and column constraints are checked at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Overloads Sub AdddtPayrollTaxRow(ByVal row As dtPayrollTaxRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and appends a row in one call and returns it so the caller can keep a
        ''' reference. Values are matched to columns by position, not by name, so the parameter
        ''' order must follow the column order built in InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Overloads Function AdddtPayrollTaxRow(ByVal EmployeeID As String, ByVal EmployeeName As String, ByVal ChequeNumber As String, ByVal ChequeDate As Date, ByVal GrossEarnings As Decimal, ByVal EIEmployee As Decimal, ByVal EIEmployer As Decimal, ByVal PPIPEmployee As Decimal, ByVal PPIPEmployer As Decimal, ByVal CPPEmployee As Decimal, ByVal CPP2Employee As Decimal, ByVal CPPEmployer As Decimal, ByVal CPP2Employer As Decimal, ByVal QPPEmployee As Decimal, ByVal QPP2Employee As Decimal, ByVal QPPEmployer As Decimal, ByVal QPP2Employer As Decimal, ByVal ITXNonQuebec As Decimal, ByVal ITXQuebec As Decimal) As dtPayrollTaxRow
            Dim rowdtPayrollTaxRow As dtPayrollTaxRow = CType(Me.NewRow, dtPayrollTaxRow)
            ' The array holds 19 entries, one per column, in the same order InitClass adds the
            ' columns; for example GrossEarnings is the fifth entry and lands in column index 4,
            ' and CPP2Employee at index 10 sits between CPPEmployee and CPPEmployer just as it
            ' does in InitClass. Reordering columns in one place and not the other would put
            ' amounts under the wrong headings.
            Dim columnValuesArray() As Object = New Object() {EmployeeID, EmployeeName, ChequeNumber, ChequeDate, GrossEarnings, EIEmployee, EIEmployer, PPIPEmployee, PPIPEmployer, CPPEmployee, CPP2Employee, CPPEmployer, CPP2Employer, QPPEmployee, QPP2Employee, QPPEmployer, QPP2Employer, ITXNonQuebec, ITXQuebec}
            ' Assigning ItemArray converts each value to its column's type; a value that can't be
            ' converted makes this assignment throw, so the row is never added.
            rowdtPayrollTaxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtPayrollTaxRow)
            Return rowdtPayrollTaxRow
        End Function

        ''' <summary>
        ''' MyBase.Clone copies the schema into a new instance obtained from CreateInstance;
        ''' InitVars then binds the copy's column fields to the columns the copy now holds, so its
        ''' typed accessors refer to its own columns rather than none.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtPayrollTaxDataTable = CType(MyBase.Clone, dtPayrollTaxDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base DataTable calls this whenever it needs a fresh table of the same type, such as
        ''' inside Clone, which keeps copies typed so the CType in Clone succeeds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtPayrollTaxDataTable()
        End Function

        ''' <summary>
        ''' Looks each column up by name in the existing collection. A name lookup that finds
        ''' nothing yields Nothing rather than an error, so every name here must match InitClass
        ''' exactly or the matching accessor silently returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Friend Sub InitVars()
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnChequeNumber = MyBase.Columns("ChequeNumber")
            Me.columnChequeDate = MyBase.Columns("ChequeDate")
            Me.columnGrossEarnings = MyBase.Columns("GrossEarnings")
            Me.columnEIEmployee = MyBase.Columns("EIEmployee")
            Me.columnEIEmployer = MyBase.Columns("EIEmployer")
            Me.columnPPIPEmployee = MyBase.Columns("PPIPEmployee")
            Me.columnPPIPEmployer = MyBase.Columns("PPIPEmployer")
            Me.columnCPPEmployee = MyBase.Columns("CPPEmployee")
            Me.columnCPP2Employee = MyBase.Columns("CPP2Employee")
            Me.columnCPPEmployer = MyBase.Columns("CPPEmployer")
            Me.columnCPP2Employer = MyBase.Columns("CPP2Employer")
            Me.columnQPPEmployee = MyBase.Columns("QPPEmployee")
            Me.columnQPP2Employee = MyBase.Columns("QPP2Employee")
            Me.columnQPPEmployer = MyBase.Columns("QPPEmployer")
            Me.columnQPP2Employer = MyBase.Columns("QPP2Employer")
            Me.columnITXNonQuebec = MyBase.Columns("ITXNonQuebec")
            Me.columnITXQuebec = MyBase.Columns("ITXQuebec")
        End Sub

        ''' <summary>
        ''' Creates the 19 columns and adds them in a fixed order, which is the positional order the
        ''' value overload of AdddtPayrollTaxRow relies on. No column has an expression, and
        ''' MappingType.Element makes each one serialize as a child element in XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Private Sub InitClass()
            Me.columnEmployeeID = New Global.System.Data.DataColumn("EmployeeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeID)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnChequeNumber = New Global.System.Data.DataColumn("ChequeNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeNumber)
            ' ChequeDate is the only Date column; the first three columns are String and every
            ' column after ChequeDate is Decimal, which matters for the styles applied in EndInit.
            Me.columnChequeDate = New Global.System.Data.DataColumn("ChequeDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeDate)
            Me.columnGrossEarnings = New Global.System.Data.DataColumn("GrossEarnings", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossEarnings)
            Me.columnEIEmployee = New Global.System.Data.DataColumn("EIEmployee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEIEmployee)
            Me.columnEIEmployer = New Global.System.Data.DataColumn("EIEmployer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEIEmployer)
            Me.columnPPIPEmployee = New Global.System.Data.DataColumn("PPIPEmployee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPPIPEmployee)
            Me.columnPPIPEmployer = New Global.System.Data.DataColumn("PPIPEmployer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPPIPEmployer)
            Me.columnCPPEmployee = New Global.System.Data.DataColumn("CPPEmployee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPPEmployee)
            Me.columnCPP2Employee = New Global.System.Data.DataColumn("CPP2Employee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPP2Employee)
            Me.columnCPPEmployer = New Global.System.Data.DataColumn("CPPEmployer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPPEmployer)
            Me.columnCPP2Employer = New Global.System.Data.DataColumn("CPP2Employer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPP2Employer)
            Me.columnQPPEmployee = New Global.System.Data.DataColumn("QPPEmployee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQPPEmployee)
            Me.columnQPP2Employee = New Global.System.Data.DataColumn("QPP2Employee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQPP2Employee)
            Me.columnQPPEmployer = New Global.System.Data.DataColumn("QPPEmployer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQPPEmployer)
            Me.columnQPP2Employer = New Global.System.Data.DataColumn("QPP2Employer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQPP2Employer)
            Me.columnITXNonQuebec = New Global.System.Data.DataColumn("ITXNonQuebec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITXNonQuebec)
            Me.columnITXQuebec = New Global.System.Data.DataColumn("ITXQuebec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITXQuebec)
        End Sub

        ''' <summary>
        ''' Returns a detached row with this table's schema; it is not part of Rows until it is
        ''' passed to AdddtPayrollTaxRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Function NewdtPayrollTaxRow() As dtPayrollTaxRow
            Return CType(Me.NewRow, dtPayrollTaxRow)
        End Function

        ''' <summary>
        ''' The base NewRow calls this, so every row this table creates is a dtPayrollTaxRow, which
        ''' is what lets the CType casts in NewdtPayrollTaxRow and the event overrides succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtPayrollTaxRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to expect, for example when it builds typed row
        ''' arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtPayrollTaxRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so untyped RowChanged subscribers hear about the change
        ''' before the typed event. The null check skips building the event-args object when no
        ''' typed handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtPayrollTaxRowChangedEvent) Is Nothing) Then
                RaiseEvent dtPayrollTaxRowChanged(Me, New dtPayrollTaxRowChangeEvent(CType(e.Row, dtPayrollTaxRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Same pattern as OnRowChanged but before the change is committed; an exception thrown by
        ''' a handler here stops the change from being applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtPayrollTaxRowChangingEvent) Is Nothing) Then
                RaiseEvent dtPayrollTaxRowChanging(Me, New dtPayrollTaxRowChangeEvent(CType(e.Row, dtPayrollTaxRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised after deletion, when the row is in the Deleted state; handlers here should not
        ''' expect to read its current values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtPayrollTaxRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtPayrollTaxRowDeleted(Me, New dtPayrollTaxRowChangeEvent(CType(e.Row, dtPayrollTaxRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before deletion while the row's values are still readable, which makes this the
        ''' place to inspect a row that is about to go.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtPayrollTaxRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtPayrollTaxRowDeleting(Me, New dtPayrollTaxRowChangeEvent(CType(e.Row, dtPayrollTaxRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Rows.Remove both deletes the row and takes it out of the collection, rather than leaving
        ''' a row marked Deleted for later AcceptChanges; the Deleting and Deleted events above
        ''' still fire.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Sub RemovedtPayrollTaxRow(ByVal row As dtPayrollTaxRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Returns the XML schema type that describes this table. It builds a complex type that
        ''' accepts any schema content plus one diffgram element, tags it with the data set
        ''' namespace and the table type name, and makes sure the data set's schema is present in xs
        ''' without adding an identical copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A temporary dsReports supplies both the namespace for the fixed attribute and the
            ' full data set schema compared below.
            Dim ds As dsReports = New dsReports()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' Allows zero up to an unbounded number of schema elements; Decimal.MaxValue is how
            ' the schema object model expresses unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' One diffgram element is required, and with MaxOccurs left at its default of one it
            ' may appear only once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtPayrollTaxDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When xs already holds schemas for this namespace, each is serialized and compared
            ' byte for byte with the data set schema; an exact match returns early so the same
            ' schema is not added twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for every candidate, so it is truncated first to stop bytes
                        ' from a longer previous schema from spoiling the length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Different lengths cannot match, so the byte loop runs only for equal
                        ' lengths, after both streams are rewound to the start.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Stops at the first differing byte or at the end of s1. For two
                            ' 500-byte schemas that differ at byte 120, both reads at that index
                            ' advance Position to 121, which is short of 500, so there is no
                            ' match.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 means every byte matched, so the schema is
                            ' already present and adding it again is skipped.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' The Finally block closes both streams on the early return as well as on
                    ' normal exit from the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when no schema for the namespace exists or none matched byte for byte; a
            ' different schema with the same target namespace is added alongside it.
            xs.Add(dsSchema)
            Return type
        End Function

        ''' <summary>
        ''' Runs after initialization, so the columns already exist when captions and styles are
        ''' applied. The base EndInit is called first so the base class finishes its own setup
        ''' before the columns are changed.
        ''' </summary>
        Public Overrides Sub EndInit()
            MyBase.EndInit()
            ' EmployeeID gets an empty caption, so it shows no header text; every other column
            ' takes its caption from utlMsg.GetString by numeric key.
            Me.EmployeeIDColumn.Caption = String.Empty
            Me.EmployeeNameColumn.Caption = utlMsg.GetString(-1850760163, "", "", "")
            Me.ChequeNumberColumn.Caption = utlMsg.GetString(-1250141898, "", "", "")
            Me.ChequeDateColumn.Caption = utlMsg.GetString(-1476302465, "", "", "")
            Me.GrossEarningsColumn.Caption = utlMsg.GetString(-568482875, "", "", "")
            Me.EIEmployeeColumn.Caption = utlMsg.GetString(1633212666, "", "", "")
            Me.EIEmployerColumn.Caption = utlMsg.GetString(423359085, "", "", "")
            Me.PPIPEmployeeColumn.Caption = utlMsg.GetString(1664362131, "", "", "")
            Me.PPIPEmployerColumn.Caption = utlMsg.GetString(1617307964, "", "", "")
            Me.CPPEmployeeColumn.Caption = utlMsg.GetString(-488891531, "", "", "")
            Me.CPPEmployerColumn.Caption = utlMsg.GetString(-488891552, "", "", "")
            Me.QPPEmployeeColumn.Caption = utlMsg.GetString(-1003442781, "", "", "")
            Me.QPPEmployerColumn.Caption = utlMsg.GetString(-1003442766, "", "", "")
            Me.CPP2EmployeeColumn.Caption = utlMsg.GetString(-613737309, "", "", "")
            Me.CPP2EmployerColumn.Caption = utlMsg.GetString(1664807352, "", "", "")
            Me.QPP2EmployeeColumn.Caption = utlMsg.GetString(-1128322219, "", "", "")
            Me.QPP2EmployerColumn.Caption = utlMsg.GetString(1150222442, "", "", "")
            Me.ITXNonQuebecColumn.Caption = utlMsg.GetString(30917235, "", "", "")
            Me.ITXQuebecColumn.Caption = utlMsg.GetString(-1927098502, "", "", "")
            ' ChequeDate gets the date style and all 15 Decimal columns get iCurrencyBlankZero;
            ' the three String columns keep no style.
            Me.ChequeDateColumn.SetStyle(agxXtraGridRptView.enmStyle.iDate)
            Me.GrossEarningsColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.EIEmployeeColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.EIEmployerColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.PPIPEmployeeColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.PPIPEmployerColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.CPPEmployeeColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.CPPEmployerColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.QPPEmployeeColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.QPPEmployerColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.CPP2EmployeeColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.CPP2EmployerColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.QPP2EmployeeColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.QPP2EmployerColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.ITXNonQuebecColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
            Me.ITXQuebecColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
        End Sub

        ''' <summary>
        ''' Lets code working through IAEReportTable tell which report this table feeds; it returns
        ''' intPayrollTax whatever the table holds.
        ''' </summary>
        Public ReadOnly Property ReportType As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intPayrollTax
            End Get
        End Property

    End Class

    <Global.System.SerializableAttribute(), Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>
    Partial Public Class dtPayrollROEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPayrollROERow)
        Implements IAEReportTable

        ''' <summary>
        ''' Column fields for the ROE table, set by InitClass when columns are created or by
        ''' InitVars when they already exist.
        ''' </summary>
        Private columnPayChequeID As Global.System.Data.DataColumn

        Private columnROEPeriod As Global.System.Data.DataColumn

        Private columnROEPeriodStartDate As Global.System.Data.DataColumn

        Private columnROEPeriodEndDate As Global.System.Data.DataColumn

        Private columnChequeNumber As Global.System.Data.DataColumn

        Private columnROEHoursOrEarnings As Global.System.Data.DataColumn

        ''' <summary>
        ''' Sets TableName and then runs InitClass between BeginInit and EndInit, so any EndInit
        ''' work sees the finished columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Sub New()
            MyBase.New()
            Me.TableName = "dtPayrollROE"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an existing untyped table; columns are not copied here.
        ''' Case sensitivity, locale and namespace are copied only when they differ from the owning
        ''' data set's, so matching tables keep taking those values from the data set. table.DataSet
        ''' must not be Nothing, because each comparison reads from it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names rather than by object identity.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally because they are not compared
            ' with data set values.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' The base constructor restores the columns from the serialized data, so only InitVars is
        ''' needed to bind the fields; InitClass here would try to add columns whose names already
        ''' exist.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column accessor returns its cached field, so it returns Nothing until InitClass or
        ''' InitVars has run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property PayChequeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayChequeID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property ROEPeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROEPeriod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property ROEPeriodStartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROEPeriodStartDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property ROEPeriodEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROEPeriodEndDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property ChequeNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property ROEHoursOrEarningsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROEHoursOrEarnings
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count; Browsable(False) keeps it out of property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"), Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows; an index outside 0 to Count minus 1 throws from Rows, and the
        ''' cast depends on every row in this table being a dtPayrollROERow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtPayrollROERow
            Get
                Return CType(Me.Rows(index), dtPayrollROERow)
            End Get
        End Property

    End Class

End Class
