''' <summary>
''' Reads an OFX bank or credit card statement from disk, extracts the account ID, ledger balance,
''' statement date range and every STMTTRN record with regular expressions over the raw text, and
''' then pairs those transactions with ledger entries. ReadFile loads the text and hands it to
''' ParseOFX, which fills the properties and, through GetTransactionList and ParseTransaction, the
''' Transactions list; StripTag and ParseDate turn each tag match into a value. MatchTransactions
''' must run only after a successful read, because LoadTransactionsForMatching queries the ledger
''' with the parsed start and end dates. The two private lists are rebuilt on each matching run and
''' hold the ledger side of the comparison.
''' </summary>
Class utlOFX
	Protected mintVersion As Integer
	Protected mintBankID As Integer
	Protected mstrBankAccountName As String
	Protected mdtStatementStart As Date
	Protected mdtStatementEnd As Date
	Protected marlTransactions As List(Of clsOFXTransaction)
	Protected mdecStatementBalance As Decimal
	Protected mblnDuplicateExactMatches As Boolean = False

	''' <summary>
	''' Ledger entries with no Fitid yet, each wrapped as a synthetic OFX transaction so they can be
	''' compared field by field with statement lines.
	''' </summary>
	Private mlstTransactionsPossibleMatches As New List(Of clsRealTransactionToMatch)
	''' <summary>
	''' Ledger transactions that already carry a Fitid; a statement line with the same Fitid is
	''' taken as already matched.
	''' </summary>
	Private mlstTransactionsPreviouslyMatched As New List(Of clsGXTransactions)

	Public Property Version As Integer
		Get
			Return mintVersion
		End Get
		Set(value As Integer)
			mintVersion = value
		End Set
	End Property

	Public Property BankID As Integer
		Get
			Return mintBankID
		End Get
		Set(value As Integer)
			mintBankID = value
		End Set
	End Property

	Public Property BankAccountName As String
		Get
			Return mstrBankAccountName
		End Get
		Set(value As String)
			mstrBankAccountName = value
		End Set
	End Property

	Public Property StatementStartDate As Date
		Get
			Return mdtStatementStart
		End Get
		Set(value As Date)
			mdtStatementStart = value
		End Set
	End Property

	Public Property StatementEndDate As Date
		Get
			Return mdtStatementEnd
		End Get
		Set(value As Date)
			mdtStatementEnd = value
		End Set
	End Property

	Public Property Transactions As List(Of clsOFXTransaction)
		Get
			Return marlTransactions
		End Get
		Set(value As List(Of clsOFXTransaction))
			marlTransactions = value
		End Set
	End Property

	Public Property StatementBalance As Decimal
		Get
			Return mdecStatementBalance
		End Get
		Set(value As Decimal)
			mdecStatementBalance = value
		End Set
	End Property

	Public Property DuplicateExactMatches As Boolean
		Get
			Return mblnDuplicateExactMatches
		End Get
		Set(value As Boolean)
			mblnDuplicateExactMatches = value
		End Set
	End Property

	Public Function ReadFile(ByVal strPath As String) As Boolean
		' Starts as the general error code; ParseOFX overwrites it through its ByRef parameter
		' with the code for the specific failure, and that code is what the user is shown.
		Dim intError As Integer = 270070421 'general error
		Dim strData As String
		Dim fstReader As System.IO.StreamReader

		Try
			fstReader = New System.IO.StreamReader(strPath)
			strData = fstReader.ReadToEnd()

			If Not ParseOFX(strData, intError) Then
				utlMsg.ShowErrorMessage(intError, "", "")
				fstReader.Close()
				Return False
			End If
		Catch ex As Exception
			utlMsg.ShowErrorMessage(270070421, ex.Message, "")
			Return False
		End Try

		fstReader.Close()

		Return True
	End Function

	Private Function ParseOFX(ByVal strData As String, ByRef intError As Integer) As Boolean
		Try
			' Every amount and balance string is converted between this call and the one in
			' Finally, which also runs on each early Return, so the normal setting is always
			' restored.
			Call glbCulture.SetCultureNeutral()

			Dim objRegEx As New System.Text.RegularExpressions.Regex("<BANKACCTFROM>(.*?)</BANKACCTFROM>", Text.RegularExpressions.RegexOptions.Singleline)

			Dim mat As System.Text.RegularExpressions.Match = objRegEx.Match(strData)
			Dim strTag As String
			Dim strTmp As String

			' Bank statements wrap the account in BANKACCTFROM and credit card statements in
			' CCACCTFROM, so the second is tried only when the first is missing.
			If mat.Success Then
				strTmp = mat.ToString()
			Else
				objRegEx = New System.Text.RegularExpressions.Regex("<CCACCTFROM>(.*?)</CCACCTFROM>", Text.RegularExpressions.RegexOptions.Singleline)
				mat = objRegEx.Match(strData)
				If mat.Success Then
					strTmp = mat.ToString()
				Else
					intError = 1264305725
					Return False
				End If
			End If

			strTag = "<ACCTID>"

			' The pattern ends at the next "<", so the match is the tag, its value and one
			' trailing "<"; StripTag with blnRemoveEndChar True cuts off both ends.
			objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

			mat = objRegEx.Match(strTmp)

			If mat.Success Then
				Me.BankAccountName = Me.StripTag(strTag, mat.ToString(), True)
			Else
				intError = 1264305725
				Return False
			End If

			objRegEx = New System.Text.RegularExpressions.Regex("<LEDGERBAL>(.*?)</LEDGERBAL>", Text.RegularExpressions.RegexOptions.Singleline)

			mat = objRegEx.Match(strData)

			If mat.Success Then
				strTmp = mat.ToString()
			Else
				intError = 1264305725
				Return False
			End If

			strTag = "<BALAMT>"

			objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

			mat = objRegEx.Match(strTmp)

			If mat.Success Then
				' StripTag returns a string, and the implicit conversion to Decimal here can throw
				' on a malformed value, which the Catch below reports as a parse failure.
				Me.StatementBalance = Me.StripTag(strTag, mat.ToString(), True)
			Else
				intError = 1264305725
				Return False
			End If

			objRegEx = New System.Text.RegularExpressions.Regex("<BANKTRANLIST>(.*?)</BANKTRANLIST>", Text.RegularExpressions.RegexOptions.Singleline)

			mat = objRegEx.Match(strData)

			If mat.Success Then
				strTmp = mat.ToString()
			Else
				intError = 1264305725
				Return False
			End If

			strTag = "<DTSTART>"

			objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

			mat = objRegEx.Match(strTmp)

			If mat.Success Then
				Me.StatementStartDate = Me.ParseDate(Me.StripTag(strTag, mat.ToString(), True))
			Else
				intError = 1264305725
				Return False
			End If

			strTag = "<DTEND>"

			objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

			mat = objRegEx.Match(strTmp)

			If mat.Success Then
				Me.StatementEndDate = Me.ParseDate(Me.StripTag(strTag, mat.ToString(), True))
			Else
				intError = 1264305725
				Return False
			End If

			' Transactions are searched only inside BANKTRANLIST, not the whole file.
			If Not Me.GetTransactionList(strTmp) Then
				intError = 1264305725
				Return False
			End If

			' A statement that parses but holds no STMTTRN records gets its own error code rather
			' than the general parse one.
			If Me.Transactions.Count = 0 Then
				intError = -349732039
				Return False
			End If

			' Widens the statement range so it covers every posted date; a transaction dated
			' before DTSTART moves the start back. LoadTransactionsForMatching relies on this
			' range.
			For Each objTrans As clsOFXTransaction In Me.Transactions
				If objTrans.TransDate < Me.StatementStartDate Then
					Me.StatementStartDate = objTrans.TransDate
				End If
				If objTrans.TransDate > Me.StatementEndDate Then
					Me.StatementEndDate = objTrans.TransDate
				End If
			Next

		Catch ex As Exception
			intError = 1264305725
			Return False
		Finally
			Call glbCulture.SetCultureNormal()
		End Try

		Return True
	End Function

	''' <summary>
	''' Any transaction that fails to parse aborts the whole list, and Transactions is replaced only
	''' when every record parsed, so a failed call leaves the previous list in place.
	''' </summary>
	Private Function GetTransactionList(ByVal strTransactionData As String) As Boolean
		Dim lst As New List(Of clsOFXTransaction)

		Dim objRegEx As New System.Text.RegularExpressions.Regex("<STMTTRN>(.*?)</STMTTRN>", Text.RegularExpressions.RegexOptions.Singleline)

		Dim mat As System.Text.RegularExpressions.Match = objRegEx.Match(strTransactionData)

		Do While mat.Success
			Dim strTmp As String = mat.ToString()
			Dim objTrans As New clsOFXTransaction

			If Me.ParseTransaction(strTmp, objTrans) Then
				lst.Add(objTrans)
			Else
				Return False
			End If

			mat = mat.NextMatch()
		Loop

		Me.Transactions = lst

		Return True
	End Function

	''' <summary>
	''' DTPOSTED and TRNAMT are required and a missing one returns False; the other tags are
	''' optional and fall back to defaults.
	''' </summary>
	Private Function ParseTransaction(ByVal strTransaction As String, ByVal objTrans As clsOFXTransaction) As Boolean
		Dim strTag As String
		Dim objRegEx As System.Text.RegularExpressions.Regex
		Dim mat As System.Text.RegularExpressions.Match

		strTag = "<DTPOSTED>"

		objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

		mat = objRegEx.Match(strTransaction)

		If mat.Success Then
			objTrans.TransDate = Me.ParseDate(Me.StripTag(strTag, mat.ToString(), True))
		Else
			Return False
		End If

		strTag = "<TRNAMT>"

		objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

		mat = objRegEx.Match(strTransaction)

		If mat.Success Then			 'gets the value of the TRNAMT tag and set that to the Amount of the transaction
			objTrans.Amount = Me.StripTag(strTag, mat.ToString(), True)
		Else
			Return False
		End If

		strTag = "<NAME>"

		objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

		mat = objRegEx.Match(strTransaction)

		If mat.Success Then
			' NAME and MEMO are SGML-decoded because they are free text; a missing NAME leaves
			' VendorName empty, so a MEMO alone yields a value starting with a space.
			objTrans.VendorName = Me.StripTag(strTag, mat.ToString(), True, True)
		Else
			objTrans.VendorName = ""
		End If

		strTag = "<MEMO>"

		objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

		mat = objRegEx.Match(strTransaction)

		If mat.Success Then											   'filters the unwanted tags to display the correct data
			objTrans.VendorName += " " & Me.StripTag(strTag, mat.ToString(), True, True)
		End If

		strTag = "<CHECKNUM>"

		objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

		mat = objRegEx.Match(strTransaction)

		If mat.Success Then
			objTrans.CheckNumber = Me.StripTag(strTag, mat.ToString())
		Else
			' Without a CHECKNUM the check number is the string "0", not empty.
			objTrans.CheckNumber = "0"
		End If

		strTag = "<FITID>"

		objRegEx = New System.Text.RegularExpressions.Regex(strTag + "(.*?)<", Text.RegularExpressions.RegexOptions.Singleline)

		mat = objRegEx.Match(strTransaction)

		If mat.Success Then
			objTrans.Fitid = utlCmn.TrimString(StripTag(strTag, mat.ToString()), 255)
		Else
			' An empty Fitid never finds a match in MatchTransactions, because only ledger entries
			' with a non-empty Fitid go into the previously matched list.
			objTrans.Fitid = ""
		End If

		Return True
	End Function

	''' <summary>
	''' Reads only the leading YYYYMMDD digits, so "YYYYMMDDhhmmss" and any time zone suffix lose
	''' the time part; a string shorter than eight characters makes Substring throw, which
	''' ParseOFX's Catch reports.
	''' </summary>
	Private Function ParseDate(ByVal strDate As String) As Date
		Dim intYears As Integer = CInt(strDate.Substring(0, 4))
		Dim intMonths As Integer = CInt(strDate.Substring(4, 2))
		Dim intDays As Integer = CInt(strDate.Substring(6, 2))

		Return New Date(intYears, intMonths, intDays)
	End Function

	Private Function StripTag(ByVal strTag As String, ByVal strData As String, Optional ByVal blnRemoveEndChar As Boolean = True, Optional ByVal blnConvertSGMLToText As Boolean = False) As String
		If blnConvertSGMLToText Then
			strData = strData.Replace("&lt;", "<")
			strData = strData.Replace("&gt;", ">")
			' "&amp;" is decoded last so "&amp;lt;" yields "&lt;", not "<".
			strData = strData.Replace("&amp;", "&")
		End If

		' Example: for "<BALAMT>123.45<" the length is 15 and the tag is 8, so intEndPos is 7,
		' then 6 after dropping the "<", and Substring(8, 6) gives "123.45".
		Dim intEndPos As Integer = strData.Length - strTag.Length

		If blnRemoveEndChar Then intEndPos -= 1

		Return strData.Substring(strTag.Length, intEndPos).Trim()
	End Function

	''' <summary>
	''' Runs three passes: clear old results, then match by Fitid or by date and amount, then match
	''' the still unmatched lines by amount alone. Exact date matches therefore claim ledger entries
	''' before any looser match can.
	''' </summary>
	Public Sub MatchTransactions(strBankAccountId As String)
		' Holds the key of every ledger entry already proposed, so each entry is offered to at
		' most one statement line across both passes.
		Dim mySamples As New Hashtable

		Call Me.LoadTransactionsForMatching(strBankAccountId)

		Dim objReal As clsRealTransactionToMatch
		Dim objTrans As clsOFXTransaction
		For Each objTrans In Me.Transactions
			objTrans.ActualTransaction = Nothing
			objTrans.PossibleTransaction = Nothing
		Next

		For Each objTrans In Me.Transactions
			' A Fitid already stored on a ledger transaction settles the match, and no candidate
			' search is done for that line.
			Dim lst As clsGXTransactions = Me.mlstTransactionsPreviouslyMatched.Find(Function(x) x.Fitid = objTrans.Fitid)
			If lst IsNot Nothing Then
				objTrans.ActualTransaction = lst
			Else
				For Each objReal In Me.mlstTransactionsPossibleMatches
					Dim objRealTrans As clsOFXTransaction = objReal.Transaction
					If objRealTrans.TransDate = objTrans.TransDate And objRealTrans.Amount = objTrans.Amount Then
						If Not mySamples.ContainsKey(objReal.Key) Then
							' The first unclaimed candidate in list order wins; later candidates
							' are skipped once PossibleTransaction is set.
							If objTrans.PossibleTransaction Is Nothing Then
								objTrans.PossibleTransaction = objRealTrans.ActualTransaction
								Dim myKey As DictionaryEntry
								myKey.Value = objTrans
								mySamples.Add(objReal.Key, objRealTrans)
							End If
						End If
					End If

				Next
			End If

		Next

		' Second pass only for lines with neither a Fitid match nor a date-and-amount match; the
		' date is ignored, so the first unclaimed entry with the same amount is proposed.
		For Each objTrans In Me.Transactions
			If objTrans.ActualTransaction Is Nothing Then
				If objTrans.PossibleTransaction Is Nothing Then
					For Each objReal In Me.mlstTransactionsPossibleMatches
						Dim objRealTrans As clsOFXTransaction = objReal.Transaction
						If objRealTrans.Amount = objTrans.Amount Then
							If Not mySamples.ContainsKey(objReal.Key) Then
								If objTrans.PossibleTransaction Is Nothing Then
									objTrans.PossibleTransaction = objRealTrans.ActualTransaction
									Dim myKey As DictionaryEntry
									myKey.Value = objTrans
									mySamples.Add(objReal.Key, objRealTrans)
								End If
							End If
						End If
					Next
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Both lists are cleared first so repeated calls to MatchTransactions do not stack candidates
	''' from earlier runs.
	''' </summary>
	Private Sub LoadTransactionsForMatching(strBankAccountID As String)
		Me.mlstTransactionsPossibleMatches.Clear()
		Me.mlstTransactionsPreviouslyMatched.Clear()

		Dim objSearchTrans As clsOFXTransaction
		Dim objReal As clsRealTransactionToMatch
		Dim strKey As String

		Dim dctTransactionDetails As Dictionary(Of String, clsGXTransactionDetails)
		' The ledger is queried only for the statement's date range, so StatementStartDate and
		' StatementEndDate must already be set by a successful parse.
		dctTransactionDetails = mgrGXTransactions.GetDetailsDictionaryByAccountIDAndDate(strBankAccountID, StatementStartDate, StatementEndDate, True)


		For Each objGXTransactionDetail As clsGXTransactionDetails In dctTransactionDetails.Values
			Dim objGXTrans As clsGXTransactions = mgrGXTransactions.GetByKey(objGXTransactionDetail.TransactionID)

			If objGXTrans.Fitid <> String.Empty Then			   'Checks the list to see what OFX transactions have been matched
				mlstTransactionsPreviouslyMatched.Add(objGXTrans)
			Else
				objSearchTrans = New clsOFXTransaction()		   'Create a new OFX transaction based on the GX transaction
				objReal = New clsRealTransactionToMatch()
				objSearchTrans.TransDate = objGXTrans.TransactionDate 'Generate a dummy OFX transaction that exactly matches the GX record
				' Amounts in column "C" are negated so they compare with the signed TRNAMT values
				' from the statement.
				If objGXTransactionDetail.Column = "C" Then
					objSearchTrans.Amount = -objGXTransactionDetail.Amount
				Else
					objSearchTrans.Amount = objGXTransactionDetail.Amount
				End If
				objSearchTrans.ActualTransaction = objGXTrans
				' Combining transaction ID and detail ID makes each detail line a separate
				' candidate, so two details of one transaction can be claimed independently.
				strKey = objGXTransactionDetail.TransactionID & ":" & objGXTransactionDetail.TransactionDetailID
				objReal.Key = strKey
				objReal.Transaction = objSearchTrans
				mlstTransactionsPossibleMatches.Add(objReal)
			End If
		Next
	End Sub

	''' <summary>
	''' Pairs a unique ledger key with the synthetic OFX transaction built from that ledger line;
	''' the key is what MatchTransactions records once a line is claimed.
	''' </summary>
	Private Class clsRealTransactionToMatch
		Protected mstrCombinedKey As String
		Protected mobjTransaction As clsOFXTransaction

		Public Property Key As String
			Get
				Return mstrCombinedKey
			End Get
			Set(value As String)
				mstrCombinedKey = value
			End Set
		End Property

		Public Property Transaction As clsOFXTransaction
			Get
				Return mobjTransaction
			End Get
			Set(value As clsOFXTransaction)
				mobjTransaction = value
			End Set
		End Property
	End Class
End Class
