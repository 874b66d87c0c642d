' Gathers report helpers for accounting figures: tax-adjusted subtotals, capital asset lookups by
' CCA schedule, depreciation totals taken from the CCA schedule data, sign-corrected invoice
' amounts and a merged contact and employee mailing-label list. The depreciation total calls
' GetDepreciationExpense, which in turn walks GetReportData_CCASchedule rows. The queries each
' open their own data context through glbConnections and materialize their results before it is
' disposed.
Imports System.Data.Linq.SqlClient
Imports System.Linq.Expressions
Imports AE.AECurrentScreenPeriodValue
Imports GARDENIA.AEDateRange
Imports GARDENIA.AENullable
Imports AEExpression

Partial Friend Class utlRptLinq

  ''' <summary>
  ''' Removes from the screen amount whichever taxes the code includes, e.g. amount 113, GST 5, PST
  ''' 8 gives 100 for "B", 108 for "G" or "T", 105 for "P" and 113 for "N" or "A". An unlisted code
  ''' leaves the subtotal at its default of zero.
  ''' </summary>
  Public Shared Function GetSubTotalForAmountsAndTaxCode(ByVal decScreenAmount As Decimal, ByVal strTaxCode As String, ByVal decGSTAmount As Decimal, ByVal decPSTAmount As Decimal) As Decimal

    Dim decSubTotal As Decimal

    Select Case strTaxCode
      Case "B" : decSubTotal = decScreenAmount - decGSTAmount - decPSTAmount
      Case "N", "A" : decSubTotal = decScreenAmount
      Case "G", "T" : decSubTotal = decScreenAmount - decGSTAmount
      Case "P" : decSubTotal = decScreenAmount - decPSTAmount
      ' For "U" the result depends on a user preference instead of the code alone.
      Case "U"
        If mgrGXPreferences.Settings().SubtractTaxesFromTotal Then
          decSubTotal = decScreenAmount - decGSTAmount - decPSTAmount
        Else
          decSubTotal = decScreenAmount
        End If
    End Select

    Return decSubTotal

  End Function

  Friend Shared Function GetCapitalAssetIDsByCCAScheduleID(ByVal strCCAScheduleID As String) As List(Of String)

    Using db As clsDbDataContext = glbConnections.Connection.CreateDataContext()

      ' Distinct drops repeated IDs, and ToList runs the query while the context is still open; no
      ' matching assets yields an empty list.
      Dim list As List(Of String) = (From c In db.CapitalAssets Where c.CCAScheduleID = strCCAScheduleID Select c.CapitalAssetID).Distinct.ToList

      Return list

    End Using

  End Function

  ''' <summary>
  ''' Return the Depreciation Expense from the Sum of the Capital Asset ClaimCCA
  ''' This function is currently only used for Elections Method 'M" and "U" for CRA
  ''' </summary>
  ''' <param name="strRate"></param>
  ''' <param name="strFiscalYearID"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Friend Shared Function GetDepreciationExpenseTotal(ByVal strRate As String, ByVal strFiscalYearID As String) As Decimal

    ' Both totals start at zero and are filled through the ByRef arguments below.
    Dim decDepExp As Decimal = Nothing
    Dim decDepExpTenPointOne As Decimal = Nothing
    GetDepreciationExpense(strRate, strFiscalYearID, decDepExp, decDepExpTenPointOne)

    ' Class 10.1 and the other classes are summed back together, so callers needing them apart
    ' must call GetDepreciationExpense directly.
    Return decDepExp + decDepExpTenPointOne

  End Function

  ''' <summary>
  ''' Depreciation is already calculated either in the Schedules (Method M), or on the
  ''' Annual Depreciation screen (Method U). Do not recalculate it here.
  ''' </summary>
  ''' <param name="strRate"></param>
  ''' <param name="strFiscalYearID"></param>
  ''' <param name="rdecDepExp"></param>
  ''' <param name="rdecDepExpTenPointOne"></param>
  ''' <remarks></remarks>
  Friend Shared Sub GetDepreciationExpense(ByVal strRate As String,
                                            ByVal strFiscalYearID As String,
                                            ByRef rdecDepExp As Decimal,
                                            ByRef rdecDepExpTenPointOne As Decimal)

    ' Outputs are reset first, so a rate other than "M" or "U" returns two zeros.
    Dim decClaimCCA As Decimal = 0@
    rdecDepExp = 0D
    rdecDepExpTenPointOne = 0D

    If (strRate = "M") Or (strRate = "U") Then

      For Each dataCCA As clsLinqCCADepreciation In GetReportData_CCASchedule(strFiscalYearID)
        ' Only the claimed CCA column of each class's calculated depreciation is used.
        decClaimCCA = mgrGXCapitalAssets.GetDepreciationForClass(dataCCA, strFiscalYearID, strRate).Col19_ClaimCCA

        ' Class 10.1 goes to its own total while every other class shares one.
        If dataCCA.ClassNumber = "10.1" Then
          rdecDepExpTenPointOne += decClaimCCA
        Else
          rdecDepExp += decClaimCCA
        End If

      Next dataCCA

    End If

    ' Rounding happens once on each sum, not on each class amount.
    rdecDepExp = utlCmn.Round(rdecDepExp)
    rdecDepExpTenPointOne = utlCmn.Round(rdecDepExpTenPointOne)

  End Sub

  ''' <summary>
  ''' The sign follows the posting column when the default column is "C" or "D": a "C" entry keeps
  ''' its amount and a "D" entry is negated, e.g. 50 in "D" gives -50. Any other combination returns
  ''' zero.
  ''' </summary>
  Private Shared Function GetInvoiceAmountFromDetail(ByVal strDetailType As String, ByVal strColumn As String, ByVal decAmount As Decimal) As Decimal

    Dim decInvoiceAmount As Decimal
    Dim strDefaultColumn As String = mgrGXStatic.StTransactionDetailType(strDetailType).DefaultColumn

    Select Case True
      Case strDefaultColumn = "C" And strColumn = "C" : decInvoiceAmount = decAmount
      Case strDefaultColumn = "C" And strColumn = "D" : decInvoiceAmount = (decAmount * -1)
      Case strDefaultColumn = "D" And strColumn = "D" : decInvoiceAmount = (decAmount * -1)
      Case strDefaultColumn = "D" And strColumn = "C" : decInvoiceAmount = decAmount
    End Select

    Return decInvoiceAmount

  End Function

  ''' <summary>
  ''' Only the detail type's default column decides the sign: "C" keeps the amount, "D" negates it,
  ''' anything else returns zero.
  ''' </summary>
  Private Shared Function GetInvoiceGSTPSTAmountFromDetail(ByVal strDetailType As String, ByVal decAmount As Decimal) As Decimal

    Dim decInvoiceGSTPSTAmount As Decimal
    Dim strDefaultColumn As String = mgrGXStatic.StTransactionDetailType(strDetailType).DefaultColumn

    Select Case True
      Case strDefaultColumn = "C" : decInvoiceGSTPSTAmount = decAmount
      Case strDefaultColumn = "D" : decInvoiceGSTPSTAmount = (decAmount * -1)
    End Select

    Return decInvoiceGSTPSTAmount

  End Function

  Friend Shared Function GetReportData_Labels() As List(Of clsLinqLabels)

    Using db As clsDbDataContext = glbConnections.Connection.CreateDataContext()

      ' Concat keeps every row from both tables, including identical ones. Both parts set the same
      ' members: employee rows get an empty company name and only the employee active flag.
      Dim lstReportData_Labels As List(Of clsLinqLabels) =
        (From objContact In db.Contacts
         Select New clsLinqLabels With {.ID = objContact.ContactID,
                                         .CompanyName = objContact.CompanyName,
                                         .FirstName = objContact.FirstName,
                                         .LastName = objContact.LastName,
                                         .Address1 = objContact.Address1,
                                         .Address2 = objContact.Address2,
                                         .City = objContact.City,
                                         .Province = objContact.Province,
                                         .PostalCode = objContact.PostalCode,
                                         .IsActiveCustomer = objContact.IsActiveCustomer,
                                         .IsActiveSupplier = objContact.IsActiveSupplier,
                                         .IsActivePersonal = objContact.IsActivePersonal,
                                         .IsActiveEmployee = False}).Concat _
              (From objEmployee In db.Employees
               Select New clsLinqLabels With {.ID = objEmployee.EmployeeID,
                                               .CompanyName = "",
                                               .FirstName = objEmployee.FirstName,
                                               .LastName = objEmployee.LastName,
                                               .Address1 = objEmployee.Address1,
                                               .Address2 = objEmployee.Address2,
                                               .City = objEmployee.City,
                                               .Province = objEmployee.Province,
                                               .PostalCode = objEmployee.PostalCode,
                                               .IsActiveCustomer = False,
                                               .IsActiveSupplier = False,
                                               .IsActivePersonal = False,
                                               .IsActiveEmployee = True}).ToList

      ' Names are built after the list is loaded, so GetLabelName runs on each row in memory and
      ' applies equally to contacts and employees.
      For Each drReportData_Labels As clsLinqLabels In lstReportData_Labels
        drReportData_Labels.Name = mgrGXContacts.GetLabelName(drReportData_Labels.CompanyName, drReportData_Labels.FirstName, drReportData_Labels.LastName)
      Next

      ' Sorting on the built name puts contacts and employees together in one alphabetical list;
      ' rows with equal names keep the order in which they were loaded.
      Return lstReportData_Labels.OrderBy(Function(X) X.Name).ToList

    End Using

  End Function

End Class
