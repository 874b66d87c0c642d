' Static entry points for charge-and-payment lookups. Each one chooses the type code, "R" for the
' receivable methods and "P" for the payable ones, and hands the arguments to the matching
' prvGXChargesAndPayments query. HasNewPayments works on a list those queries returned and reports
' whether any pending payment amount has been entered.
Namespace AEDB
Class mgrGXChargesAndPayments

  ''' <summary>
  ''' The "Open" methods pass True as the third argument and the plain methods pass False.
  ''' blnIncludeReversals defaults to False and is passed on unchanged.
  ''' </summary>
  Public Shared Function GetOpenReceivablesForContactID(ByVal strContactID As String,
                                                        Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPayments("R", strContactID, True, blnIncludeReversals)
  End Function

  Public Shared Function GetOpenPayablesForContactID(ByVal strContactID As String,
                                                     Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPayments("P", strContactID, True, blnIncludeReversals)
  End Function

  ''' <summary>
  ''' Same query as the open version but with False as the third argument, so the open-only
  ''' restriction is off.
  ''' </summary>
  Public Shared Function GetReceivablesForContactID(ByVal strContactID As String,
                                                    Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPayments("R", strContactID, False, blnIncludeReversals)
  End Function

  Public Shared Function GetPayablesForContactID(ByVal strContactID As String,
                                                 Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPayments("P", strContactID, False, blnIncludeReversals)
  End Function

  ''' <summary>
  ''' The as-at variants keep the same argument order and insert the date between the contact ID and
  ''' the open flag.
  ''' </summary>
  Public Shared Function GetOpenReceivablesForContactIDAsAtDate(ByVal strContactID As String,
                                                                ByVal dtmAsAtDate As Date,
                                                                Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("R", strContactID, dtmAsAtDate, True, blnIncludeReversals)
  End Function

  Public Shared Function GetOpenPayablesForContactIDAsAtDate(ByVal strContactID As String,
                                                             ByVal dtmAsAtDate As Date,
                                                             Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("P", strContactID, dtmAsAtDate, True, blnIncludeReversals)
  End Function

  ''' <summary>
  ''' Non-open as-at query, differing from GetOpenReceivablesForContactIDAsAtDate only in the False
  ''' flag.
  ''' </summary>
  Public Shared Function GetReceivablesForContactIDAsAtDate(ByVal strContactID As String,
                                                            ByVal dtmAsAtDate As Date,
                                                            Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("R", strContactID, dtmAsAtDate, False, blnIncludeReversals)
  End Function

  Public Shared Function GetPayablesForContactIDAsAtDate(ByVal strContactID As String,
                                                         ByVal dtmAsAtDate As Date,
                                                         Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("P", strContactID, dtmAsAtDate, False, blnIncludeReversals)
  End Function

  ''' <summary>
  ''' The exclude variants always pass True as the open flag and have no reversal option, so callers
  ''' cannot ask for reversals here.
  ''' </summary>
  Public Shared Function GetOpenReceivablesForContactIDExcludeTransactionID(ByVal strContactID As String,
                                                                            ByVal strTransactionID As String) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsExcludeTransactionID("R", strContactID, strTransactionID, True)
  End Function

  Public Shared Function GetOpenPayablesForContactIDExcludeTransactionID(ByVal strContactID As String,
                                                                         ByVal strTransactionID As String) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsExcludeTransactionID("P", strContactID, strTransactionID, True)
  End Function

  ''' <summary>
  ''' Returns a single item rather than a list. Whatever the provider returns when nothing matches
  ''' is passed straight back.
  ''' </summary>
  Public Shared Function GetReceivableByTransactionID(ByVal strTransactionID As String) As clsGXChargesAndPayments
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionID("R", strTransactionID)
  End Function

  Public Shared Function GetPayableByTransactionID(ByVal strTransactionID As String) As clsGXChargesAndPayments
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionID("P", strTransactionID)
  End Function

  ''' <summary>
  ''' Same single-item lookup, but through the provider query that also takes reversals into
  ''' account.
  ''' </summary>
  Public Shared Function GetReceivableByTransactionIDIncludeReversals(ByVal strTransactionID As String) As clsGXChargesAndPayments
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionIDIncludeReversals("R", strTransactionID)
  End Function

  Public Shared Function GetPayableByTransactionIDIncludeReversals(ByVal strTransactionID As String) As clsGXChargesAndPayments
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionIDIncludeReversals("P", strTransactionID)
  End Function

  ''' <summary>
  ''' The fiscal-year queries take no contact, open flag or reversal option; only the type code and
  ''' the year ID reach the provider.
  ''' </summary>
  Public Shared Function GetReceivablesForFiscalYear(ByVal strFiscalYearID As String) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByFiscalYear("R", strFiscalYearID)
  End Function

  Public Shared Function GetPayablesForFiscalYear(ByVal strFiscalYearID As String) As List(Of clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsByFiscalYear("P", strFiscalYearID)
  End Function

  ''' <summary>
  ''' Returns a dictionary with String keys built by the provider for every item as at the date,
  ''' across all contacts, with no contact filter.
  ''' </summary>
  Public Shared Function GetReceivablesDictionaryByAsAtDate(ByVal dtmAsAtDate As Date) As Dictionary(Of String, clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsDictionaryByAsAtDate("R", dtmAsAtDate)
  End Function

  Public Shared Function GetPayablesDictionaryByAsAtDate(ByVal dtmAsAtDate As Date) As Dictionary(Of String, clsGXChargesAndPayments)
    Return prvGXChargesAndPayments.GetChargesAndPaymentsDictionaryByAsAtDate("P", dtmAsAtDate)
  End Function

  ''' <summary>
  ''' A missing list and an empty list both give False. The loop stops at the first non-zero
  ''' NewPaymentAmount, and negative amounts count too, so amounts 0, 0, -5 give True.
  ''' </summary>
  Public Shared Function HasNewPayments(ByVal lst As List(Of clsGXChargesAndPayments)) As Boolean
    If lst Is Nothing Then Return False
    For Each objChargeAndPayment As clsGXChargesAndPayments In lst
      If objChargeAndPayment.NewPaymentAmount <> Decimal.Zero Then Return True
    Next
    Return False
  End Function

End Class
End Namespace
