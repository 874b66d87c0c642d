' Converts a source database, reached through a shared import data helper, into a newly created
' destination database, and collects conversion problems into a report and log files. MassConvert
' connects to the source, checks its version and year end, creates the destination and hands off
' to Convert. Convert resets the error state and runs DoRebuildFunctions, an ordered chain of
' pre-conversion checks, before DoConvert, then turns the outcome into success and report flags
' and deletes the destination when conversion fails. The receivable and payable balance checks can
' adjust opening-balance transaction detail records in memory, and they leave the adjusted records
' in fields for later steps. The source connection is held in a Shared field, so ConnectAGA must
' run before any validation and DisconnectAGA closes it afterwards.
Imports System.Data.SqlServerCe
Imports System.IO

Namespace AEDB
Partial Public Class AEImport
#Region " Member Variables and Constants "

	''' <summary>
	''' Shared, so every AEImport instance, including the one MassConvert creates, reads the
	''' connection opened by ConnectAGA; each ConnectAGA call replaces it with a new helper.
	''' </summary>
	Private Shared mobjImportDatahelper As clsImportDataHelper
	Private mobjCurrentFiscalYear As clsGXFiscalYears
	Private mobjPastFiscalYear As clsGXFiscalYears
	''' <summary>Nothing language specific should be entered into the database.</summary>
	''' <remarks>Therefore it is always set to the neutral language</remarks>
	Private mculNeutralImport As System.Globalization.CultureInfo

	'We need some specific database version numbers
	Private Const mcintDBVersion201204 As Integer = 11204
	''' <summary>
	''' IsValidVersion accepts a source only when the Version in Database_Info equals 11204 or
	''' 11205; any other number is rejected.
	''' </summary>
	Private Const mcintDbVersion201205 As Integer = 11205
	Private Const cnsYes As String = "Y"
	Private Const cnsNo As String = "N"
	Private Const cnsCAISYearAll As String = "0000"
	Private Const cnsPEIResaleAccounts As String = "PEIResaleAccounts"
	Private Const cnsPEIPerishableSaleReceivedDate As String = "PEIPerishableSaleReceivedDate"
	Private Const cnsYearMin As Integer = 1900
	Private Const cnsFrenchPayroll As String = "VR"
	''' <summary>
	''' Passed to CheckArApPayments in DoRebuildFunctions, the payables code "Y" first and then the
	''' receivables code "H".
	''' </summary>
	Private Const cnsTnPaybPmt As String = "Y"
	Private Const cnsTnRecvPmt As String = "H"
	Public Const cnsTnBank As String = "B"

	'Transaction Details constants
	Private Const cnsAccountTypeBank As String = "B"
	Private Const cnsAccountTypeCreditCard As String = "R"
	Private Const cnsDcAll As String = "A"
	Private Const cnsDcOpenBal As String = "O"
	Private Const cnsDcWithdrawal As String = "W"
	Private Const cnsDcDeposit As String = "D"
	Private Const cnsDcInventory As String = "I"
	Private Const cnsDcBankTrans As String = "B"
	Private Const cnsDcPayable As String = "P"
	Private Const cnsDcReceivable As String = "R"
	Private Const cnsDcGj As String = "G"
	Private Const cnsDcPayroll As String = "E"

	'Minimum version of POS for which it becomes necessary to replace Analyst table values with POS table values...
	Private Const cniPOSEditMinVersion As Integer = 10901

	Private Const cnsDecAdjustedCostMaxValue As Decimal = 99999999.99D

	Private mdicGradeMap As Dictionary(Of Integer, Integer)
	Private mdicCommodityTypeMap As Dictionary(Of Integer, mgrGXStatic.genmAgriStabilityCommodityType)
	Private mdicCommodities As Dictionary(Of Integer, clsGXAgriStabilityCommodities)
	Private mdicCommoditiesAdded As Dictionary(Of Integer, String)
	Private lstAgristabilityCommodityIDs As List(Of String)

#End Region

