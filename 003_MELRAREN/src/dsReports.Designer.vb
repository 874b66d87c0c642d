Option Strict Off
Option Explicit On

Imports MELRAREN.Reports

Partial Class dsReports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtTransactionDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtTransactionRow)
        Implements IAEReportTable
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtTransactionRowChanged As dtTransactionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtTransactionRowDeleting As dtTransactionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtTransactionRowDeleted As dtTransactionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AdddtTransactionRow(ByVal row As dtTransactionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AdddtTransactionRow( _
                    ByVal AuditNo As Integer,  _
                    ByVal Reference As String,  _
                    ByVal TransType As String,  _
                    ByVal Description As String,  _
                    ByVal TransactionDate As Date,  _
                    ByVal DetailLineType As String,  _
                    ByVal AccountNo As String,  _
                    ByVal AccountName As String,  _
                    ByVal Memo As String,  _
                    ByVal Contact As String,  _
                    ByVal Qty As Decimal,  _
                    ByVal QtyLabel As String,  _
                    ByVal Debit As Decimal,  _
                    ByVal Credit As Decimal,  _
                    ByVal GSTAmount As Decimal,  _
                    ByVal PSTAmount As Decimal,  _
                    ByVal GSTUsed As String,  _
                    ByVal PSTUsed As String,  _
                    ByVal GSTRemittanceID As String,  _
                    ByVal GSTRemittanceNo As String,  _
                    ByVal PSTRemittanceID As String,  _
                    ByVal PSTRemittanceNo As String,  _
                    ByVal InternalNote As String,  _
                    ByVal ExternalNote As String,  _
                    ByVal EntryDate As Date) As dtTransactionRow
            Dim rowdtTransactionRow As dtTransactionRow = CType(Me.NewRow,dtTransactionRow)
            Dim columnValuesArray() As Object = New Object() {AuditNo, Reference, TransType, Description, TransactionDate, DetailLineType, AccountNo, AccountName, Memo, Contact, Qty, QtyLabel, Debit, Credit, GSTAmount, PSTAmount, GSTUsed, PSTUsed, GSTRemittanceID, GSTRemittanceNo, PSTRemittanceID, PSTRemittanceNo, InternalNote, ExternalNote, EntryDate}
            rowdtTransactionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtTransactionRow)
            Return rowdtTransactionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtTransactionDataTable = CType(MyBase.Clone,dtTransactionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtTransactionDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAuditNo = MyBase.Columns("AuditNo")
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnTransType = MyBase.Columns("TransType")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnDetailLineType = MyBase.Columns("DetailLineType")
            Me.columnAccountNo = MyBase.Columns("AccountNo")
            Me.columnAccountName = MyBase.Columns("AccountName")
            Me.columnMemo = MyBase.Columns("Memo")
            Me.columnContact = MyBase.Columns("Contact")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnQtyLabel = MyBase.Columns("QtyLabel")
            Me.columnDebit = MyBase.Columns("Debit")
            Me.columnCredit = MyBase.Columns("Credit")
            Me.columnGSTAmount = MyBase.Columns("GSTAmount")
            Me.columnPSTAmount = MyBase.Columns("PSTAmount")
            Me.columnGSTUsed = MyBase.Columns("GSTUsed")
            Me.columnPSTUsed = MyBase.Columns("PSTUsed")
            Me.columnGSTRemittanceID = MyBase.Columns("GSTRemittanceID")
            Me.columnGSTRemittanceNo = MyBase.Columns("GSTRemittanceNo")
            Me.columnPSTRemittanceID = MyBase.Columns("PSTRemittanceID")
            Me.columnPSTRemittanceNo = MyBase.Columns("PSTRemittanceNo")
            Me.columnInternalNote = MyBase.Columns("InternalNote")
            Me.columnExternalNote = MyBase.Columns("ExternalNote")
            Me.columnEntryDate = MyBase.Columns("EntryDate")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAuditNo = New Global.System.Data.DataColumn("AuditNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuditNo)
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnTransType = New Global.System.Data.DataColumn("TransType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransType)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnDetailLineType = New Global.System.Data.DataColumn("DetailLineType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailLineType)
            Me.columnAccountNo = New Global.System.Data.DataColumn("AccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNo)
            Me.columnAccountName = New Global.System.Data.DataColumn("AccountName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountName)
            Me.columnMemo = New Global.System.Data.DataColumn("Memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo)
            Me.columnContact = New Global.System.Data.DataColumn("Contact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnQtyLabel = New Global.System.Data.DataColumn("QtyLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtyLabel)
            Me.columnDebit = New Global.System.Data.DataColumn("Debit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDebit)
            Me.columnCredit = New Global.System.Data.DataColumn("Credit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCredit)
            Me.columnGSTAmount = New Global.System.Data.DataColumn("GSTAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTAmount)
            Me.columnPSTAmount = New Global.System.Data.DataColumn("PSTAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSTAmount)
            Me.columnGSTUsed = New Global.System.Data.DataColumn("GSTUsed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTUsed)
            Me.columnPSTUsed = New Global.System.Data.DataColumn("PSTUsed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSTUsed)
            Me.columnGSTRemittanceID = New Global.System.Data.DataColumn("GSTRemittanceID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTRemittanceID)
            Me.columnGSTRemittanceNo = New Global.System.Data.DataColumn("GSTRemittanceNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTRemittanceNo)
            Me.columnPSTRemittanceID = New Global.System.Data.DataColumn("PSTRemittanceID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSTRemittanceID)
            Me.columnPSTRemittanceNo = New Global.System.Data.DataColumn("PSTRemittanceNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSTRemittanceNo)
            Me.columnInternalNote = New Global.System.Data.DataColumn("InternalNote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInternalNote)
            Me.columnExternalNote = New Global.System.Data.DataColumn("ExternalNote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExternalNote)
            Me.columnEntryDate = New Global.System.Data.DataColumn("EntryDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntryDate)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewdtTransactionRow() As dtTransactionRow
            Return CType(Me.NewRow,dtTransactionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtTransactionRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtTransactionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtTransactionRowChangedEvent) Is Nothing) Then
                RaiseEvent dtTransactionRowChanged(Me, New dtTransactionRowChangeEvent(CType(e.Row,dtTransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtTransactionRowChangingEvent) Is Nothing) Then
                RaiseEvent dtTransactionRowChanging(Me, New dtTransactionRowChangeEvent(CType(e.Row,dtTransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtTransactionRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtTransactionRowDeleted(Me, New dtTransactionRowChangeEvent(CType(e.Row,dtTransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtTransactionRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtTransactionRowDeleting(Me, New dtTransactionRowChangeEvent(CType(e.Row,dtTransactionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovedtTransactionRow(ByVal row As dtTransactionRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReports = New dsReports()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtTransactionDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Public Overrides Sub EndInit()
            MyBase.EndInit

            Me.AuditNoColumn.Caption = utlMsg.GetString(1140887283, "", "", "")
            Me.ReferenceColumn.Caption = utlMsg.GetString(-346481518, "", "", "")
            Me.TransTypeColumn.Caption = utlMsg.GetString(-1534138801, "", "", "")
            Me.DescriptionColumn.Caption = utlMsg.GetString(-1203825117, "", "", "")
            Me.TransactionDateColumn.Caption = utlMsg.GetString(1482860233, "", "", "")
            Me.DetailLineTypeColumn.Caption = utlMsg.GetString(-413822562, "", "", "")
            Me.AccountNoColumn.Caption = utlMsg.GetString(1677997143, "", "", "")
            Me.AccountNameColumn.Caption = utlMsg.GetString(-1141545444, "", "", "")
            Me.MemoColumn.Caption = utlMsg.GetString(831008575, "", "", "")
            Me.ContactColumn.Caption = utlMsg.GetString(954266437, "", "", "")
            Me.QtyColumn.Caption = utlMsg.GetString(795869968, "", "", "")
            Me.QtyLabelColumn.Caption = utlMsg.GetString(-1299983461, "", "", "")
            Me.DebitColumn.Caption = utlMsg.GetString(-961705317, "", "", "")
            Me.CreditColumn.Caption = utlMsg.GetString(669677016, "", "", "")
            Me.GSTAmountColumn.Caption = utlMsg.GetString(-1824040807, "", "", "")
            Me.PSTAmountColumn.Caption = utlMsg.GetString(1670420080, "", "", "")
            Me.GSTUsedColumn.Caption = utlMsg.GetString(-1727856660, "", "", "")
            Me.PSTUsedColumn.Caption = utlMsg.GetString(897541965, "", "", "")
            Me.GSTRemittanceIDColumn.Caption = String.Empty
            Me.GSTRemittanceNoColumn.Caption = utlMsg.GetString(1962868094, "", "", "")
            Me.PSTRemittanceIDColumn.Caption = String.Empty
            Me.PSTRemittanceNoColumn.Caption = utlMsg.GetString(-144614603, "", "", "")
            Me.InternalNoteColumn.Caption = utlMsg.GetString(-579096047, "", "", "")
            Me.ExternalNoteColumn.Caption = utlMsg.GetString(-727922313, "", "", "")
            Me.EntryDateColumn.Caption = utlMsg.GetString(-941522040, "", "", "")

            Me.AuditNoColumn.SetStyle(agxXtraGridRptView.enmStyle.iInteger)
            Me.TransactionDateColumn.SetStyle(agxXtraGridRptView.enmStyle.iDate)
            Me.QtyColumn.SetStyle(agxXtraGridRptView.enmStyle.iDefaultNumeric)
            Me.DebitColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.CreditColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.GSTAmountColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.PSTAmountColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.InternalNoteColumn.SetStyle(agxXtraGridRptView.enmStyle.iStringWrap)
            Me.ExternalNoteColumn.SetStyle(agxXtraGridRptView.enmStyle.iStringWrap)
            Me.EntryDateColumn.SetStyle(agxXtraGridRptView.enmStyle.iDateTime)
        End Sub

        Public ReadOnly Property ReportType As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intTransactions
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtEarningsDeductionsDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEarningsDeductionsRow)
        Implements IAEReportTable
        
        Private columnEmployeeInfo As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnChequeNumber As Global.System.Data.DataColumn
        
        Private columnPayPeriodEndDate As Global.System.Data.DataColumn
        
        Private columnChequeDate As Global.System.Data.DataColumn
        
        Private columnHours As Global.System.Data.DataColumn
        
        Private columnHoursRate As Global.System.Data.DataColumn
        
        Private columnVacationPay As Global.System.Data.DataColumn
        
        Private columnPay As Global.System.Data.DataColumn
        
        Private columnBenefits As Global.System.Data.DataColumn
        
        Private columnNoncashBenefits As Global.System.Data.DataColumn
        
        Private columnDeductions As Global.System.Data.DataColumn
        
        Private columnEI As Global.System.Data.DataColumn
        
        Private columnPPIP As Global.System.Data.DataColumn
        
        Private columnCPP As Global.System.Data.DataColumn
        
        Private columnITX As Global.System.Data.DataColumn
        
        Private columnNetPay As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtEarningsDeductions"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EmployeeInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ChequeNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PayPeriodEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayPeriodEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ChequeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property HoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property HoursRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoursRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VacationPayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVacationPay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BenefitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefits
            End Get
        End Property
        
    End Class
    
End Class
