Friend NotInheritable Class glbConstants

#Region " Important Application-wide Constants "

    ' *** IMPORTANT ***  When releasing, change these things!!!!!

    ' *** And, of course don't miss the SQL Server structure update that occurs in Check Storage below. ***

    Friend Const gcblnBeta As Boolean = False

    ''' <summary>
    ''' Kept as six digits, year then month, because CurrentVersionString splits it at that
    ''' position.
    ''' </summary>
    Friend Const cniDbVersion As Integer = 202603

    ' *** Important: ***

    ' Ensure any structure changes made to the SQL Server database are also made to ConvertVersion().
    ' ****************

    Friend Const cnsVersionRegTag As String = "55"              ' AgInsightGet looks for this.

    Friend Const cnsTitleEnglish As String = "AgExpert Analyst 2026"
    Friend Const cnsTitleFrench As String = "Analyste AgExpert 2026"
    Friend Const cnsCopyrightYear As String = "2026"
    Friend Const cnsStandardFont As String = "Tahoma"
    Friend Const gcstrFontName As String = "Tahoma"

    ' FIELD MANAGER PRO IMPORT VERSION

    Friend Const cniFMProImportVersionMin As Integer = 200901
    ''' <summary>
    ''' This must match cniFMProImportVersionMin in yyyy-MM form, the same style that
    ''' CurrentVersionString produces.
    ''' </summary>
    Friend Const cnsFMProImportVersionMin As String = "2009-01"

    ' *************** END OF IMPORTANT NOTICE - END OF IMPORTANT NOTICE - END OF IMPORTANT NOTICE *****************