#Region " Old GTS methods mapped to GX methods "
	Private mstrBusinessInfoProvince As String
	Private mdtmMinimumDate As DateTime
	Private mstrBusinessType As String
	Private mstrAccountsReceivableGUID As String
	Private mstrAccountsPayableGUID As String
	Private mobjMandatoryOld As iclsMandatoryInfo
	Private mdctAccountMap As Dictionary(Of Integer, String)
	Private mdctExpenseCategories As Dictionary(Of String, String)
	Private mdctAcctNoExpenseCategories As Dictionary(Of Integer, String)
	Private mdctEnterpriseMap As Dictionary(Of Integer, String)
	''' <summary>
	''' Card type codes passed to iprvCardFile.GetBalance: "U" totals customer cards for
	''' CheckRecBalance, and "S" totals supplier cards for CheckPayBalance.
	''' </summary>
	Private Const cnsCardTypeCustomer As String = "U"
	Private Const cnsCardTypeSupplier As String = "S"
	Private Const cnsCardTypePersonal As String = "R"
	Private cnsIsCompany As String
	Private mdctContactsMap As Dictionary(Of Integer, String)
	Private mdctCCAScheduleMap As Dictionary(Of String, String)
	Private mdctCCASchedule101Map As Dictionary(Of Integer, String)
	Private mdctCapitalAssetMap As Dictionary(Of Integer, String)
	Private mdctCapAssetAddedByConversion As Dictionary(Of Integer, String)
	Private mdctPayrollBenefitsMap As Dictionary(Of Integer, String)
	Private mdctPayrollDeductionsMap As Dictionary(Of Integer, String)
	Private mdctPayrollPayTypesMap As Dictionary(Of Integer, String)
	Private mdctPayrollEmployeesMap As Dictionary(Of Integer, String)
	Private mdctEmployeeTaxTableMap As Dictionary(Of Integer, String)
	Private mintPayrollInfoRemitLength As Integer
	Private mintPayrollWCBRemitLength As Integer
	Private mdctPayrollRemittanceRDMap As Dictionary(Of String, String)
	Private mdctPayrollRemittanceWCBMap As Dictionary(Of Integer, String)
	Private mdctChequeTemplateMap As Dictionary(Of Integer, String)
	Private mdctInvoiceTemplateMap As Dictionary(Of Integer, String)
	Private cnsPaymentMethodCash As String
	Private cnsPaymentMethodCharge As String
	Private cnsPaymentMethodCreditCard As String
	Private cnsPaymentMethodCheque As String
	Private mdctTransactionsMap As Dictionary(Of Integer, String)
	Private mdctTransactionDetailsMap As Dictionary(Of Integer, String)
	Private mdctOldInvoiceQ As Dictionary(Of Integer, Integer)
	Private mdctOldChequeQ As Dictionary(Of Integer, Integer)
	Private mdctGSTTaxRemittances As Dictionary(Of Integer, String)
	Private mdctPSTTaxRemittances As Dictionary(Of Integer, String)
	Private mdctPayChequesMap As Dictionary(Of Integer, String)
	Private mdctMemorizedTransactionMap As Dictionary(Of Integer, String)
	Private mdctBankRecMap As Dictionary(Of Integer, String)
	Private mdctCommodityMap As Dictionary(Of Integer, String)
	Private mdctAccountComparisonReportMaps As Dictionary(Of Integer, String)
	Private mdctAccountComparisonReportCategories As Dictionary(Of String, String)
	'Data dictionary stores the ClassCode & TaxYear for each new HSF guid, which will be used to map the SpreadHsf Guid while copying classbudget
	Private mdctHSFHistory As Dictionary(Of Integer, iclsHSFHistory)
	Private mdctOldBankRecTransactionsMap As Dictionary(Of Integer, String)

#End Region

#Region " Export specific methods "

	Private mintPrefBankAcctNo As Integer
	Private mstrPSTName As String
	Private mstrGSTName As String

#End Region

#Region " Progress Bar Declarations "

	Public Event UpdateProgressBegin As UpdateProgressBeginEventHandler
	Public Event UpdateProgress As UpdateProgressEventHandler
	Public Event UpdateProgressDone As UpdateProgressDoneEventHandler

#End Region

#Region " Long Error Report Variables "
	Private mstrCurrentModule As String
	Private mstrErrID As String
	Private mblnIssue As Boolean
	Private mstrLog As String
	''' <summary>
	''' Built by CreateErrorReportDataSet as one table named "Table" whose rows are Module,
	''' MessageType, ID and Error; it stays Nothing until Convert runs.
	''' </summary>
	Private mobjErrors As DataSet
	''' <summary>
	''' Cleared at the start of each Convert and read by ProcessErrors, which casts every entry to
	''' iclsConversionError and uses its eErrType to pick the critical or informational log.
	''' </summary>
	Private malErrors As ArrayList
	Private mstrLogImportPath As String
	Private mstrLogSourceFile As String
	Private mstrLogDestFile As String

#End Region

