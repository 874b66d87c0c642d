' Builds the detail rows for a GST or PST remittance report by joining each transaction detail to
' its transaction and account and projecting the result into clsLinqTaxReport objects. When the
' parameters carry a remittance ID, the rows already stamped with that remittance are returned.
' Otherwise the rows not yet remitted are selected by account, detail type and date rules that
' differ between GST and PST. The tax type decides which paid and received accounts, which
' remittance ID column and which tax-used flag are read. Every branch materialises its list with
' ToList inside the data context's Using block and orders rows by transaction date.
#Region "Imports"

Imports System.Linq

#End Region

Partial Friend Class utlRptLinq

    ''' <summary>
    ''' Returns one row per matching transaction detail, sorted by transaction date. intTaxType
    ''' picks the GST or PST columns throughout. objParams supplies either TaxRemittanceID, which
    ''' selects an existing remittance, or EndDate, which bounds the search for unremitted rows.
    ''' </summary>
    Friend Shared Function GetReportData_Tax(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType, ByVal objParams As clsTaxRemitParams) As List(Of clsLinqTaxReport)
        ' Each branch calls ToList before returning, so the query runs while this context is still
        ' open. Returning the deferred query instead would run it after the Using block had
        ' disposed the context.
        Using db As clsDbDataContext = Connection.CreateDataContext
            ' VB string comparison treats Nothing as equal to String.Empty, so a missing ID also
            ' falls through to the unremitted search below.
            If objParams.TaxRemittanceID <> String.Empty Then
                ' The projection copies GSTRemittanceID or PSTRemittanceID into TaxRemittanceID
                ' according to intTaxType, so filtering on q.TaxRemittanceID matches only the
                ' column for the requested tax. Capital asset details (type F with a
                ' CapitalAssetID) take their Amount from TaxRemittanceCASaleAmount instead of the
                ' stored amount. IsReversed is True whenever TransactionDetailIDBeingReversed has
                ' a value.
                Return (From q In (From objTransactionDetail In db.TransactionDetails _
                                Join objTransaction In db.Transactions On _
                                    objTransactionDetail.TransactionID Equals objTransaction.TransactionID _
                                Join objAccount In db.Accounts On _
                                    objTransactionDetail.AccountID Equals objAccount.AccountID _
                                Select New clsLinqTaxReport() With { _
                                .AccountID = objAccount.AccountID, _
                                .AccountNumber = objAccount.AccountNumber, _
                                .AccountTypeCode = objAccount.TypeCode, _
                                .TransactionID = objTransaction.TransactionID, _
                                .TransactionDetailID = objTransactionDetail.TransactionDetailID, _
                                .TransactionDetailType = objTransactionDetail.TransactionDetailType, _
                                .Description = objTransactionDetail.Description, _
                                .Column = objTransactionDetail.Column, _
                                .Amount = If(objTransactionDetail.TransactionDetailType = "F" AndAlso objTransactionDetail.CapitalAssetID IsNot Nothing, _
                                             TaxRemittanceCASaleAmount(objTransactionDetail.TransactionID, objTransactionDetail.AccountID, objTransactionDetail.Amount), _
                                             objTransactionDetail.Amount), _
                                .TaxUsed = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objTransactionDetail.GSTUsed, objTransactionDetail.PSTUsed), _
                                .Reference = objTransaction.Reference, _
                                .TransactionDate = objTransaction.TransactionDate, _
                                .TaxRemittanceID = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objTransactionDetail.GSTRemittanceID, objTransactionDetail.PSTRemittanceID), _
                                .AuditNumber = objTransaction.AuditNumber, _
                                .ScreenEnteredWith = objTransaction.ScreenEnteredWith, _
                                .TransactionDetailIDBeingReversed = objTransactionDetail.TransactionDetailIDBeingReversed, _
                                .IsReversed = If(objTransactionDetail.TransactionDetailIDBeingReversed Is Nothing, False, True), _
                                .IncludeOnLine101 = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objAccount.IncludeOnGSTLine101, False)}) _
                            Where q.TaxRemittanceID = objParams.TaxRemittanceID).OrderBy(Function(q) q.TransactionDate).ToList
            End If

            ' The paid and received accounts for the chosen tax come from the mandatory account
            ' settings. They are the only accounts searched back to the earliest fiscal year
            ' below.
            Dim strTaxPurchasedAccountID As String
            Dim strTaxSoldAcountID As String
            If intTaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
                strTaxPurchasedAccountID = mgrGXMandatoryAccountSettings.Settings.GSTPaidAccountID
                strTaxSoldAcountID = mgrGXMandatoryAccountSettings.Settings.GSTReceivedAccountID
            Else
                strTaxPurchasedAccountID = mgrGXMandatoryAccountSettings.Settings.PSTPaidAccountID
                strTaxSoldAcountID = mgrGXMandatoryAccountSettings.Settings.PSTReceivedAccountID
            End If

            ' Despite its name this is the report end date from the parameters, and it caps every
            ' date window in both branches.
            Dim dtFiscalYearEnd As Date = objParams.EndDate
            ' Start of the earliest valid fiscal year. Postings to the tax accounts are gathered
            ' from here, so unremitted entries on those accounts from any earlier year still
            ' appear.
            Dim dtFirstFiscalYearBegin As Date = mgrGXFiscalYears.GetFirstValidFiscalYear().FiscalYearBegin
            Dim dtFiscalYearBegin As Date = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtFiscalYearEnd).FiscalYearBegin
            ' Paid account at index 0 and received at index 1; Contains on this array matches
            ' details posted to either.
            Dim arr_strTaxAccounts(1) As String
            arr_strTaxAccounts(0) = strTaxPurchasedAccountID
            arr_strTaxAccounts(1) = strTaxSoldAcountID

            ' Both branches require TaxRemittanceID to be Nothing and skip transactions entered
            ' with screen code SY. They differ in which detail types qualify within the current
            ' fiscal year.
            If intTaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
                Dim arr_strTransactionDetailTypes(1) As String
                arr_strTransactionDetailTypes(0) = "I"
                arr_strTransactionDetailTypes(1) = "F"
                Return (From q In (From objTransactionDetail In db.TransactionDetails _
                                Join objTransaction In db.Transactions On _
                                    objTransactionDetail.TransactionID Equals objTransaction.TransactionID _
                                Join objAccount In db.Accounts On _
                                    objTransactionDetail.AccountID Equals objAccount.AccountID _
                                Select New clsLinqTaxReport() With { _
                                .AccountID = objAccount.AccountID, _
                                .AccountNumber = objAccount.AccountNumber, _
                                .AccountTypeCode = objAccount.TypeCode, _
                                .TransactionID = objTransaction.TransactionID, _
                                .TransactionDetailID = objTransactionDetail.TransactionDetailID, _
                                .TransactionDetailType = objTransactionDetail.TransactionDetailType, _
                                .Description = objTransactionDetail.Description, _
                                .Column = objTransactionDetail.Column, _
                                .Amount = If(objTransactionDetail.TransactionDetailType = "F" AndAlso objTransactionDetail.CapitalAssetID IsNot Nothing, _
                                             TaxRemittanceCASaleAmount(objTransactionDetail.TransactionID, objTransactionDetail.AccountID, objTransactionDetail.Amount), _
                                             objTransactionDetail.Amount), _
                                .TaxUsed = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objTransactionDetail.GSTUsed, objTransactionDetail.PSTUsed), _
                                .Reference = objTransaction.Reference, _
                                .TransactionDate = objTransaction.TransactionDate, _
                                .TaxRemittanceID = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objTransactionDetail.GSTRemittanceID, objTransactionDetail.PSTRemittanceID), _
                                .AuditNumber = objTransaction.AuditNumber, _
                                .ScreenEnteredWith = objTransaction.ScreenEnteredWith, _
                                .TransactionDetailIDBeingReversed = objTransactionDetail.TransactionDetailIDBeingReversed, _
                                .IsReversed = If(objTransactionDetail.TransactionDetailIDBeingReversed Is Nothing, False, True), _
                                .IncludeOnLine101 = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objAccount.IncludeOnGSTLine101, False)}) _
                            Where q.TaxRemittanceID Is Nothing _
                                And q.ScreenEnteredWith <> "SY" _
                                And ((q.TransactionDate >= dtFirstFiscalYearBegin _
                                      And q.TransactionDate <= dtFiscalYearEnd _
                                      And arr_strTaxAccounts.Contains(q.AccountID)) _
                                     Or (q.TransactionDate >= dtFiscalYearBegin _
                                      And q.TransactionDate <= dtFiscalYearEnd _
                                      And arr_strTransactionDetailTypes.Contains(q.TransactionDetailType)) _
                                     Or (q.TransactionDate >= dtFiscalYearBegin _
                                      And q.TransactionDate <= dtFiscalYearEnd _
                                      And q.TransactionDetailType = "K" _
                                      And q.IncludeOnLine101) _
                                     Or (q.TransactionDate >= dtFiscalYearBegin _
                                      And q.TransactionDate <= dtFiscalYearEnd _
                                      And q.TransactionDetailType = "J" _
                                      And q.AccountTypeCode = "I")) _
                            ).OrderBy(Function(q) q.TransactionDate).ToList

            Else
                Dim arr_strTransactionDetailTypes(2) As String
                arr_strTransactionDetailTypes(0) = "I"
                arr_strTransactionDetailTypes(1) = "F"
                arr_strTransactionDetailTypes(2) = "J"
                ' A current-year detail of type I, F or J qualifies only when its PST-used flag is
                ' Y. Postings to the PST paid and received accounts qualify from the first fiscal
                ' year regardless of that flag. IncludeOnLine101 is always False here and plays no
                ' part in the filter.
                Return (From q In (From objTransactionDetail In db.TransactionDetails _
                                Join objTransaction In db.Transactions On _
                                    objTransactionDetail.TransactionID Equals objTransaction.TransactionID _
                                Join objAccount In db.Accounts On _
                                    objTransactionDetail.AccountID Equals objAccount.AccountID _
                                Select New clsLinqTaxReport() With { _
                                .AccountID = objAccount.AccountID, _
                                .AccountNumber = objAccount.AccountNumber, _
                                .AccountTypeCode = objAccount.TypeCode, _
                                .TransactionID = objTransaction.TransactionID, _
                                .TransactionDetailID = objTransactionDetail.TransactionDetailID, _
                                .TransactionDetailType = objTransactionDetail.TransactionDetailType, _
                                .Description = objTransactionDetail.Description, _
                                .Column = objTransactionDetail.Column, _
                                .Amount = If(objTransactionDetail.TransactionDetailType = "F" AndAlso objTransactionDetail.CapitalAssetID IsNot Nothing, _
                                             TaxRemittanceCASaleAmount(objTransactionDetail.TransactionID, objTransactionDetail.AccountID, objTransactionDetail.Amount), _
                                             objTransactionDetail.Amount), _
                                .TaxUsed = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objTransactionDetail.GSTUsed, objTransactionDetail.PSTUsed), _
                                .Reference = objTransaction.Reference, _
                                .TransactionDate = objTransaction.TransactionDate, _
                                .TaxRemittanceID = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objTransactionDetail.GSTRemittanceID, objTransactionDetail.PSTRemittanceID), _
                                .AuditNumber = objTransaction.AuditNumber, _
                                .ScreenEnteredWith = objTransaction.ScreenEnteredWith, _
                                .TransactionDetailIDBeingReversed = objTransactionDetail.TransactionDetailIDBeingReversed, _
                                .IsReversed = If(objTransactionDetail.TransactionDetailIDBeingReversed Is Nothing, False, True), _
                                .IncludeOnLine101 = If(intTaxType = mgrGXStatic.genmTaxRemittanceType.GST, objAccount.IncludeOnGSTLine101, False)}) _
                            Where q.TaxRemittanceID Is Nothing _
                                And q.ScreenEnteredWith <> "SY" _
                                And ((q.TransactionDate >= dtFirstFiscalYearBegin _
                                      And q.TransactionDate <= dtFiscalYearEnd _
                                      And arr_strTaxAccounts.Contains(q.AccountID)) _
                                     Or (q.TransactionDate >= dtFiscalYearBegin _
                                      And q.TransactionDate <= dtFiscalYearEnd _
                                      And q.TaxUsed = "Y" _
                                      And arr_strTransactionDetailTypes.Contains(q.TransactionDetailType))) _
                            ).OrderBy(Function(q) q.TransactionDate).ToList
            End If
        End Using
    End Function

End Class