#End Region
#Region " Other Constants "

    ' Not-so-global constants.

    Friend Const cnsBackupCDDVD As String = "CD/DVD"

    ''' <summary>
    ''' This evaluates to 0.0625.
    ''' </summary>
    Friend Const cnsng16th As Single = (1.0F / 16.0F)         ' Width of 1/16 based on 0.1"

    ''' <summary>
    ''' Length of a key written as a GUID string, e.g. "3f2504e0-4f89-11d3-9a0c-0305e82c3301".
    ''' </summary>
    Friend Const cintGUIDLength As Integer = 36

    Friend Shared ReadOnly Property cndtEmptyDate As Date
        Get
            ' Nothing converted to Date is Date.MinValue, 1/1/0001 00:00:00, so empty-date checks
            ' compare against that value.
            Return Nothing
        End Get
    End Property

    Friend Shared ReadOnly Property CurrentVersionString As String
        Get
            ' The "####-##" pattern fills digits from the right, so 202603 gives "2026-03". This
            ' depends on cniDbVersion always having six digits; 20263 would give "202-63".
            Return cniDbVersion.ToString("####-##")
        End Get
    End Property

    Friend Const cnsSocialInsuranceNumberFormat As String = "000 000 000"
    ''' <summary>
    ''' Each "0" prints a digit, padding with leading zeros when the number is shorter than ten
    ''' digits.
    ''' </summary>
    Friend Const cnPhoneNumberFormat As String = "(000) 000-0000"
    Friend Const cnPhoneNumberFormatSpaceDash As String = "000 000-0000"
    Friend Const cnPhoneNumberFormatSpaceSpace As String = "000 000 0000"
    ''' <summary>
    ''' The backslashes make each dot a literal character instead of a decimal point, so 5551234567
    ''' gives "555.123.4567".
    ''' </summary>
    Friend Const cnPhoneNumberFormatDotDot As String = "000\.000\.0000"
    Friend Const cnPhoneNumberFormatClean As String = "000 000-0000"   ' used in ctlPhoneNumber

    ''' <summary>
    ''' The slashes and colons in this pattern are .NET's culture date and time separators, not
    ''' fixed characters. The output reads exactly as written only under a culture whose separators
    ''' are "/" and ":". HH is the 24-hour clock.
    ''' </summary>
    Friend Const cnsDatabaseDateTimeFormat As String = "yyyy/MM/dd HH:mm:ss"

    ' Currency format without decimal
    Friend Const cnsCurrencyFormatRL1 As String = "##,###,###.00"
    ''' <summary>
    ''' This format rounds rather than truncates, so 1234.56 gives "1,235".
    ''' </summary>
    Friend Const cnsCurrencyNoDecimal As String = "##,###,###"
    ''' <summary>
    ''' The value is padded to two digits, so 5 gives "05".
    ''' </summary>
    Friend Const cnsCurrencyJustDecimal As String = "00"
    ''' <summary>
    ''' Without a "0" before the point, values under one lose their leading digit: 0 gives ".00" and
    ''' 0.5 gives ".50". The KeepZero formats below give "0.00" and "0.50".
    ''' </summary>
    Friend Const cnsCurrencyFormat As String = "##,###,###.00;(##,###,###.00)"
    Friend Const cnsCurrencyFormatKeepZero As String = "##,###,##0.00;(##,###,##0.00)"
    ''' <summary>
    ''' The third section controls zero, and "#" there prints zero as an empty string. 0 gives "",
    ''' and -1234.5 gives "(1,234.50)".
    ''' </summary>
    Friend Const cnsCurrencyFormatBlankZero As String = "##,###,###.00;(##,###,###.00);#"
    Friend Const cnsCurrencyFormatKeepZeroBlankZero As String = "##,###,##0.00;(##,###,##0.00);#"

    Friend Const cnsCurrencyFormatWithDollar As String = "$##,###,###.00;($##,###,###.00)"                     ' used in TaxExpert
    Friend Const cnsCurrencyFormatKeepZeroWithDollar As String = "$##,###,##0.00;($##,###,##0.00)"
    Friend Const cnsCurrencyFormatBlankZeroWithDollar As String = "$##,###,###.00;($##,###,###.00);#"         ' used in TaxExpert
    Friend Const cnsCurrencyFormatKeepZeroBlankZeroWithDollar As String = "$##,###,##0.00;($##,###,##0.00);#" ' used in TaxExpert

    ''' <summary>
    ''' Up to three decimals show, and trailing zeros are dropped. 2.5 gives "2.5", and 1234.5678
    ''' rounds to "1,234.568".
    ''' </summary>
    Friend Const cnsQuantityFlexDecimalFormat As String = "##,###,###.###;(##,###,###.###);#"
    Friend Const cnsQuantityFlexDecimalFormatKeepZero As String = "##,###,###.###;(##,###,###.###)"
    Friend Const cnsQuantityFormat As String = "##,###,##0.000;(##,###,##0.000);#"
    Friend Const cnsQuantityFormatKeepZero As String = "##,###,##0.000;(##,###,##0.000)"
    Friend Const cnsUnitValueFormat As String = "###,##0.0000"

    ''' <summary>
    ''' There is no integer placeholder, so 0.5 gives ".5000".
    ''' </summary>
    Friend Const cnsPercentFormat As String = ".0000"     ' good enough to display a default ITC rate like 13.577723.  (and also 37.7778%)

    Friend Const gcstrRptPercentFormatKeepZero As String = "##0.000;(##0.000)"
    ''' <summary>
    ''' The &lt;DEC&gt; token has to be replaced with decimal digit placeholders before this string
    ''' can act as the wanted format.
    ''' </summary>
    Friend Const gcstrRptPercentFormatKeepZeroVariableDecimals As String = "##0.<DEC>;(##0.<DEC>)"

    Friend Const cnsPasswordUniversal As String = "settler"
    Friend Const cnsManualFileEnglish As String = "AgExpert Analyst.pdf"
    Friend Const cnsManualFileFrench As String = "Analyste AgExpert.pdf"

    Friend Const cnsDebug As String = "debug"        ' used in Startup.vb via the DEBUG command on the SHELL to allow debug menu during runtime.
    Friend Const cnsAutomation As String = "/automation"

    Friend Const gcstrBlankSerialNumber As String = "0000-00-0000"

    ''' <summary>
    ''' Only GL is given a value; each later member takes the next integer. Inserting or reordering
    ''' members shifts every value after that point.
    ''' </summary>
    Friend Enum genmDrilldownReportType As Integer
        GL = 0
        GLCash
        GLByDate
        GLByMinMaxDate
        GLByMinMaxDateCash
        GLByList
        GlByListCash
        TransDetail
        TransDetailByCCA
        TransEdit
        APDetail
        ARDetail
        CapitalAssets
        InventoryDetail
        SalesPurchaseDetail
        AccountReference
        AccountReferenceCash
        T4Grid
        T4SummaryGrid
        RL1Grid
        RL1SummaryGrid
        PayCheque
        CAISDrillDownInv
        CAISDrillDownRecStarting
        CAISDrillDownRecEnding
        CAISDrillDownPayStarting
        CAISDrillDownPayEnding
        CAISDrillDownPerish
    End Enum

    ''' <summary>
    ''' The values run 0 to 3 in declaration order, so reordering changes them.
    ''' </summary>
    Friend Enum genmEditMode As Integer
        intReadOnly = 0
        intEdit
        intNew
        intDelete
    End Enum

    ''' <summary>
    ''' The values run 0 to 2 in declaration order, so reordering changes them.
    ''' </summary>
    Friend Enum genmQueueOption As Integer
        Print = 0
        Preview
        GetDocument
    End Enum

    Friend Enum genmOleDbExceptions As Integer
        UnrecognizedDbFormat = -2147467259
    End Enum