#Region "member variables to set voidedinBR status"
	''' <summary>
	''' Opening-balance detail records that passed AdjustRecBalance or AdjustPayBalance. The RE
	''' record is shared, so a payables adjustment builds on a retained earnings record already
	''' changed by the receivables adjustment.
	''' </summary>
	Private mobjTransDetailAP As iclsTransactionsDetails
	Private mobjTransDetailAR As iclsTransactionsDetails
	Private mobjTransDetailRE As iclsTransactionsDetails
	''' <summary>
	''' Set to True only when the matching adjustment rebalanced successfully; nothing in this code
	''' resets them.
	''' </summary>
	Private mblnModifiedAR As Boolean
	Private mblnModifiedAP As Boolean
#End Region

#Region " Public Methods "

	''' <summary>
	''' Returns every current row with no filter, sorted by MessageType ascending, so rows with the
	''' same title group together. It needs CreateErrorReportDataSet to have run first.
	''' </summary>
	Public Function GetConversionErrorReportData() As DataView
		Return New DataView(mobjErrors.Tables("Table"), "", "MessageType ASC", DataViewRowState.CurrentRows)
	End Function

	''' <summary>A method to handle the conversion in a one method call for all the prep necessary for
	''' conversion to 13.
	''' </summary>
	''' <param name="strSource">should be the full path and file to AGA</param>
	''' <param name="strDestFile">Should be the full path and file name to new GX database to be created</param>
	''' <param name="strLanguage">Should be the language code for the current language setting</param>
	''' <returns>TRUE when successful, FALSE when not.</returns>
	''' <remarks>4/21/2013</remarks>
    Public Function MassConvert(ByVal strSource As String, ByVal strDestFile As String, ByVal strLanguage As String) As Boolean

        ' Runs outside the Try, so a failed connection returns False at once, with no message and
        ' no Finally cleanup.
        If Not ConnectAGA(strSource) Then
            Exit Function
        End If

        Dim blnCreated As Boolean = False

        Try

            Call glbCulture.SetLanguage(strLanguage)

            ' A fresh instance still sees the connection opened above, because the helper field is
            ' Shared.
            Dim objImport As New AEImport

            If Not objImport.IsValidVersion Then

                utlMsg.ShowMessage(5117, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)

                Return False
            End If

            ' Exit Function returns False, the default Boolean value, after the message is shown.
            If Not objImport.IsValidYearEnd Then

                utlMsg.ShowMessage(5126, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)

                Exit Function
            End If

            If Not CreateDatabase(strDestFile) Then

                Return False
            End If
            ' The Catch block deletes the destination only when it was created on this call, so an
            ' existing file is never removed if creation never happened.
            blnCreated = True

            Dim blnSuccess As Boolean = Nothing
            Dim blnShowReport As Boolean = Nothing
            Dim strExceptionMessage As String = String.Empty
            Dim dvwReportData As DataView = Nothing

            Call objImport.Convert(strSource, strDestFile, strLanguage, blnSuccess, blnShowReport, strExceptionMessage, dvwReportData)
            ' Convert's return value is ignored and the outcome is read from the ByRef blnSuccess.
            ' On a failed conversion the destination is closed and deleted; on success with or
            ' without a report nothing more is done here.
            If blnSuccess = True And blnShowReport = False Then
            ElseIf blnSuccess = False Then
                Call utlGXDatabase.CloseDatabase()
                Call utlGXDatabase.DeleteFile(strDestFile)
            End If

            Return blnSuccess

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
            If blnCreated Then
                Call utlGXDatabase.CloseDatabase()
                Call utlGXDatabase.DeleteFile(strDestFile)
            End If
        Finally

            ' Finally runs on every exit from the Try, including the early Returns after failed
            ' validation, so the destination is closed and the source disconnected each time.
            Call utlGXDatabase.CloseDatabase()
            Call DisconnectAGA()

        End Try

    End Function

#End Region

#Region " Create the Error Report DataSet "

	''' <summary>Initializes the error reporting</summary>
	''' <remarks>In version 13 and older, this was known as CreateDB methods</remarks>
	Private Sub CreateErrorReportDataSet()
		' Rebuilds the report from scratch on each call, so rows from an earlier conversion never
		' carry over.
		mobjErrors = New DataSet
		mstrErrID = String.Empty
		mstrCurrentModule = String.Empty
		' Add a table: Build the column schema
		mobjErrors.Tables.Add("Table")
		With mobjErrors.Tables("Table").Columns
			.Add("Module")
			.Add("MessageType")
			.Add("ID")
			.Add("Error")
		End With

		' Marks rows unchanged; they still count as CurrentRows for GetConversionErrorReportData.
		mobjErrors.AcceptChanges()

	End Sub

	''' <summary>
	''' strTable fills the Module column; the four values go into Module, MessageType, ID and Error
	''' in that order.
	''' </summary>
	Private Sub AddToDataSet(ByVal strTable As String, ByVal strErrType As String, ByVal strID As String, ByVal strError As String)
		With mobjErrors.Tables("Table").Rows
			.Add(New String() {strTable, strErrType, strID, strError})
		End With

		mobjErrors.AcceptChanges()
	End Sub

#End Region

	''' <summary>
	''' Creates a new helper each time and returns whatever OpenConnection reports for the
	''' connection string built from strFile.
	''' </summary>
	Public Shared Function ConnectAGA(ByVal strFile As String) As Boolean
		mobjImportDatahelper = New clsImportDataHelper
		Return (mobjImportDatahelper.OpenConnection(BuildConnectionString(strFile)))

	End Function
	''' <summary>
	''' Assumes ConnectAGA has run; otherwise the Shared helper is Nothing.
	''' </summary>
	Public Shared Sub DisconnectAGA()

		Call mobjImportDatahelper.CloseConnection()

	End Sub

