Option Strict Off
Option Explicit On

Imports MELRAREN.Reports

Partial Class dsReports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtCCAScheduleDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtCCAScheduleRow)
		Implements dsReports.IAEReportTable
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtCCAScheduleRowDeleting As dtCCAScheduleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event dtCCAScheduleRowDeleted As dtCCAScheduleRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AdddtCCAScheduleRow(ByVal row As dtCCAScheduleRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AdddtCCAScheduleRow(ByVal PurchaseDate As Date, ByVal VehicleCost As Decimal, ByVal Col1ClassNumberOrAssetDescription As String, ByVal Col2BeginningBalance As Decimal, ByVal Col3Purchase As Decimal, ByVal Col4PurchaseAIIP As Decimal, ByVal Col5Sales As Decimal, ByVal Col6SubTotal As Decimal, ByVal Col7SalesToReduceAIIP As Decimal, ByVal Col8AdjustmentAIIP As Decimal, ByVal Col9HalfOf As Decimal, ByVal Col10BaseAmount As Decimal, ByVal Col11RateCCA As Decimal, ByVal Col12ClaimCCA As Decimal, ByVal Col13UCCEndOfYear As Decimal) As dtCCAScheduleRow
            Dim rowdtCCAScheduleRow As dtCCAScheduleRow = CType(Me.NewRow,dtCCAScheduleRow)
            Dim columnValuesArray() As Object = New Object() {PurchaseDate, VehicleCost, Col1ClassNumberOrAssetDescription, Col2BeginningBalance, Col3Purchase, Col4PurchaseAIIP, Col5Sales, Col6SubTotal, Col7SalesToReduceAIIP, Col8AdjustmentAIIP, Col9HalfOf, Col10BaseAmount, Col11RateCCA, Col12ClaimCCA, Col13UCCEndOfYear}
            rowdtCCAScheduleRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtCCAScheduleRow)
            Return rowdtCCAScheduleRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtCCAScheduleDataTable = CType(MyBase.Clone,dtCCAScheduleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCCAScheduleDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnVehicleCost = MyBase.Columns("VehicleCost")
            Me.columnCol1ClassNumberOrAssetDescription = MyBase.Columns("Col1ClassNumberOrAssetDescription")
            Me.columnCol2BeginningBalance = MyBase.Columns("Col2BeginningBalance")
            Me.columnCol3Purchase = MyBase.Columns("Col3Purchase")
            Me.columnCol4PurchaseDIEPColumn = MyBase.Columns("Col4PurchaseAIIP")
            Me.columnCol5Sales = MyBase.Columns("Col5Sales")
            Me.columnCol6SalesDIEPColumn = MyBase.Columns("Col6SalesDIEPColumn")
            Me.columnCol7SubTotal = MyBase.Columns("Col7SubTotal")
            Me.columnCol8UCCDIEP = MyBase.Columns("Col8UCCDIEP")
            Me.columnCol9ImmediateExpensing = MyBase.Columns("Col9ImmediateExpensing")
            Me.columnCol10RemainderAdditions = MyBase.Columns("Col10RemainderAdditions")
            Me.columnCol11AdditionsAIIP = MyBase.Columns("Col11AdditionsAIIP")
            Me.columnCol12RemainingUCC = MyBase.Columns("Col12RemainingUCC")
            Me.columnCol13SalesToReduceAIIP = MyBase.Columns("Col13SalesToReduceAIIP")
            Me.columnCol14CostAIIPPurchases = MyBase.Columns("Col14CostAIIPPurchases")
            Me.columnCol15AdjustmentAIIP = MyBase.Columns("Col15AdjustmentAIIP")
            Me.columnCol16HalfOf = MyBase.Columns("Col16HalfOf")
            Me.columnCol17BaseAmount = MyBase.Columns("Col17BaseAmount")
            Me.columnCol18RateCCA = MyBase.Columns("Col18RateCCA")
            Me.columnCol19ClaimCCA = MyBase.Columns("Col19ClaimCCA")
            Me.columnCol20UCCEndOfYear = MyBase.Columns("Col20UCCEndOfYear")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnVehicleCost = New Global.System.Data.DataColumn("VehicleCost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleCost)
            Me.columnCol1ClassNumberOrAssetDescription = New Global.System.Data.DataColumn("Col1ClassNumberOrAssetDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol1ClassNumberOrAssetDescription)
            Me.columnCol2BeginningBalance = New Global.System.Data.DataColumn("Col2BeginningBalance", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol2BeginningBalance)
            Me.columnCol3Purchase = New Global.System.Data.DataColumn("Col3Purchase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol3Purchase)
            Me.columnCol4PurchaseDIEPColumn = New Global.System.Data.DataColumn("Col4PurchaseAIIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol4PurchaseDIEPColumn)
            Me.columnCol5Sales = New Global.System.Data.DataColumn("Col5Sales", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol5Sales)
            Me.columnCol6SalesDIEPColumn = New Global.System.Data.DataColumn("Col6SalesDIEPColumn", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol6SalesDIEPColumn)
            Me.columnCol7SubTotal = New Global.System.Data.DataColumn("Col7SubTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol7SubTotal)
            Me.columnCol8UCCDIEP = New Global.System.Data.DataColumn("Col8UCCDIEP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol8UCCDIEP)
            Me.columnCol9ImmediateExpensing = New Global.System.Data.DataColumn("Col9ImmediateExpensing", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol9ImmediateExpensing)
            Me.columnCol10RemainderAdditions = New Global.System.Data.DataColumn("Col10RemainderAdditions", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol10RemainderAdditions)
            Me.columnCol11AdditionsAIIP = New Global.System.Data.DataColumn("Col11AdditionsAIIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol11AdditionsAIIP)
            Me.columnCol12RemainingUCC = New Global.System.Data.DataColumn("Col12RemainingUCC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol12RemainingUCC)
            Me.columnCol13SalesToReduceAIIP = New Global.System.Data.DataColumn("Col13SalesToReduceAIIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol13SalesToReduceAIIP)
            Me.columnCol14CostAIIPPurchases = New Global.System.Data.DataColumn("Col14CostAIIPPurchases", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol14CostAIIPPurchases)
            Me.columnCol15AdjustmentAIIP = New Global.System.Data.DataColumn("Col15AdjustmentAIIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol15AdjustmentAIIP)
            Me.columnCol16HalfOf = New Global.System.Data.DataColumn("Col16HalfOf", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol16HalfOf)
            Me.columnCol17BaseAmount = New Global.System.Data.DataColumn("Col17BaseAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol17BaseAmount)
            Me.columnCol18RateCCA = New Global.System.Data.DataColumn("Col18RateCCA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol18RateCCA)
            Me.columnCol19ClaimCCA = New Global.System.Data.DataColumn("Col19ClaimCCA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol19ClaimCCA)
            Me.columnCol20UCCEndOfYear = New Global.System.Data.DataColumn("Col20UCCEndOfYear", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol20UCCEndOfYear)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewdtCCAScheduleRow() As dtCCAScheduleRow
            Return CType(Me.NewRow,dtCCAScheduleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtCCAScheduleRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtCCAScheduleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtCCAScheduleRowChangedEvent) Is Nothing) Then
                RaiseEvent dtCCAScheduleRowChanged(Me, New dtCCAScheduleRowChangeEvent(CType(e.Row,dtCCAScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtCCAScheduleRowChangingEvent) Is Nothing) Then
                RaiseEvent dtCCAScheduleRowChanging(Me, New dtCCAScheduleRowChangeEvent(CType(e.Row,dtCCAScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtCCAScheduleRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtCCAScheduleRowDeleted(Me, New dtCCAScheduleRowChangeEvent(CType(e.Row,dtCCAScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtCCAScheduleRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtCCAScheduleRowDeleting(Me, New dtCCAScheduleRowChangeEvent(CType(e.Row,dtCCAScheduleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovedtCCAScheduleRow(ByVal row As dtCCAScheduleRow)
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
            attribute2.FixedValue = "dtCCAScheduleDataTable"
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
        MyBase.EndInit()
        'Modified code for language translation
        Me.PurchaseDate.Caption = MELRAREN.utlMsg.GetString(-1689133337, "", "", "")
        Me.VehicleCost.Caption = MELRAREN.utlMsg.GetString(-1065973853, "", "", "")
        Me.Col2BeginningBalanceColumn.Caption = MELRAREN.utlMsg.GetString(1792755035, "", "", "")
        Me.Col3PurchaseColumn.Caption = MELRAREN.utlMsg.GetString(-262775652, "", "", "")
        Me.Col4PurchaseDIEPColumn.Caption = MELRAREN.utlMsg.GetString(-1599106959, "", "", "")
        Me.Col5SalesColumn.Caption = MELRAREN.utlMsg.GetString(11568675, "", "", "")
        Me.Col6SalesDIEPColumn.Caption = MELRAREN.utlMsg.GetString(-571410590, "", "", "")
        Me.Col7SubTotal.Caption = MELRAREN.utlMsg.GetString(1518987837, "", "", "")
        Me.Col8AUCCDIEP.Caption = MELRAREN.utlMsg.GetString(1841003169, "", "", "")
        Me.Col9ImmediateExpensing.Caption = MELRAREN.utlMsg.GetString(959750257, "", "", "")
        Me.Col10RemainderAdditions.Caption = MELRAREN.utlMsg.GetString(-1183568087, "", "", "")
        Me.Col11AdditionsAIIP.Caption = MELRAREN.utlMsg.GetString(-877626604, "", "", "")
        Me.Col12RemainingUCC.Caption = MELRAREN.utlMsg.GetString(-1179866222, "", "", "")
        Me.Col13SalesToReduceAIIP.Caption = MELRAREN.utlMsg.GetString(-356319384, "", "", "")
        Me.Col14CostAIIPPurchases.Caption = MELRAREN.utlMsg.GetString(1728438615, "", "", "")
        Me.Col15AdjustmentAIIP.Caption = MELRAREN.utlMsg.GetString(35153842, "", "", "")
        Me.Col16HalfOf.Caption = MELRAREN.utlMsg.GetString(1758423513, "", "", "")
        Me.Col17BaseAmount.Caption = MELRAREN.utlMsg.GetString(-991886085, "", "", "")
        Me.Col18RateCCA.Caption = MELRAREN.utlMsg.GetString(-157009560, "", "", "")
        Me.Col19ClaimCCA.Caption = MELRAREN.utlMsg.GetString(-619317, "", "", "")
        Me.Col20UCCEndOfYear.Caption = MELRAREN.utlMsg.GetString(-90964228, "", "", "")
        Me.PurchaseDate.SetStyle(agxXtraGridRptView.enmStyle.iDate)
        Me.VehicleCost.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col2BeginningBalanceColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col3PurchaseColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col4PurchaseDIEPColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col5SalesColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col6SalesDIEPColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col7SubTotal.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col8AUCCDIEP.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col9ImmediateExpensing.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col10RemainderAdditions.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col11AdditionsAIIP.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col12RemainingUCC.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col13SalesToReduceAIIP.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col14CostAIIPPurchases.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col15AdjustmentAIIP.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col16HalfOf.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col17BaseAmount.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col18RateCCA.SetStyle(agxXtraGridRptView.enmStyle.iDefaultNumeric)
        Me.Col19ClaimCCA.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        Me.Col20UCCEndOfYear.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
        End Sub
        
        Public ReadOnly Property ReportType() As MELRAREN.utlReport.genmReportType Implements IAEReportTable.ReportType
            Get
                Return utlReport.genmReportType.intCCASchedule
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dt5YearCashFlowDataTable
        Inherits Global.System.Data.TypedTableBase(Of dt5YearCashFlowRow)
		Implements dsReports.IAEReportTable
        
        Private columnSection As Global.System.Data.DataColumn
        
        Private columnYear5 As Global.System.Data.DataColumn
        
        Private columnYear4 As Global.System.Data.DataColumn
        
        Private columnYear3 As Global.System.Data.DataColumn
        
        Private columnYear2 As Global.System.Data.DataColumn
        
        Private columnYear1 As Global.System.Data.DataColumn
        
        Private columnProjected As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dt5YearCashFlow"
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
        Public ReadOnly Property SectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Year5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnYear5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Year4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnYear4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Year3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnYear3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Year2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnYear2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Year1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnYear1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ProjectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjected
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dt5YearCashFlowRow
            Get
                Return CType(Me.Rows(index),dt5YearCashFlowRow)
            End Get
        End Property
        
    End Class
    
End Class