#End Region

#Region " Global String Constants "

#Region " Toolbar Button Constants "

    Friend Const gcstrXMLGroupTB As String = "Toolbar"
    Friend Const gcstrTbDisplayed As String = "Displayed"
    Friend Const gcstrTbHide As String = "Hide"
    Friend Const gcstrTbDefaultString As String = "1,3,6,7,8,9,50,10,11,5,33,32,34,40,41,42,43,38,37,13,14,15,18,17,25,23,4,52,24"

#End Region
#Region " General File Extensions "

    Friend Const cnsFMOutfileExtension As String = ".fme"

#End Region
#Region " Drill "

    Friend Const gcstrDrillTemplateDirectory As String = "Drill"
    Friend Const gcstrDrillExportPrefix As String = "Drill - "
    Friend Const gcstrExcelTemplateExtension As String = ".xlt"

#End Region
#Region " C.C.A. Class numbers "

    Friend Const gcstrCCAClassNumberTenPointOne As String = "10.1"
    ''' <summary>
    ''' This is the same class number written with a French decimal comma, so matching code has to
    ''' check both forms.
    ''' </summary>
    Friend Const gcstrCCAClassNumberTenPointOneFR As String = "10,1"

#End Region
#Region " Database XML Field names "

    Friend Const gcstrXMLGroupDB As String = "DATABASE"
    Friend Const gcstrDbLastAccountantDirectory As String = "LastAccountantDirectory"
    Friend Const gcstrDbLastOpenDirectory As String = "LastOpenDirectory"
    Friend Const gcstrDbLastReportExportFormat As String = "LastReportExportFormat"
    Friend Const gcstrDbLastReportExportDirectory As String = "LastReportExportDirectory"
    Friend Const gcstrDbLastBankStatementImportDirectory As String = "LastBankStatementImportDirectory"
    Friend Const gcstrDbRestoreFromDirectory As String = "RestoreFromDirectory"
    Friend Const gcstrDbCurrentDatabase As String = "CurrentDatabase"
    Friend Const gcstrDbReportZoom As String = "ReportZoom"
    Friend Const gcstrDbFMPro As String = "FMPro"

#End Region
#Region " XML Field names that will be obsoleted once full XML settings conversion is completed "

    Friend Const gcstrXMLGroupFP As String = "FormPositions"
    Friend Const gcstrXMLGroupWS As String = "FormWindowStates"
    Friend Const gcstrXMLGroupDialog As String = "DialogSize"
    Friend Const gcstrXMLGroupTP As String = "TIPS"
    Friend Const gcstrXMLGroupOptionalMessages As String = "OPTIONALMESSAGES"