#Region " Validation Methods "

	''' <summary>
	''' Returns False when no connection is open. Otherwise it reads one integer from Database_Info,
	''' so 11205 gives True and 11206 gives False.
	''' </summary>
	Public Function IsValidVersion() As Boolean
		If Not mobjImportDatahelper.IsDBOpen Then
			Return False
		End If

		'Check for appropriate version numbers
		Select Case mobjImportDatahelper.GetItemInteger("SELECT Version FROM Database_Info")
			Case mcintDBVersion201204, mcintDbVersion201205
				Return True

			Case Else
				Return False

		End Select

	End Function

	''' <summary>
	''' When creation fails, any file left at the path is deleted first. The pending glbError is
	''' shown and False is returned whether or not that delete succeeds.
	''' </summary>
	Private Function CreateDatabase(ByVal strDestFile As String) As Boolean

		'Create the database
		If Not utlGXDatabase.CreateDatabase(strDestFile) Then
			If System.IO.File.Exists(strDestFile) Then
				'Delete the file
				If Not utlGXDatabase.DeleteFile(strDestFile) Then

					glbError.ShowError()
					Return False
				End If
			End If

			glbError.ShowError()

			Return False
		End If

		Return True

	End Function

	''' <summary>
	''' Returns False only when the destination cannot be created, and the ByRef outputs are then
	''' left untouched; in every other case it returns True and reports the outcome through
	''' blnSuccess and blnShowReport. Rebuild failure or conversion failure gives False/True,
	''' success with issues gives True/True, and a clean success gives True/False.
	''' </summary>
	Public Function Convert(ByVal strSourceFile As String, ByVal strDestFile As String, ByVal strLanguage As String, _
	ByRef blnSuccess As Boolean, ByRef blnShowReport As Boolean, ByRef strExceptionMessage As String, ByRef objReportData As DataView) As Boolean

		Call glbCulture.SetLanguage(strLanguage)

		Dim strLogPath As String
		Dim strLogTargetFile As String
		Dim strLogSourceFile As String

		'Create the new database
		If Not CreateDatabase(strDestFile) Then
			Return False
		End If

		' mblnIssue is reset so that issues from an earlier run on this instance do not force a
		' report.
		malErrors.Clear()
		Call glbError.ClearError()
		mblnIssue = False

		Call CreateErrorReportDataSet()

		' Labels the extra glbError row added after the run, unless a later step changes the
		' current module.
		mstrCurrentModule = "Rebuild"

		'Rebuilding must be done before the conversion process
		If Not DoRebuildFunctions() Then
			blnSuccess = False
			blnShowReport = True
		Else
			If Not DoConvert() Then
				'Convert failed
				blnShowReport = True
				blnSuccess = False
			Else
				If mblnIssue Then
					'Successful conversion with issues
					blnShowReport = True
					blnSuccess = True
				Else
					'Successful conversion with no issues
					blnShowReport = False
					blnSuccess = True
				End If
			End If
		End If

		' Log folder under the user's Personal (Documents) folder. File names are appended later,
		' so a source C:\data\farm.aga logs to ...\Analyst\Log\IsValidErr -farm.aga.log.
		strLogPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Analyst\Log\"

		If blnShowReport Then

			' ProcessErrors gets the folder, not a file, and adds its own Critical- or InfoOnly-
			' file names.
			Call ProcessErrors(strLogPath, strSourceFile, strDestFile)

			strLogSourceFile = System.IO.Path.GetFileName(strSourceFile)
			strLogTargetFile = System.IO.Path.GetFileName(strDestFile)

			' A pending glbError from the run becomes one more report row with an empty
			' MessageType. When it carries an exception, that exception's message is also passed
			' back in strExceptionMessage.
			If glbError.HasError Then
				'Log the error
				If glbError.ErrorExp IsNot Nothing Then
					Call AddToDataSet(mstrCurrentModule, String.Empty, mstrErrID, glbError.ErrorMessage)
					'Pass the Exception Message to Harmony Error Reporting
					strExceptionMessage = glbError.ErrorExpMessage
					strLogPath += "IsValidErrr -" & strLogSourceFile & ".log"
					Call WriteLog(strLogPath, strSourceFile, strDestFile, glbError.ErrorMessage, True)
				Else
					Call AddToDataSet(mstrCurrentModule, String.Empty, mstrErrID, glbError.ErrorMessage)
					strLogPath += "IsValidErr -" & strLogSourceFile & ".log"
					Call WriteLog(strLogPath, strSourceFile, strDestFile, glbError.ErrorMessage, True)
				End If

			End If

			' The report view is filled only when a report is due; otherwise objReportData keeps
			' the value the caller passed in.
			objReportData = GetConversionErrorReportData()

		End If


		' Closed before the delete below, so the file is not held open when it is removed.
		Call utlGXDatabase.CloseDatabase()

		If Not blnSuccess Then
			'Conversion failed only then delete the file
			Call utlGXDatabase.DeleteFile(strDestFile)
		End If

		Return True

	End Function

	''' <summary>
	''' Each collected error is written to a log and added as a report row. Abort errors go to
	''' Critical-&lt;source&gt;.log under the critical title, and the others go under the info
	''' title. The InfoOnly-&lt;source&gt;.log path is assigned when the first informational error
	''' is met.
	''' </summary>
	Private Sub ProcessErrors(ByVal strImportPath As String, ByVal strSourceFile1 As String, ByVal strDestFile1 As String)

		Dim strInfoTitle As String
		Dim strCriticalTitle As String
		Dim intInfoCount As Integer
		Dim blnInfoHeader As Boolean
		Dim objError As iclsConversionError
		Dim strTitle As String

		Dim strLogSourceFile As String
		Dim strLogTargetFile As String
		Dim strImportPathCopy As String

		If malErrors.Count > 0 Then
			strInfoTitle = utlMsg.GetString(5192, "", "", "")
			strCriticalTitle = utlMsg.GetString(5193, "", "", "")
			intInfoCount = 0
			blnInfoHeader = False

			'Write out the errors
			strLogSourceFile = IO.Path.GetFileName(strSourceFile1)
			strLogTargetFile = IO.Path.GetFileName(strDestFile1)
			strImportPathCopy = strImportPath

			For Each objError In malErrors
				If objError.eErrType = AEImport.menmErrType.intAbort Then
					strTitle = strCriticalTitle
					If blnInfoHeader Then
						strImportPath = strImportPathCopy & "Critical-" & strLogSourceFile & ".log"
					Else
						strImportPath = strImportPathCopy & "Critical-" & strLogSourceFile & ".log"
					End If

					Call WriteLog(strImportPath, strLogSourceFile, strLogTargetFile, objError.ErrorMessage, True)

				Else
					intInfoCount += 1
					strTitle = strInfoTitle
					If intInfoCount = 1 Then
						strImportPath = strImportPathCopy & "InfoOnly-" & strLogSourceFile & ".log"
						blnInfoHeader = True
					End If
					Call WriteLog(strImportPath, strLogSourceFile, strLogTargetFile, objError.ErrorMessage, False)
				End If

				' The title becomes MessageType, so the sorted report lists critical and
				' informational rows in separate groups.
				Call AddToDataSet(objError.ConversionModule, strTitle, objError.ID, objError.ErrorMessage)

			Next objError

		End If

	End Sub

	''' <summary>
	''' Checks run in a fixed order, each guarded by blnOk, so the first failure skips all the rest
	''' and returns False. Most failures add an abort error with a code. SetPrimary failing only
	''' sets mblnIssue, and a bank detail without a bank account only adds an info error and lets
	''' the checks continue. An exception is stored in glbError and also returns False.
	''' </summary>
	Private Function DoRebuildFunctions() As Boolean

		Dim blnOk As Boolean = True
		Dim iAcctNo As Integer

		Dim intValue As Integer

		Try

			If blnOk Then
				' primaries exist
				If Not iprvAccounts.SetPrimary Then
					' just a warning at this time
					mblnIssue = True
				End If
			End If

			If blnOk Then
				' The value iAcctNo holds after this call is put into message 5151.
				If Not CheckAcctRefs(iAcctNo) Then
					blnOk = False
					AddConversionError(utlMsg.GetString(5151, iAcctNo.ToString, "", ""), "2-09", menmErrType.intAbort)
				End If
			End If

			If blnOk Then
				' mandatory info exists
				If Not iprvMandatoryInfo.Check(intValue) Then
					blnOk = False
					mblnIssue = True
					AddConversionError(utlMsg.GetString(5150, intValue.ToString, "", ""), "2-08", menmErrType.intAbort)
				End If
			End If

			If blnOk Then
				' perfect balance
				If Not CheckBalance(True) Then
					blnOk = False
					AddConversionError(utlMsg.GetString(5149, "", "", ""), "2-07", menmErrType.intAbort)
				End If
			End If

			If blnOk Then
				If Not CheckArApPayments(cnsTnPaybPmt) Then
					blnOk = False
					AddConversionError(utlMsg.GetString(5148, "", "", ""), "2-05", menmErrType.intAbort)
				End If
			End If

			If blnOk Then
				If Not CheckArApPayments(cnsTnRecvPmt) Then
					blnOk = False
					AddConversionError(utlMsg.GetString(5147, "", "", ""), "2-06", menmErrType.intAbort)
				End If
			End If

			'Need to set 1.1 and 1.2 conversion issues to vbNo
			'Bank details without bank accounts will not be converted to GX. Do not error during pre-conversion test
			If blnOk Then
				If Not CheckBankDetailWithNoBankAccount() Then
					blnOk = True
					AddConversionError(utlMsg.GetString(5141, "", "", ""), "1-01", menmErrType.intInfoOnly)
				End If
			End If

			If blnOk Then
				' Must run before CheckPayBalance, because AdjustPayBalance reuses the retained
				' earnings record that a successful AdjustRecBalance leaves in mobjTransDetailRE.
				If Not CheckRecBalance() Then
					blnOk = False
					AddConversionError(utlMsg.GetString(5143, "", "", ""), "2-01", menmErrType.intAbort)
				End If
			End If

			If blnOk Then
				If Not CheckPayBalance() Then
					blnOk = False
					AddConversionError(utlMsg.GetString(5144, "", "", ""), "2-02", menmErrType.intAbort)
				End If
			End If

			If blnOk Then
				' No error is added here; CheckPaymentsOnRec and CheckPaymentsOnPay add their own
				' messages listing the documents.
				If Not CheckPaymentsOnRec() Then
					blnOk = False
				End If
			End If

			If blnOk Then
				If Not CheckPaymentsOnPay() Then
					blnOk = False
				End If
			End If
		Catch mobjExp As Exception
			glbError.SetError(mobjExp, -1, "", "", "")
			blnOk = False
			' Leaves the Try block so the False just set is returned below.
			Exit Try
		End Try

		Return blnOk
	End Function

	''' <summary>
	''' Collects receivable payments on reversed documents. With none it returns True. Otherwise the
	''' transaction numbers are joined, so 12, 15 and 40 become "(12,15,40)", placed in message 5145
	''' as abort code "15687-17", and False is returned.
	''' </summary>
	Private Function CheckPaymentsOnRec() As Boolean

		' check account balances vs ar/ap account for receivables payments
		' trial balance does not match when have payments on certain reversed documents

		Dim ilstReceivablePayments As ArrayList
		Dim blnOk As Boolean
		Dim i As Integer
		Dim strOldDocs As String = String.Empty
		blnOk = False

		ilstReceivablePayments = iprvTransactionsDetails.GetReceivablePaymentsOnReversed

		If ilstReceivablePayments.Count = 0 Then
			blnOk = True
		End If

        If Not blnOk Then
            For i = 0 To ilstReceivablePayments.Count - 1
                strOldDocs += CStr(CType(ilstReceivablePayments.Item(i), iclsTransactionsDetails).TransactionNo)
                If i < ilstReceivablePayments.Count - 1 Then
                    strOldDocs += ","
                End If
            Next i
            strOldDocs = "(" & strOldDocs & ")"
            AddConversionError(utlMsg.GetString(5145, strOldDocs, "", ""), "15687-17", menmErrType.intAbort)
        End If

		Return blnOk

	End Function

	''' <summary>
	''' Mirror of CheckPaymentsOnRec for payables, using message 5146 and the same code "15687-17".
	''' </summary>
	Private Function CheckPaymentsOnPay() As Boolean

		' check account balances vs ar/ap account for payables payments
		' trial balance does not match when have payments on certain reversed documents

		Dim ilstPayablePayments As ArrayList
		Dim blnOk As Boolean
		Dim i As Integer
		Dim strOldDocs As String = String.Empty
		blnOk = False

		ilstPayablePayments = iprvTransactionsDetails.GetPayablePaymentsOnReversed

		If ilstPayablePayments.Count = 0 Then
			blnOk = True
		End If

		If Not blnOk Then
            For i = 0 To ilstPayablePayments.Count - 1
                strOldDocs += CStr(CType(ilstPayablePayments.Item(i), iclsTransactionsDetails).TransactionNo)
                If i < ilstPayablePayments.Count - 1 Then
                    strOldDocs += ","
                End If
            Next i
            strOldDocs = "(" & strOldDocs & ")"
            AddConversionError(utlMsg.GetString(5146, strOldDocs, "", ""), "15687-17", menmErrType.intAbort)
		End If

		Return blnOk

	End Function

	''' <summary>
	''' Compares the total of customer card balances with the balance of the accounts receivable
	''' account; a missing balance record counts as 0. If they differ, for example cards at 1,000
	''' and the account at 900, AdjustRecBalance tries to absorb the difference of 100.
	''' </summary>
	Private Function CheckRecBalance() As Boolean
		Dim mobjMandatory As iclsMandatoryInfo
		Dim mobjBalance As iclsAccountBalance
		Dim iAcctNoAR As Integer
		Dim iAcctNoRE As Integer
		Dim dBalance As Decimal
		Dim dBalanceARAcct As Decimal
		Dim blnOk As Boolean

		dBalance = iprvCardFile.GetBalance(cnsCardTypeCustomer)
		mobjMandatory = iprvMandatoryInfo.GetByKey
		iAcctNoAR = mobjMandatory.AccountsReceivableAcct
		iAcctNoRE = mobjMandatory.RetainedEarningsAcct
		mobjBalance = iprvAccounts.GetBalanceByAcctNo(iAcctNoAR)

		If Not mobjBalance Is Nothing Then
			dBalanceARAcct = mobjBalance.Balance
		End If

		If dBalance = dBalanceARAcct Then
			blnOk = True
		Else
			blnOk = AdjustRecBalance(dBalance, dBalanceARAcct, iAcctNoAR, iAcctNoRE)
		End If


		Return blnOk

	End Function
	''' <summary>
	''' diff is the card total minus the account balance. The AR opening amount is signed with debit
	''' positive, and the RE amount with credit positive. Adding diff to both keeps the entry
	''' balanced: AR at 500 D with diff 100 becomes 600 D, and RE at 2,000 C becomes 2,100 C. A
	''' negative result flips the column.
	''' </summary>
	Private Function AdjustRecBalance(ByVal dBalanceTrans1 As Decimal, _
 ByVal dBalanceARAcct2 As Decimal, ByVal iAcctNoAR As Integer, ByVal iAcctNoRE As Integer) As Boolean

		Dim dblAmountAR As Decimal
		Dim dblAmountRE As Decimal
		Dim dblNewAmountAR As Decimal
		Dim dblNewAmountRE As Decimal
		Dim mobjARTDetail As iclsTransactionsDetails, mobjRETDetail As iclsTransactionsDetails
		Dim mobjBusinessInfo As iclsBusinessInfo
		Dim mcolAccountBalancesWithAged As ArrayList
		Dim mobjAB As iclsAccountBalance
		Dim dblAgedAmount As Decimal
		Dim dblAbsDiff As Decimal
		Dim blnOk As Boolean

		dblAbsDiff = dBalanceTrans1 - dBalanceARAcct2

		mobjARTDetail = GetTransactionDetailRecord(iAcctNoAR)
		mobjRETDetail = GetTransactionDetailRecord(iAcctNoRE)

		' Both records must exist, each as exactly one opening-balance row, or the adjustment
		' fails.
		If mobjARTDetail Is Nothing OrElse mobjRETDetail Is Nothing Then
			Return False
		End If

		' adjust amounts so RE AR balance like trans balance
		dblAmountAR = mobjARTDetail.Amount
		If mobjARTDetail.Column = "D" Then
			dblAmountAR = mobjARTDetail.Amount
		Else
			dblAmountAR = -mobjARTDetail.Amount
		End If
		dblNewAmountAR = dblAmountAR + dblAbsDiff
		mobjARTDetail.Amount = System.Math.Abs(dblNewAmountAR)
		If dblNewAmountAR < 0 Then
			mobjARTDetail.Column = "C"
		Else
			mobjARTDetail.Column = "D"
		End If
		dblAmountRE = mobjRETDetail.Amount
		If mobjRETDetail.Column = "D" Then
			dblAmountRE = -dblAmountRE
		End If
		dblNewAmountRE = dblAmountRE + dblAbsDiff
		mobjRETDetail.Amount = System.Math.Abs(dblNewAmountRE)
		If dblNewAmountRE < 0 Then
			mobjRETDetail.Column = "D"
		Else
			mobjRETDetail.Column = "C"
		End If
		' add any aging of balance from current fiscal year
		mobjBusinessInfo = iprvBusinessInfo.GetRecord
		' Aged balances within the current fiscal year are summed only for the AR account. The
		' adjustment holds if the card total equals the new AR amount plus the aged amount, for
		' example 1,000 = 600 + 400.
		mcolAccountBalancesWithAged = iprvAccountBalance.GetSortedListAccrualARByDate(mobjBusinessInfo.FiscalYearBeg, mobjBusinessInfo.FiscalYearEnd)
		' only count aged amounts for accounts receivables
		For Each mobjAB In mcolAccountBalancesWithAged
			If mobjAB.AcctNo = iAcctNoAR Then
				dblAgedAmount += mobjAB.Balance
			End If
		Next
		' recheck balancing - if ok then can use adjusted values on Trans Details to create open balances
		If dBalanceTrans1 = dblNewAmountAR + dblAgedAmount Then
			blnOk = True

			mobjTransDetailAR = mobjARTDetail
			mobjTransDetailRE = mobjRETDetail
			mblnModifiedAR = True

		Else
			blnOk = False
		End If

		Return blnOk

	End Function
	''' <summary>
	''' diff is the supplier card total minus the AP account balance. AP is signed with credit
	''' positive and diff is added, while diff is subtracted from the credit-positive RE amount. For
	''' example, cards at 800 against an account at 750 give diff 50, so AP 300 C becomes 350 C and
	''' RE 2,100 C becomes 2,050 C.
	''' </summary>
	Private Function AdjustPayBalance(ByVal dBalanceTrans1 As Decimal, _
 ByVal dBalanceAPAcct2 As Decimal, ByVal iAcctNoAP As Integer, ByVal iAcctNoRE As Integer) As Boolean

		Dim dblAmountAP As Decimal
		Dim dblAmountRE As Decimal
		Dim dblNewAmountAP As Decimal
		Dim dblNewAmountRE As Decimal
		Dim mobjAPTDetail As iclsTransactionsDetails, mobjRETDetail As iclsTransactionsDetails
		Dim mobjBusinessInfo As iclsBusinessInfo
		Dim mcolAccountBalancesWithAged As ArrayList
		Dim mobjAB As iclsAccountBalance
		Dim dblAgedAmount As Decimal
		Dim dblAbsDiff As Decimal
		Dim blnOk As Boolean

		dblAbsDiff = dBalanceTrans1 - dBalanceAPAcct2

		mobjAPTDetail = GetTransactionDetailRecord(iAcctNoAP)
		' Reuses the RE record left by a successful AdjustRecBalance, so both adjustments apply to
		' the same retained earnings amount.
		If mobjTransDetailRE Is Nothing Then
			' if RE adjusted in AR already and set, then use this modified object else
			mobjRETDetail = GetTransactionDetailRecord(iAcctNoRE)
		Else
			mobjRETDetail = mobjTransDetailRE
		End If

		If mobjAPTDetail Is Nothing OrElse mobjRETDetail Is Nothing Then
			Return False
		End If
		' adjust amounts so RE AP balance like trans balance
		dblAmountAP = mobjAPTDetail.Amount
		If mobjAPTDetail.Column = "C" Then
			dblAmountAP = mobjAPTDetail.Amount
		Else
			dblAmountAP = -mobjAPTDetail.Amount
		End If
		dblNewAmountAP = dblAmountAP + dblAbsDiff
		mobjAPTDetail.Amount = System.Math.Abs(dblNewAmountAP)
		If dblNewAmountAP < 0 Then
			mobjAPTDetail.Column = "D"
		Else
			mobjAPTDetail.Column = "C"
		End If
		dblAmountRE = mobjRETDetail.Amount
		If mobjRETDetail.Column = "D" Then
			dblAmountRE = -dblAmountRE
		End If
		If dblAbsDiff < 0 Then
			dblNewAmountRE = dblAmountRE - dblAbsDiff
		Else
			dblNewAmountRE = dblAmountRE - dblAbsDiff
		End If

		mobjRETDetail.Amount = System.Math.Abs(dblNewAmountRE)
		If dblNewAmountRE < 0 Then
			mobjRETDetail.Column = "D"
		Else
			mobjRETDetail.Column = "C"
		End If
		' add any aging of balance from current fiscal year
		mobjBusinessInfo = iprvBusinessInfo.GetRecord
		' The same dated balance list used for receivables is filtered to the AP account. The
		' check holds when the card total equals the new AP amount plus the aged amount, for
		' example 800 = 350 + 450.
		mcolAccountBalancesWithAged = iprvAccountBalance.GetSortedListAccrualARByDate(mobjBusinessInfo.FiscalYearBeg, mobjBusinessInfo.FiscalYearEnd)
		' only count aged amounts for accounts payables
		For Each mobjAB In mcolAccountBalancesWithAged
			If mobjAB.AcctNo = iAcctNoAP Then
				dblAgedAmount += mobjAB.Balance
			End If
		Next
		' recheck balancing - if ok then can use adjusted values on Trans Details to create open balances
		If dBalanceTrans1 = dblNewAmountAP + dblAgedAmount Then
			blnOk = True

			mobjTransDetailAP = mobjAPTDetail
			mobjTransDetailRE = mobjRETDetail
			mblnModifiedAP = True

		Else
			blnOk = False
		End If

		Return blnOk
	End Function

	''' <summary>
	''' Payables counterpart of CheckRecBalance: the supplier card total is compared with the
	''' accounts payable account balance, and AdjustPayBalance is called when they differ.
	''' </summary>
	Private Function CheckPayBalance() As Boolean
		Dim mobjMandatory As iclsMandatoryInfo
		Dim mobjBalance As iclsAccountBalance
		Dim iAcctNoAP As Integer
		Dim iAcctNoRE As Integer
		Dim dBalance As Decimal
		Dim dBalanceAPAcct As Decimal
		Dim blnOk As Boolean

		dBalance = iprvCardFile.GetBalance(cnsCardTypeSupplier)
		mobjMandatory = iprvMandatoryInfo.GetByKey
		iAcctNoAP = mobjMandatory.AccountsPayableAcct
		iAcctNoRE = mobjMandatory.RetainedEarningsAcct
		mobjBalance = iprvAccounts.GetBalanceByAcctNo(iAcctNoAP)

		If Not mobjBalance Is Nothing Then
			dBalanceAPAcct = mobjBalance.Balance
		End If

		If dBalance = dBalanceAPAcct Then
			blnOk = True
		Else
			blnOk = AdjustPayBalance(dBalance, dBalanceAPAcct, iAcctNoAP, iAcctNoRE)
		End If

		Return blnOk

	End Function

	''' <summary>
	''' Looks up the opening-balance rows for the account with TransactionNo 0 and TransactionNo 1,
	''' and returns the row found only when exactly one of the two exists. Finding both or neither
	''' returns Nothing.
	''' </summary>
	Private Function GetTransactionDetailRecord(ByVal intAcctNo As Integer) As iclsTransactionsDetails

		Dim objArTDetail As New iclsTransactionsDetails()
		Dim objReTDetail As New iclsTransactionsDetails()

		objArTDetail = iprvTransactionsDetails.GetObjectWhere("TransactionNo = 0 AND OpenBal = 'Y' AND AcctNo = " & utlData.DbString(intAcctNo))
		objReTDetail = iprvTransactionsDetails.GetObjectWhere("TransactionNo = 1 AND OpenBal = 'Y' AND AcctNo = " & utlData.DbString(intAcctNo))

		' Always True, so each If below simply tests its own condition.
		Dim blnFound = True

		'If it is found twice then we'll say it's not found at all because the integrety of the data is suspect
		If (blnFound = (objArTDetail IsNot Nothing AndAlso objReTDetail IsNot Nothing)) Then
			Return Nothing
		End If

		If (blnFound = (objArTDetail Is Nothing AndAlso objReTDetail Is Nothing)) Then
			Return Nothing
		End If

		If (blnFound = (objArTDetail IsNot Nothing AndAlso objReTDetail Is Nothing)) Then
			Return objArTDetail
		End If

		If (blnFound = (objArTDetail Is Nothing AndAlso objReTDetail IsNot Nothing)) Then
			Return objReTDetail
		End If

		Return Nothing

	End Function

#End Region

End Class

End Namespace
