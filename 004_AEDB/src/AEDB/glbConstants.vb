' Holds the shared constants used across the namespace: a database version number; date, phone and
' currency format patterns; manual, database and folder file names; payroll tags; the keys naming
' mandatory account types; and an enum of remittance types.
Namespace AEDB
Class glbConstants
    Friend Const gcblnBeta As Boolean = False
    Friend Const cniDbVersion As Integer = 201304
    Friend Const gstrEMPTY_STRING As String = ""
    Friend Const decZero As Decimal = 0D
    ''' <summary>
    ''' Year, month, day order; when .NET formats with this pattern, the slash becomes the current
    ''' culture's date separator.
    ''' </summary>
    Friend Const cnsDatabaseDateFormat As String = "yyyy/MM/dd"
    ''' <summary>
    ''' Each 0 is a digit placeholder, so 1234567890 formats as (123) 456-7890.
    ''' </summary>
    Friend Const cnPhoneNumberFormat As String = "(000) 000-0000"
    
    ''' <summary>
    ''' The section before the semicolon formats positive values and the one after it formats
    ''' negatives without a minus sign. So 1234.5 gives 1,234.50, -1234.5 gives (1,234.50), and
    ''' zero, having no digits before the point, gives .00.
    ''' </summary>
    Friend Const cnsCurrencyFormat As String = "##,###,###.00;(##,###,###.00)"
    Friend Const cnsManualFileEnglish As String = "AgExpert Analyst.pdf"
    Friend Const cnsManualFileFrench As String = "Analyste AgExpert.pdf"

    ' Form Settings
    Friend Enum cneRemitType As Integer
        iCRA = 0
        iQuebec = 1
        iTag = 2
        iWCB = 3
    End Enum

    ' Folder Settings
    Friend Const gcstrDrillTemplateDirectory As String = "Drill"

    ''' <summary>
    ''' The same class number written with a period and with a comma as the decimal separator.
    ''' </summary>
    Friend Const gcstrCCAClassNumberTenPointOne As String = "10.1"
    Friend Const gcstrCCAClassNumberTenPointOneFR As String = "10,1"

    Friend Const gcstrBackupFolder As String = "Backup"
    Friend Const gcstrSupportFolder As String = "Support"
    Friend Const gcstrStarterFolder As String = "Conversion"
    Friend Const gcstrAgriStabilityFolder As String = "AgriStability"
    Friend Const gcstrDataFolder As String = "Data"
    Friend Const gcstrLogFolder As String = "Log"
    Friend Const gcstrSamplesFolder As String = "Samples"
    Friend Const gcstrSyncFolder As String = "Sync"
    Friend Const gcstrYearEndFolder As String = "SysBackup"

    ' Database Names
    Friend Const gcstrDatabaseSampleEnglish As String = "AgExpert Sample.agex"
    Friend Const gcstrDatabaseSampleFrench As String = "AgExpert Exemple.agex"
    Friend Const gcstrDatabaseStatic As String = "Static.ags"
    Friend Const gcstrDatabaseStarterEnglish As String = "StarterE.ag0"
    Friend Const gcstrDatabaseStarterFrench As String = "StarterF.ag0"
    Friend Const cnsPayrollTagGeneral As String = "GEN"
    Friend Const cnsPayrollTagRevCan As String = "REV"

    'Mandatory Account TYpes
    Friend Const cnsMandAcctRetainedEarnings As String = "RetainedEarningsAcct"
    Friend Const cnsMandAcctCurrentEarnings As String = "CurrentEarningsAcct"
    Friend Const cnsMandAcctCapitalGains As String = "CapitalGainsAcct"
    Friend Const cnsMandAcctCapitalLoss As String = "CapitalLossAcct"
    Friend Const cnsMandAcctGstReceived As String = "GstReceivedAcct"
    Friend Const cnsMandAcctGstPaid As String = "GstPaidAcct"
    Friend Const cnsMandAcctAccountsReceivable As String = "AccountsReceivableAcct"
    Friend Const cnsMandAcctAccountsPayable As String = "AccountsPayableAcct"
    Friend Const cnsMandAcctDepreciationExpense As String = "DepreciationExpenseAcct"
    Friend Const cnsMandAcctPSTReceived As String = "PSTReceivedAcct"
    Friend Const cnsMandAcctPSTPaid As String = "PSTPaidAcct"

    ''' <summary>
    ''' Nothing converted to Date is Date's default value, midnight on 1 January of year 1.
    ''' </summary>
    Friend Shared Readonly Property cndtEmptyDate As Date
        Get
            Return Nothing
        End Get
    End Property
End Class

End Namespace