#End Region
#Region " Folders & file structures "

    ' General Path Constants
    Friend Const gcstrBackupFolder As String = "Backup"
    Friend Const gcstrSupportFolder As String = "Support"
    Friend Const gcstrStarterFolder As String = "Conversion"
    Friend Const gcstrAgriStabilityFolder As String = "AgriStability"
    Friend Const gcstrDataFolder As String = "Data"
    Friend Const gcstrLogFolder As String = "Log"
    Friend Const gcstrSamplesFolder As String = "Samples"
    Friend Const gcstrSyncFolder As String = "Sync"
    Friend Const gcstrYearEndFolder As String = "SysBackup"

    ' Sample Databases
    Friend Const gcstrDatabaseSampleEnglish As String = "AgExpert Sample.agex"
    Friend Const gcstrDatabaseSampleFrench As String = "AgExpert Exemple.agex"

    ' Basic databases
    Friend Const gcstrDatabaseStatic As String = "Static.ags"
    Friend Const gcstrDatabaseStarterEnglish As String = "StarterE.ag0"
    Friend Const gcstrDatabaseStarterFrench As String = "StarterF.ag0"

    ' ******* DATABASE AND BACKUP FILE EXTENSIONS *******
    ' See ctlTree.vb for the function that identifies an AgExpert file (several references in Form1.vb as well).

    ' Analyst 2012 Extensions and new structure for all Databases, Backups and Sync'd Databases, except for Snapshots.
    ' Data stored in a file with the Application ID appended at the beginning of the filename.
    ' Databases are compressed with System.IO.Compression.DeflateStream for the HUGE reduction in filesize (52K versus 8.2Meg for an average storm client data file).
    ' Backups are compressed the same as databases, but also are zipped & password protected.  This is required by Safecopy as well.

    Friend Const gcstrExtensions2012DataFileClient As String = ".aga"   ' Single file replacement for 3 (.ribMM / .ribPR / .rib0) plus encrypted setting/saved reports file

    ' Snapshot & Transfer Files
    ' Naming used for Data Coming/Going to/from Professionals
    ' Data is not compressed or encoded
    ' .agexsnapshot files are the backup files used to load into the Professional Databases as time goes along.
    ' .agaccsnapshot files are the Professional Database files.
    Friend Const gcstrExtensionsSnapshotClient As String = ".agexsnapshot"
    Friend Const gcstrExtensionsSnapshotAccountant As String = ".agaccsnapshot"

    ' Analyst 200704 
    Friend Const gcstrExtensionsDataFileClient As String = ".agex"
    Friend Const gcstrExtensionsDataFileAccountant As String = ".agacc"
    Friend Const gcstrExtensionsBackupClient As String = ".agexbackup"   ' .agexbackup files are the complete upgrade backups SafeCopy pulls down, password protected zips (previously called *.ag0 or *.ag0.zip)
    Friend Const gcstrExtensionsBackupAccountant As String = ".agaccbackup" ' .agaccbackup files are the complete upgrade backups SafeCopy pulls down, password protected zips
    'Hours Sync'd
    Friend Const gcstrExtensionsTransferToClient As String = ".agextransfer"
    Friend Const gcstrExtensionsTransferToAccountant As String = ".agacctransfer"

    ' Format for Payroll Company
    Friend Const cnsPayrollTagGeneral As String = "GEN"
    Friend Const cnsPayrollTagRevCan As String = "REV"

    Friend Const cnsBenefitT4BoxDefault As String = ""
    Friend Const cnsBenefitRL1BoxDefault As String = ""

    Friend Const cnsCRAXMLName As String = "CRA.xml"

    ' Settings XML filename
    Friend Const gcstrSettingsXMLName As String = "Finance.xml"
    ' Language XML filename 
    Friend Const gcstrLanguageXMLName As String = "Language.xml"

