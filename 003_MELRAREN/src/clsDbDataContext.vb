''' <summary>
''' Wraps a LINQ to SQL DataContext that is opened over a connection supplied by the caller. Its
''' mapping comes from an XML resource embedded in the executing assembly, and it exposes one
''' read-only Table property for each mapped record class. Object tracking is switched off in the
''' constructor before any query can run, so the context serves as a query source whose results are
''' not change-tracked. The agxDebug flag attaches or detaches a private writer as the context's SQL
''' log. Dispose releases both the context and that writer, after which the table properties can no
''' longer be used.
''' </summary>
Friend Class clsDbDataContext
   Implements IDisposable

    ''' <summary>
    ''' Backing flag for agxDebug; it starts False, so the context's Log stays unset until a caller
    ''' turns debugging on.
    ''' </summary>
    Private mblnDebug As Boolean = False
    ''' <summary>
    ''' Created once in the constructor and never replaced, so every table property, the agxDebug
    ''' setter and Dispose all act on this same context.
    ''' </summary>
    Private mobjDataContext As System.Data.Linq.DataContext
    ''' <summary>
    ''' Created together with the instance whether or not debugging is ever enabled, which is why
    ''' Dispose always releases it.
    ''' </summary>
    Private mobjDebugWriter As New DebugWriter
    ''' <summary>
    ''' Set by Dispose(Boolean) so that repeated Dispose calls do not dispose the context or writer
    ''' a second time.
    ''' </summary>
    Private disposedValue As Boolean = False

    Public Property agxDebug() As Boolean
        Get
            ' Returns only the stored flag; it does not read back the context's Log.
            Return Me.mblnDebug
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is stored first and then drives the Log assignment, so the getter and the
            ' Log always agree after a set.
            Me.mblnDebug = Value
            If Me.mblnDebug Then
                ' From here on the context passes the text of the commands it generates to this
                ' writer, which discards it because its Write overrides are empty.
                Me.mobjDataContext.Log = Me.mobjDebugWriter
            Else
                ' Clearing Log stops the context from producing log output at all, rather than
                ' sending it to the empty writer.
                Me.mobjDataContext.Log = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' A TextWriter sink whose write methods do nothing, so text handed to it by the context's
    ''' logging is dropped without being stored or shown.
    ''' </summary>
    Private Class DebugWriter
        Inherits System.IO.TextWriter

        ''' <summary>
        ''' Character-buffer writes, including those that TextWriter's own WriteLine and
        ''' character-array overloads pass down to this overload, end here and are ignored.
        ''' </summary>
        Public Overrides Sub Write(ByVal buffer() As Char, ByVal index As Integer, ByVal count As Integer)
        End Sub

        ''' <summary>
        ''' String writes are ignored as well, so neither of the two main TextWriter paths produces
        ''' output.
        ''' </summary>
        Public Overrides Sub Write(ByVal value As String)
        End Sub

        ''' <summary>
        ''' Encoding is abstract on TextWriter and must be supplied; returning the system default
        ''' has no effect here, because nothing is ever encoded.
        ''' </summary>
        Public Overrides ReadOnly Property Encoding() As System.Text.Encoding
            Get
                Return System.Text.Encoding.Default
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The caller owns the connection passed in; this class only hands it to the DataContext and
    ''' keeps no separate reference to it.
    ''' </summary>
    Public Sub New(ByVal connection As System.Data.IDbConnection)

        ' The whole mapping is taken from the embedded resource named here. That name must match a
        ' resource in the assembly, and every record class requested through GetTable below must
        ' be described in that XML, or GetTable throws for the unmapped type.
        Me.mobjDataContext = New System.Data.Linq.DataContext(connection, _
            mapping:=System.Data.Linq.Mapping.XmlMappingSource.FromStream( _
            System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("AEF.GenLinqMap.xml")))
        ' This must be set before the first query, because the DataContext rejects the change once
        ' it has executed one. With tracking off, SubmitChanges cannot be used through this
        ' context, returned objects are not identity-cached, and deferred loading is disabled.
        Me.mobjDataContext.ObjectTrackingEnabled = False

    End Sub

    ''' <summary>
    ''' Each table property calls GetTable on every access and returns a queryable Table. SQL runs
    ''' only when a query over it is enumerated, and because tracking is off each enumeration builds
    ''' fresh objects whose edits are never saved through this context.
    ''' </summary>
    Public ReadOnly Property AccountFairMarketValues() As _
            System.Data.Linq.Table(Of clsGXAccountFairMarketValues)
        Get
            ' After Dispose, this call and every other GetTable call below fail because the
            ' DataContext has been disposed.
            Return Me.mobjDataContext.GetTable(Of clsGXAccountFairMarketValues)()
        End Get
    End Property

    Public ReadOnly Property Accounts() As _
            System.Data.Linq.Table(Of clsGXAccounts)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXAccounts)()
        End Get
    End Property

    Public ReadOnly Property AgriStabilityAcresPlanted() As _
        System.Data.Linq.Table(Of clsGXAgriStabilityAcresPlanted)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXAgriStabilityAcresPlanted)()
        End Get
    End Property

    Public ReadOnly Property AgriStabilityAcresUnharvested() As _
        System.Data.Linq.Table(Of clsGXAgriStabilityAcresUnharvested)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXAgriStabilityAcresUnharvested)()
        End Get
    End Property

    Public ReadOnly Property AgriStabilityCommodities() As _
        System.Data.Linq.Table(Of clsGXAgriStabilityCommodities)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXAgriStabilityCommodities)()
        End Get
    End Property

    Public ReadOnly Property AgriStabilityPEIPerishableSales() As _
        System.Data.Linq.Table(Of clsGXAgriStabilityPEIPerishableSales)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXAgriStabilityPEIPerishableSales)()
        End Get
    End Property

    Public ReadOnly Property AgriStabilityPEIResaleAccounts() As _
        System.Data.Linq.Table(Of clsGXAgriStabilityPEIResaleAccounts)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXAgriStabilityPEIResaleAccounts)()
        End Get
    End Property

    Public ReadOnly Property AppTransactions() As _
        System.Data.Linq.Table(Of clsGXAppTransactions)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXAppTransactions)()
        End Get
    End Property

    Public ReadOnly Property BankRecDetails() As _
            System.Data.Linq.Table(Of clsGXBankRecDetails)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXBankRecDetails)()
        End Get
    End Property

    Public ReadOnly Property BankRecs() As _
            System.Data.Linq.Table(Of clsGXBankRecs)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXBankRecs)()
        End Get
    End Property

    Public ReadOnly Property BankRecSettings() As _
        System.Data.Linq.Table(Of clsGXBankRecSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXBankRecSettings)()
        End Get
    End Property

    Public ReadOnly Property BenchmarkingSettings() As _
        System.Data.Linq.Table(Of clsGXBenchmarkingSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXBenchmarkingSettings)()
        End Get
    End Property

    Public ReadOnly Property Benefits() As _
            System.Data.Linq.Table(Of clsGXBenefits)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXBenefits)()
        End Get
    End Property

    Public ReadOnly Property Budget() As _
            System.Data.Linq.Table(Of clsGXBudget)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXBudget)()
        End Get
    End Property

    Public ReadOnly Property BusinessInformation() As _
            System.Data.Linq.Table(Of clsGXBusinessInformation)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXBusinessInformation)()
        End Get
    End Property

    Public ReadOnly Property CapitalAssetFairMarketValues() As _
        System.Data.Linq.Table(Of clsGXCapitalAssetFairMarketValues)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXCapitalAssetFairMarketValues)()
        End Get
    End Property

    Public ReadOnly Property CapitalAssets() As _
            System.Data.Linq.Table(Of clsGXCapitalAssets)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXCapitalAssets)()
        End Get
    End Property

    Public ReadOnly Property CashFlow() As _
            System.Data.Linq.Table(Of clsGXCashFlow)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXCashFlow)()
        End Get
    End Property

    Public ReadOnly Property CashFlowBeginningCash() As _
            System.Data.Linq.Table(Of clsGXCashFlowBeginningCash)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXCashFlowBeginningCash)()
        End Get
    End Property

    Public ReadOnly Property CCASchedule() As _
            System.Data.Linq.Table(Of clsGXCCASchedule)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXCCASchedule)()
        End Get
    End Property

    Public ReadOnly Property CCAScheduleYears() As _
            System.Data.Linq.Table(Of clsGXCCAScheduleYears)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXCCAScheduleYears)()
        End Get
    End Property

    Public ReadOnly Property ChequeTemplates() As _
            System.Data.Linq.Table(Of clsGXChequeTemplates)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXChequeTemplates)()
        End Get
    End Property

    Public ReadOnly Property Commodities() As _
            System.Data.Linq.Table(Of clsGXCommodities)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXCommodities)()
        End Get
    End Property

    Public ReadOnly Property Contacts() As _
            System.Data.Linq.Table(Of clsGXContacts)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXContacts)()
        End Get
    End Property

    Public ReadOnly Property Deductions() As _
            System.Data.Linq.Table(Of clsGXDeductions)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXDeductions)()
        End Get
    End Property

    Public ReadOnly Property EmployeeBenefits() As _
            System.Data.Linq.Table(Of clsGXEmployeeBenefits)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEmployeeBenefits)()
        End Get
    End Property

    Public ReadOnly Property EmployeeDeductions() As _
            System.Data.Linq.Table(Of clsGXEmployeeDeductions)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEmployeeDeductions)()
        End Get
    End Property

    Public ReadOnly Property EmployeeManualAdjustmentsRL1() As _
            System.Data.Linq.Table(Of clsGXEmployeeManualAdjustmentsRL1)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEmployeeManualAdjustmentsRL1)()
        End Get
    End Property

    Public ReadOnly Property EmployeeManualAdjustmentsT4() As _
            System.Data.Linq.Table(Of clsGXEmployeeManualAdjustmentsT4)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEmployeeManualAdjustmentsT4)()
        End Get
    End Property

    Public ReadOnly Property EmployeePayTypes() As _
            System.Data.Linq.Table(Of clsGXEmployeePayTypes)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEmployeePayTypes)()
        End Get
    End Property

    Public ReadOnly Property EmployeeRL1Numbers() As _
            System.Data.Linq.Table(Of clsGXEmployeeRL1Numbers)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEmployeeRL1Numbers)()
        End Get
    End Property

    Public ReadOnly Property Employees() As _
            System.Data.Linq.Table(Of clsGXEmployees)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEmployees)()
        End Get
    End Property

    Public ReadOnly Property Enterprises() As _
        System.Data.Linq.Table(Of clsGXEnterprises)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEnterprises)()
        End Get
    End Property

    Public ReadOnly Property EnterpriseSplits() As _
        System.Data.Linq.Table(Of clsGXEnterpriseSplits)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXEnterpriseSplits)()
        End Get
    End Property

    Public ReadOnly Property FiscalYears() As _
            System.Data.Linq.Table(Of clsGXFiscalYears)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXFiscalYears)()
        End Get
    End Property

    ''' <summary>
    ''' The FMPROImport tables follow the same pattern: each returns a fresh Table wrapper over the
    ''' shared context, so queries against them use the connection given to the constructor.
    ''' </summary>
    Public ReadOnly Property FMPROImportAccountSettings() As _
        System.Data.Linq.Table(Of clsGXFMPROImportAccountSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXFMPROImportAccountSettings)()
        End Get
    End Property

    Public ReadOnly Property FMPROImportRecords() As _
            System.Data.Linq.Table(Of clsGXFMPROImportRecords)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXFMPROImportRecords)()
        End Get
    End Property

    Public ReadOnly Property FMPROImportSaleSettings() As _
        System.Data.Linq.Table(Of clsGXFMPROImportSaleSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXFMPROImportSaleSettings)()
        End Get
    End Property

    Public ReadOnly Property MandatoryAccountSettings() As _
            System.Data.Linq.Table(Of clsGXMandatoryAccountSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXMandatoryAccountSettings)()
        End Get
    End Property

    Public ReadOnly Property MemorizedTransactionDetails() As _
            System.Data.Linq.Table(Of clsGXMemorizedTransactionDetails)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXMemorizedTransactionDetails)()
        End Get
    End Property

    Public ReadOnly Property MemorizedTransactions() As _
            System.Data.Linq.Table(Of clsGXMemorizedTransactions)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXMemorizedTransactions)()
        End Get
    End Property

    ''' <summary>
    ''' The Old-prefixed bank reconciliation tables are mapped and exposed just like the current
    ''' ones; this class applies no filtering or version logic to them.
    ''' </summary>
    Public ReadOnly Property OldBankRecTransactionDetails() As _
            System.Data.Linq.Table(Of clsGXOldBankRecTransactionDetails)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXOldBankRecTransactionDetails)()
        End Get
    End Property

    Public ReadOnly Property OldBankRecTransactions() As _
            System.Data.Linq.Table(Of clsGXOldBankRecTransactions)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXOldBankRecTransactions)()
        End Get
    End Property

    Public ReadOnly Property OptionalMandatoryInventoryAdjustments() As _
        System.Data.Linq.Table(Of clsGXOptionalMandatoryInventoryAdjustments)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXOptionalMandatoryInventoryAdjustments)()
        End Get
    End Property

    Public ReadOnly Property PayChequeDetails() As _
            System.Data.Linq.Table(Of clsGXPayChequeDetails)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXPayChequeDetails)()
        End Get
    End Property

    Public ReadOnly Property PayCheques() As _
            System.Data.Linq.Table(Of clsGXPayCheques)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXPayCheques)()
        End Get
    End Property

    Public ReadOnly Property PayrollRemittances() As _
            System.Data.Linq.Table(Of clsGXPayrollRemittances)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXPayrollRemittances)()
        End Get
    End Property

    Public ReadOnly Property PayrollSettings() As _
            System.Data.Linq.Table(Of clsGXPayrollSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXPayrollSettings)()
        End Get
    End Property

    Public ReadOnly Property PayTypes() As _
            System.Data.Linq.Table(Of clsGXPayTypes)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXPayTypes)()
        End Get
    End Property

    Public ReadOnly Property Preferences() As _
            System.Data.Linq.Table(Of clsGXPreferences)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXPreferences)()
        End Get
    End Property

    Public ReadOnly Property RepairLog() As _
            System.Data.Linq.Table(Of clsGXRepairLog)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXRepairLog)()
        End Get
    End Property

    Public ReadOnly Property ReportColumnSettings() As _
            System.Data.Linq.Table(Of clsGXReportColumnSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXReportColumnSettings)()
        End Get
    End Property

    Public ReadOnly Property ReportFilterAccounts() As _
            System.Data.Linq.Table(Of clsGXReportFilterAccounts)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXReportFilterAccounts)()
        End Get
    End Property

    Public ReadOnly Property ReportFilterEnterprises() As _
            System.Data.Linq.Table(Of clsGXReportFilterEnterprises)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXReportFilterEnterprises)()
        End Get
    End Property

    Public ReadOnly Property ReportOptions() As _
            System.Data.Linq.Table(Of clsGXReportOptions)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXReportOptions)()
        End Get
    End Property

    Public ReadOnly Property RL1Settings() As _
            System.Data.Linq.Table(Of clsGXRL1Settings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXRL1Settings)()
        End Get
    End Property

    Public ReadOnly Property SynchronizationLog() As _
            System.Data.Linq.Table(Of clsGXSynchronizationLog)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXSynchronizationLog)()
        End Get
    End Property

    Public ReadOnly Property SynchronizationReports() As _
            System.Data.Linq.Table(Of clsGXSynchronizationReports)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXSynchronizationReports)()
        End Get
    End Property

    Public ReadOnly Property SystemSettings() As _
            System.Data.Linq.Table(Of clsGXSystemSettings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXSystemSettings)()
        End Get
    End Property

    Public ReadOnly Property T1163Codes() As _
            System.Data.Linq.Table(Of clsGXT1163Codes)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXT1163Codes)()
        End Get
    End Property

    Public ReadOnly Property T2042Codes() As _
            System.Data.Linq.Table(Of clsGXT2042Codes)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXT2042Codes)()
        End Get
    End Property

    Public ReadOnly Property T4Settings() As _
            System.Data.Linq.Table(Of clsGXT4Settings)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXT4Settings)()
        End Get
    End Property

    Public ReadOnly Property TaxRemittances() As _
            System.Data.Linq.Table(Of clsGXTaxRemittances)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXTaxRemittances)()
        End Get
    End Property

    Public ReadOnly Property TransactionCommoditiesExpense() As _
            System.Data.Linq.Table(Of clsGXTransactionCommoditiesExpense)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXTransactionCommoditiesExpense)()
        End Get
    End Property

    Public ReadOnly Property TransactionCommoditiesProduction() As _
            System.Data.Linq.Table(Of clsGXTransactionCommoditiesProduction)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXTransactionCommoditiesProduction)()
        End Get
    End Property

    Public ReadOnly Property TransactionDetails() As _
            System.Data.Linq.Table(Of clsGXTransactionDetails)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXTransactionDetails)()
        End Get
    End Property

    ''' <summary>
    ''' Like every property above, this one holds no cached state of its own; all state lives in the
    ''' shared DataContext.
    ''' </summary>
    Public ReadOnly Property Transactions() As _
            System.Data.Linq.Table(Of clsGXTransactions)
        Get
            Return Me.mobjDataContext.GetTable(Of clsGXTransactions)()
        End Get
    End Property

    ''' <summary>
    ''' Standard dispose pattern: the public Dispose passes True, which frees the managed context
    ''' and writer. The class declares no finalizer, so a False argument can only come from a
    ''' derived class's override path.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Makes a second call a no-op instead of disposing already-disposed objects again.
        If Not Me.disposedValue Then
            If disposing Then
                ' Disposing the context is what makes later table property accesses throw, so
                ' callers must finish all queries before Dispose.
                Me.mobjDataContext.Dispose()
                ' The writer is disposed even when debugging was never enabled, because it is
                ' created with every instance.
                Me.mobjDebugWriter.Dispose()
            End If
        End If
        ' This is set after the If block for either argument, so once any call has run, every
        ' later call skips the disposal block.
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Called by Using blocks and by explicit cleanup; it is the only public entry point for
    ''' disposal.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        ' Tells the garbage collector not to finalize this object, so a finalizer added by a
        ' derived class does not run after explicit disposal.
        GC.SuppressFinalize(Me)
    End Sub

End Class
