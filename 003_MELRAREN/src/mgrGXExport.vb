''' <summary>
''' Writes a tab-separated fixed-costs export: a "VERSION=2" header line, then one line per
''' farm-plan section category read from the static list, skipping the empty category (0). Each line
''' holds the category ID, its English text and a two-decimal total. The loans category (8) is
''' totalled by SumLoans from transaction details in the date range. Every other category is
''' totalled by SumActivity from the account balances fetched once at the start. Both sums pick
''' accounts by matching their FMPROFarmPlanSection to the category ID.
''' </summary>
Friend Class mgrGXExport
    Private Const cintFMProFixedCostsCategoryEmpty As Integer = 0
    Private Const cintFMProFixedCostsCategoryLoans As Integer = 8

    Public Sub New()
    End Sub

#Region " Export to FMPRO "
    ''' <summary>
    ''' Returns True after the file is written, or False after any exception while writing, with the
    ''' error recorded through glbError. The blnCash flag affects only the non-loan categories.
    ''' </summary>
    Public Shared Function ExportFMProFixedCosts(ByVal strFileName As String, _
                                                 ByVal lstAccounts As List(Of clsGXAccounts), _
                                                 ByVal dtmStartDate As Date, _
                                                 ByVal dtmEndDate As Date, _
                                                 ByVal blnCash As Boolean) As Boolean

        Dim strmWriter As IO.StreamWriter = Nothing
        Dim dictBalances As Dictionary(Of String, clsGXAccountBalance)
        Dim decSum As Decimal = 0

        Cursor.Current = Cursors.WaitCursor

        ' Balances are fetched before the Try, so an exception here reaches the caller rather than
        ' producing a False result.
        dictBalances = mgrGXBalances.GetAccountBalancesCash(dtmStartDate, dtmEndDate)
        Try
            strmWriter = IO.File.CreateText(strFileName)
            strmWriter.WriteLine("VERSION=2")

            For Each objCachedEntry As GARDENIA.AEListItemInteger In mgrGXStatic.StIList(mgrGXStatic.genmIStatic.FMPROFarmPlanSection)
                If objCachedEntry.ID <> cintFMProFixedCostsCategoryEmpty Then
                    If objCachedEntry.ID = cintFMProFixedCostsCategoryLoans Then
                        ' Loans ignore dictBalances and blnCash and use the period's transaction
                        ' details instead.
                        decSum = SumLoans(lstAccounts, dtmStartDate, dtmEndDate)
                    Else
                        decSum = SumActivity(objCachedEntry.ID, lstAccounts, dictBalances, blnCash)
                    End If
                    ' The neutral culture keeps the decimal point fixed regardless of user
                    ' settings, e.g. ID 5 with a sum of 1234.5 writes "5<tab>text<tab>1234.50".
                    strmWriter.WriteLine(objCachedEntry.ID & vbTab & objCachedEntry.EnglishText & vbTab & decSum.ToString("0.00", glbCulture.AppNeutral))
                End If
            Next

            strmWriter.Close()

            Cursor.Current = Cursors.Default

        Catch objException As System.Exception
            If strmWriter IsNot Nothing Then strmWriter.Close()
            glbError.SetError(42126764, "", "", "")
            Return False

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Walks only accounts tagged with the loans category and nets their "N"-type detail amounts: a
    ''' "D" column amount adds and any other column subtracts. Example: a debit of 500 and a credit
    ''' of 200 give 300. No matching accounts give 0.
    ''' </summary>
    Private Shared Function SumLoans(ByVal lstAccounts As List(Of clsGXAccounts), _
                                     ByVal dtmStartDate As Date, _
                                     ByVal dtmEndDate As Date) As Decimal
        SumLoans = 0D

        For Each objAccount As clsGXAccounts In lstAccounts
            If objAccount.FMPROFarmPlanSection = cintFMProFixedCostsCategoryLoans Then
                For Each objDetail As clsGXTransactionDetails In mgrGXTransactions.GetDetailsListByAccountIDAndDate(objAccount.AccountID, dtmStartDate, dtmEndDate, True)
                    With objDetail
                        If .TransactionDetailType = "N" Then
                            If .Column = "D" Then
                                SumLoans += .Amount
                            Else
                                SumLoans -= .Amount
                            End If
                        End If
                    End With
                Next
            End If
        Next
        Return SumLoans
    End Function

    ''' <summary>
    ''' Adds the balance of every account whose section equals intTag, taking CashBalance when
    ''' IsCash is set and Balance otherwise. Each matching account ID must be a key in dicBalances,
    ''' or the lookup throws.
    ''' </summary>
    Private Shared Function SumActivity(ByVal intTag As Integer, _
                                        ByVal lstAccounts As List(Of clsGXAccounts), _
                                        ByVal dicBalances As Dictionary(Of String, clsGXAccountBalance), _
                                        ByVal IsCash As Boolean) As Decimal

        SumActivity = 0D

        For Each objAccount As clsGXAccounts In lstAccounts
            If objAccount.FMPROFarmPlanSection = intTag Then
                SumActivity += If(IsCash, dicBalances(objAccount.AccountID).CashBalance, dicBalances(objAccount.AccountID).Balance)
            End If
        Next
        Return SumActivity
    End Function
#End Region

End Class