#End Region
#Region " Registry Constants "

    ''' <summary>
    ''' VB does not treat backslash as an escape character, so this string holds each backslash
    ''' twice.
    ''' </summary>
    Friend Const cnsFieldManagerPROKey As String = "Software\\AgExpert\\FMPRODesktop"
    Friend Const cnsFieldManagerPROKeyValue As String = "InstallDir"

    Friend Const cnsAnalyst2012Key As String = "Software\\AgExpert\\Analyst"
    Friend Const cnsAnalyst2012KeyValue As String = "InstallDir"

#End Region

#End Region

    ' The standard height for a row in an account grid.
    Friend Const cnsRowHeight As Integer = 16

    ' The standard timer interval used to clear the statusbar
    Friend Const cnsTimerInterval As Integer = 75

    ' Decimal Formats for Screen Entry / Grand Totals in Cash Book
    '
    'external : OK
    'Currency DECIMAL(23,2)
    'Quantity DECIMAL(23,3)

    ' Note that the internal calculations are done on a DECIMAL(38,8) so that maximum accuracy can be maintained.
    ' Slightly weird values are obtained by using the database calculator on DECIMAL(23,2) numbers.
    ' But the screen values cannot actually exceed those minimum/maximum values if using a DECIMAL(23,2) or DECIMAL(23,3) variable internally.

    ' External database field representing Inventory Value Per Unit much use zero decimals only for internal values
    'external : OK

    'enterprise : OK
    'Inventory DECIMAL(23,2)
    'Unit Value DECIMAL(5,4)
    'Sales Investment Credit DECIMAL(5,4)
    'Purchase investment Credit DECIMAL(5,4)

    'commodity : OK 
    'Inventory DECIMAL(23,2)
    'Unit Value DECIMAL(13,4)

    ' Professional Test
    ' enterprise - All Other Values (to include Unit Value) should match Legacy Minimum and Maximum values
    ' commodity - All Other Values (to include Unit Value) should match Legacy Minimum and Maximum values

    ' Legacy AUTOTOTALS
    'external
    'Value DECIMAL  (?)

    'commodity
    'Unit Value   DECIMAL  (-999,999,999,9999 to 999,999,999,9999)    
    'Inventory   DECIMAL  (-999,999,999,99 to 999,999,999,99)

    ' Unplaced Values
    ' Quantity INT ( -99,999,989 to 99,999,989), but set at DECIMAL(11,3)
    ' .Quantity ( -99,999,999,999 to 99,999,999,999), but set at DECIMAL(14,3)
    ' CAISAcres INT ( 0 to 99,999,989)

    ' These are the Core "Max" and "Min" constants used in Analyst

    Friend Const cndCurrencyMax As Decimal = 99999999.99D
    ''' <summary>
    ''' This is the exact negative of cndCurrencyMax, so the allowed range is symmetric: two
    ''' decimals and at most eight integer digits.
    ''' </summary>
    Friend Const cndCurrencyMin As Decimal = -99999999.99D
    Friend Const cndQuantityMax As Decimal = 99999999.999D
    ''' <summary>
    ''' Quantities keep three decimals, matching the three decimal places of cnsQuantityFormat. The
    ''' maximum displays as "99,999,999.999".
    ''' </summary>
    Friend Const cndQuantityMin As Decimal = -99999999.999D

    ' Note that the internal calculations are done on a DECIMAL(38,8) so that maximum accuracy can be maintained.

    Friend Const cndPercentCommodityMin As Decimal = 0D
    ''' <summary>
    ''' Enterprise percentages may not be zero, while commodity percentages may, since
    ''' cndPercentCommodityMin is 0.
    ''' </summary>
    Friend Const cndPercentEnterpriseMin As Decimal = 0.1D
    Friend Const cndPercentMax As Decimal = 100D
    ''' <summary>
    ''' This stays just under 100 and allows three decimals.
    ''' </summary>
    Friend Const cndWCBRateMax As Decimal = 99.999D

    Friend Const cndCAISAcresMax As Decimal = 99999.999D

End Class
