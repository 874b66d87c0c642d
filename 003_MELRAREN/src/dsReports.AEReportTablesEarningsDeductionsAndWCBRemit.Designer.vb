Option Strict Off
Option Explicit On

Imports MELRAREN.Reports

Partial Friend Class dsReports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtEarningsDeductionsDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEarningsDeductionsRow)
        Implements IAEReportTable
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtEarningsDeductionsRowChanging As dtEarningsDeductionsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtEarningsDeductionsRowChanged As dtEarningsDeductionsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtEarningsDeductionsRowDeleting As dtEarningsDeductionsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtEarningsDeductionsRowDeleted As dtEarningsDeductionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NoncashBenefitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoncashBenefits
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DeductionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeductions
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PPIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPPIP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ITXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NetPayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetPay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtEarningsDeductionsRow
            Get
                Return CType(Me.Rows(index),dtEarningsDeductionsRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AdddtEarningsDeductionsRow(ByVal row As dtEarningsDeductionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AdddtEarningsDeductionsRow(ByVal EmployeeInfo As String, ByVal FirstName As String, ByVal LastName As String, ByVal ChequeNumber As String, ByVal PayPeriodEndDate As Date, ByVal ChequeDate As Date, ByVal Hours As Decimal, ByVal HoursRate As Decimal, ByVal VacationPay As Decimal, ByVal Pay As Decimal, ByVal Benefits As Decimal, ByVal NoncashBenefits As Decimal, ByVal Deductions As Decimal, ByVal EI As Decimal, ByVal PPIP As Decimal, ByVal CPP As Decimal, ByVal ITX As Decimal, ByVal NetPay As Decimal) As dtEarningsDeductionsRow
            Dim rowdtEarningsDeductionsRow As dtEarningsDeductionsRow = CType(Me.NewRow,dtEarningsDeductionsRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeInfo, FirstName, LastName, ChequeNumber, PayPeriodEndDate, ChequeDate, Hours, HoursRate, VacationPay, Pay, Benefits, NoncashBenefits, Deductions, EI, PPIP, CPP, ITX, NetPay}
            rowdtEarningsDeductionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtEarningsDeductionsRow)
            Return rowdtEarningsDeductionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEarningsDeductionsDataTable = CType(MyBase.Clone,dtEarningsDeductionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEarningsDeductionsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEmployeeInfo = MyBase.Columns("EmployeeInfo")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnChequeNumber = MyBase.Columns("ChequeNumber")
            Me.columnPayPeriodEndDate = MyBase.Columns("PayPeriodEndDate")
            Me.columnChequeDate = MyBase.Columns("ChequeDate")
            Me.columnHours = MyBase.Columns("Hours")
            Me.columnHoursRate = MyBase.Columns("HoursRate")
            Me.columnVacationPay = MyBase.Columns("VacationPay")
            Me.columnPay = MyBase.Columns("Pay")
            Me.columnBenefits = MyBase.Columns("Benefits")
            Me.columnNoncashBenefits = MyBase.Columns("NoncashBenefits")
            Me.columnDeductions = MyBase.Columns("Deductions")
            Me.columnEI = MyBase.Columns("EI")
            Me.columnPPIP = MyBase.Columns("PPIP")
            Me.columnCPP = MyBase.Columns("CPP")
            Me.columnITX = MyBase.Columns("ITX")
            Me.columnNetPay = MyBase.Columns("NetPay")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEmployeeInfo = New Global.System.Data.DataColumn("EmployeeInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeInfo)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnChequeNumber = New Global.System.Data.DataColumn("ChequeNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeNumber)
            Me.columnPayPeriodEndDate = New Global.System.Data.DataColumn("PayPeriodEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayPeriodEndDate)
            Me.columnChequeDate = New Global.System.Data.DataColumn("ChequeDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeDate)
            Me.columnHours = New Global.System.Data.DataColumn("Hours", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
            Me.columnHoursRate = New Global.System.Data.DataColumn("HoursRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoursRate)
            Me.columnVacationPay = New Global.System.Data.DataColumn("VacationPay", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVacationPay)
            Me.columnPay = New Global.System.Data.DataColumn("Pay", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPay)
            Me.columnBenefits = New Global.System.Data.DataColumn("Benefits", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefits)
            Me.columnNoncashBenefits = New Global.System.Data.DataColumn("NoncashBenefits", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoncashBenefits)
            Me.columnDeductions = New Global.System.Data.DataColumn("Deductions", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeductions)
            Me.columnEI = New Global.System.Data.DataColumn("EI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEI)
            Me.columnPPIP = New Global.System.Data.DataColumn("PPIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPPIP)
            Me.columnCPP = New Global.System.Data.DataColumn("CPP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPP)
            Me.columnITX = New Global.System.Data.DataColumn("ITX", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITX)
            Me.columnNetPay = New Global.System.Data.DataColumn("NetPay", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetPay)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewdtEarningsDeductionsRow() As dtEarningsDeductionsRow
            Return CType(Me.NewRow,dtEarningsDeductionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEarningsDeductionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEarningsDeductionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtEarningsDeductionsRowChangedEvent) Is Nothing) Then
                RaiseEvent dtEarningsDeductionsRowChanged(Me, New dtEarningsDeductionsRowChangeEvent(CType(e.Row,dtEarningsDeductionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtEarningsDeductionsRowChangingEvent) Is Nothing) Then
                RaiseEvent dtEarningsDeductionsRowChanging(Me, New dtEarningsDeductionsRowChangeEvent(CType(e.Row,dtEarningsDeductionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtEarningsDeductionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtEarningsDeductionsRowDeleted(Me, New dtEarningsDeductionsRowChangeEvent(CType(e.Row,dtEarningsDeductionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtEarningsDeductionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtEarningsDeductionsRowDeleting(Me, New dtEarningsDeductionsRowChangeEvent(CType(e.Row,dtEarningsDeductionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovedtEarningsDeductionsRow(ByVal row As dtEarningsDeductionsRow)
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
            attribute2.FixedValue = "dtEarningsDeductionsDataTable"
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
            'Initializes the caption of the columns
            Me.EmployeeInfoColumn.Caption = utlMsg.GetString(-1097931887, "", "", "")
            Me.FirstNameColumn.Caption = utlMsg.GetString(608404406, "", "", "")
            Me.LastNameColumn.Caption = utlMsg.GetString(-1998248714, "", "", "")
            Me.ChequeNumberColumn.Caption = utlMsg.GetString(1845018233, "", "", "")
            Me.PayPeriodEndDateColumn.Caption = utlMsg.GetString(-1349471344, "", "", "")
            Me.ChequeDateColumn.Caption = utlMsg.GetString(2059167145, "", "", "")
            Me.HoursColumn.Caption = utlMsg.GetString(1399152176, "", "", "")
            Me.HoursRateColumn.Caption = utlMsg.GetString(2108278222, "", "", "")
            Me.VacationPayColumn.Caption = utlMsg.GetString(-1318812047, "", "", "")
            Me.PayColumn.Caption = utlMsg.GetString(139004244, "", "", "")
            Me.BenefitsColumn.Caption = utlMsg.GetString(1205491005, "", "", "")
            Me.NoncashBenefitsColumn.Caption = utlMsg.GetString(1895099511, "", "", "")
            Me.DeductionsColumn.Caption = utlMsg.GetString(1926987134, "", "", "")
            Me.EIColumn.Caption = utlMsg.GetString(-554558811, "", "", "")
            Me.PPIPColumn.Caption = utlMsg.GetString(-1658370020, "", "", "")
            Me.ITXColumn.Caption = utlMsg.GetString(-1145865288, "", "", "")
            Me.NetPayColumn.Caption = utlMsg.GetString(134760614, "", "", "")
            Me.CPPColumn.Caption = IIf(mgrGXBusinessInformation.Settings().Province = "QC", mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource, "D"), mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource, "C"))
            'Date
            Me.PayPeriodEndDateColumn.SetStyle(agxXtraGridRptView.enmStyle.iDate)
            Me.ChequeDateColumn.SetStyle(agxXtraGridRptView.enmStyle.iDate)
            'Number
            Me.HoursColumn.SetStyle(agxXtraGridRptView.enmStyle.iDefaultNumeric)
            'Currency
            Me.HoursRateColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.VacationPayColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.PayColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.BenefitsColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.NoncashBenefitsColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.DeductionsColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.EIColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.PPIPColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.CPPColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.ITXColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
            Me.NetPayColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        End Sub
        
        Public ReadOnly Property ReportType() As utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intPayrollEarningsDeductions
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtWCBRemitDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtWCBRemitRow)
        Implements IAEReportTable
        
        Private columnEmployeeName As Global.System.Data.DataColumn
        
        Private columnChequeDate As Global.System.Data.DataColumn
        
        Private columnChequeNumber As Global.System.Data.DataColumn
        
        Private columnGrossPay As Global.System.Data.DataColumn
        
        Private columnWCBEligibleWages As Global.System.Data.DataColumn
        
        Private columnWCBRate As Global.System.Data.DataColumn
        
        Private columnWCBAmount As Global.System.Data.DataColumn
        
        Private columnWCBYTD As Global.System.Data.DataColumn
        
        Private columnWCBMax As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtWCBRemit"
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
        
    End Class
    
End Class
