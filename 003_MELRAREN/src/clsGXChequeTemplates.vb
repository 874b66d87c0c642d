''' <summary>
''' Holds one cheque template record: its row and template identifiers, template name, paper type,
''' date and stub formats, show/hide flags for printed elements, X/Y position pairs for those
''' elements, and an optional logo image kept as raw bytes. The string setters trim input and turn
''' Nothing into an empty string, and the decimal position setters round to 8 places, but both
''' constructors write the fields directly and skip that normalisation. IsValidForInsert checks the
''' mandatory name and then runs IsValidForInsertUpdateGen. That method tests ID lengths, name
''' length, static lookups, the 0 to 1 range of every position and name uniqueness, and stops at the
''' first failure it reports through glbError. IsValidForUpdate applies the same rules, and
''' IsValidForDelete refuses a template that does not exist or that Preferences rows still
''' reference.
''' </summary>
Friend Class clsGXChequeTemplates

	''' <summary>
	''' Row identifier of the stored record. The uniqueness check compares it with the RowID of a
	''' record found by name, to tell whether that record is this one.
	''' </summary>
	Protected mstrRowID As String
	''' <summary>
	''' Template key. GetListKey returns it, and the delete checks use it for the existence lookup
	''' and the Preferences reference count.
	''' </summary>
	Protected mstrChequeTemplateID As String
	Protected mstrChequeTemplateName As String
	''' <summary>
	''' Must be found by mgrGXStatic.StExists in the ChequePaperType static list for insert or
	''' update to pass.
	''' </summary>
	Protected mstrChequePaperType As String
	Protected mstrChequeDateFormat As String
	Protected mstrChequeStubFormat As String
	Protected mblnShowCompanyLogo As Boolean
	Protected mblnShowBusinessInformation As Boolean
	Protected mblnShowChequeNumber As Boolean
	Protected mblnShowDateFormat As Boolean
	Protected mblnShowDollarSign As Boolean
	''' <summary>
	''' Each decimal position field from here on has a matching pair of range constants with bounds
	''' 0 and 1, and IsValidForInsertUpdateGen checks them all. Its property setter rounds the value
	''' to 8 decimal places, but the setter does not clamp it.
	''' </summary>
	Protected mdecCompanyLogoX As Decimal
	Protected mdecCompanyLogoY As Decimal
	Protected mdecBusinessInformationX As Decimal
	Protected mdecBusinessInformationY As Decimal
	Protected mdecChequeNumberX As Decimal
	Protected mdecChequeNumberY As Decimal
	Protected mdecDate1X As Decimal
	Protected mdecDate1Y As Decimal
	Protected mdecDate2X As Decimal
	Protected mdecDate2Y As Decimal
	Protected mdecDate3X As Decimal
	Protected mdecDate3Y As Decimal
	Protected mdecDate4X As Decimal
	Protected mdecDate4Y As Decimal
	Protected mdecDate5X As Decimal
	Protected mdecDate5Y As Decimal
	Protected mdecDate6X As Decimal
	Protected mdecDate6Y As Decimal
	Protected mdecDate7X As Decimal
	Protected mdecDate7Y As Decimal
	Protected mdecDate8X As Decimal
	Protected mdecDate8Y As Decimal
	Protected mdecAmountWordsX As Decimal
	Protected mdecAmountWordsY As Decimal
	Protected mdecAmountX As Decimal
	Protected mdecAmountY As Decimal
	Protected mdecPayeeInformationX As Decimal
	Protected mdecPayeeInformationY As Decimal
	''' <summary>
	''' Logo image bytes, stored and returned by reference with no copy and no validation. A caller
	''' that changes the array returned by CompanyLogo changes this object, and Clone copies share
	''' it too.
	''' </summary>
	Protected mbytCompanyLogo() As Byte
	Protected mblnShowSinglePayeeLine As Boolean
	Protected mdecSinglePayeeLineX As Decimal
	Protected mdecSinglePayeeLineY As Decimal
	Protected mblnShowMemo As Boolean
	Protected mdecMemoX As Decimal
	Protected mdecMemoY As Decimal
	Protected mblnShowMemoLabel As Boolean

	''' <summary>
	''' One value per field, numbered 220 to 266 in declaration order. It is passed as the field
	''' argument to glbError.SetError so that callers can see which field failed, and
	''' IsValidForInsert reads it back through glbError.ErrorField. The trailing comments give each
	''' field's stored type.
	''' </summary>
	Friend Enum menmFields
		RowID = 220 'String
		ChequeTemplateID = 221 'String
		ChequeTemplateName = 222 'String
		ChequePaperType = 223 'String
		ChequeDateFormat = 224 'String
		ChequeStubFormat = 225 'String
		ShowCompanyLogo = 226 'Boolean
		ShowBusinessInformation = 227 'Boolean
		ShowChequeNumber = 228 'Boolean
		ShowDateFormat = 229 'Boolean
		ShowDollarSign = 230 'Boolean
		CompanyLogoX = 231 'Decimal
		CompanyLogoY = 232 'Decimal
		BusinessInformationX = 233 'Decimal
		BusinessInformationY = 234 'Decimal
		ChequeNumberX = 235 'Decimal
		ChequeNumberY = 236 'Decimal
		Date1X = 237 'Decimal
		Date1Y = 238 'Decimal
		Date2X = 239 'Decimal
		Date2Y = 240 'Decimal
		Date3X = 241 'Decimal
		Date3Y = 242 'Decimal
		Date4X = 243 'Decimal
		Date4Y = 244 'Decimal
		Date5X = 245 'Decimal
		Date5Y = 246 'Decimal
		Date6X = 247 'Decimal
		Date6Y = 248 'Decimal
		Date7X = 249 'Decimal
		Date7Y = 250 'Decimal
		Date8X = 251 'Decimal
		Date8Y = 252 'Decimal
		AmountWordsX = 253 'Decimal
		AmountWordsY = 254 'Decimal
		AmountX = 255 'Decimal
		AmountY = 256 'Decimal
		PayeeInformationX = 257 'Decimal
		PayeeInformationY = 258 'Decimal
		CompanyLogo = 259 'Byte()
		ShowSinglePayeeLine = 260 'Boolean
		SinglePayeeLineX = 261 'Decimal
		SinglePayeeLineY = 262 'Decimal
		ShowMemo = 263 'Boolean
		MemoX = 264 'Decimal
		MemoY = 265 'Decimal
		ShowMemoLabel = 266 'Boolean
	End Enum

	Public Property RowID() As String
		Get
			Return mstrRowID
		End Get
		Set(ByVal Value As String)
			' Nothing is stored as an empty string and any other value is trimmed, so " abc "
			' becomes "abc". Every string property in this class follows the same pattern, which
			' means the length checks in validation measure the trimmed text.
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
			End If

		End Set
	End Property


	Public Property ChequeTemplateID() As String
		Get
			Return mstrChequeTemplateID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequeTemplateID = String.Empty
			Else
				mstrChequeTemplateID = Value.Trim
			End If

		End Set
	End Property


	Public Property ChequeTemplateName() As String
		Get
			Return mstrChequeTemplateName
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequeTemplateName = String.Empty
			Else
				mstrChequeTemplateName = Value.Trim
			End If

		End Set
	End Property

	''' <summary>
	''' Inclusive length limits on the trimmed name. A name of 1 to 50 characters passes, 0 fails
	''' the minimum check and 51 fails the maximum check.
	''' </summary>
	Friend Const mcintChequeTemplateNameMinLength As Integer = 1
	Friend Const mcintChequeTemplateNameMaxLength As Integer = 50


	Public Property ChequePaperType() As String
		Get
			Return mstrChequePaperType
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequePaperType = String.Empty
			Else
				mstrChequePaperType = Value.Trim
			End If

		End Set
	End Property


	''' <summary>
	''' Validation looks this value up in the ChequeDateFormat static list.
	''' </summary>
	Public Property ChequeDateFormat() As String
		Get
			Return mstrChequeDateFormat
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequeDateFormat = String.Empty
			Else
				mstrChequeDateFormat = Value.Trim
			End If

		End Set
	End Property

	''' <summary>
	''' Validation also looks this value up in the ChequeDateFormat static list, the same list used
	''' for ChequeDateFormat.
	''' </summary>
	Public Property ChequeStubFormat() As String
		Get
			Return mstrChequeStubFormat
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrChequeStubFormat = String.Empty
			Else
				mstrChequeStubFormat = Value.Trim
			End If

		End Set
	End Property

	Public Property ShowCompanyLogo() As Boolean
		Get
			Return mblnShowCompanyLogo
		End Get
		Set(ByVal Value As Boolean)
			mblnShowCompanyLogo = Value
		End Set
	End Property

	Public Property ShowBusinessInformation() As Boolean
		Get
			Return mblnShowBusinessInformation
		End Get
		Set(ByVal Value As Boolean)
			mblnShowBusinessInformation = Value
		End Set
	End Property

	Public Property ShowChequeNumber() As Boolean
		Get
			Return mblnShowChequeNumber
		End Get
		Set(ByVal Value As Boolean)
			mblnShowChequeNumber = Value
		End Set
	End Property

	Public Property ShowDateFormat() As Boolean
		Get
			Return mblnShowDateFormat
		End Get
		Set(ByVal Value As Boolean)
			mblnShowDateFormat = Value
		End Set
	End Property

	Public Property ShowDollarSign() As Boolean
		Get
			Return mblnShowDollarSign
		End Get
		Set(ByVal Value As Boolean)
			mblnShowDollarSign = Value
		End Set
	End Property

	''' <summary>
	''' These bounds are inclusive: 0 and 1 pass. The validation error also receives them as text
	''' for its minimum and maximum arguments.
	''' </summary>
	Friend Const mcdecCompanyLogoXMinValue As Decimal = 0.0
	Friend Const mcdecCompanyLogoXMaxValue As Decimal = 1.0

	Public Property CompanyLogoX() As Decimal
		Get
			Return mdecCompanyLogoX
		End Get
		Set(ByVal Value As Decimal)
			' Decimal Math.Round with no mode uses round-half-to-even. So 0.123456785 is stored as
			' 0.12345678, while 0.123456775 also becomes 0.12345678 because it rounds up to the
			' even digit. A value such as 1.5 is kept as 1.5 and is only rejected later by
			' validation.
			mdecCompanyLogoX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecCompanyLogoYMinValue As Decimal = 0.0
	Friend Const mcdecCompanyLogoYMaxValue As Decimal = 1.0

	Public Property CompanyLogoY() As Decimal
		Get
			Return mdecCompanyLogoY
		End Get
		Set(ByVal Value As Decimal)
			mdecCompanyLogoY = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecBusinessInformationXMinValue As Decimal = 0.0
	Friend Const mcdecBusinessInformationXMaxValue As Decimal = 1.0

	Public Property BusinessInformationX() As Decimal
		Get
			Return mdecBusinessInformationX
		End Get
		Set(ByVal Value As Decimal)
			mdecBusinessInformationX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecBusinessInformationYMinValue As Decimal = 0.0
	Friend Const mcdecBusinessInformationYMaxValue As Decimal = 1.0

	Public Property BusinessInformationY() As Decimal
		Get
			Return mdecBusinessInformationY
		End Get
		Set(ByVal Value As Decimal)
			mdecBusinessInformationY = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecChequeNumberXMinValue As Decimal = 0.0
	Friend Const mcdecChequeNumberXMaxValue As Decimal = 1.0

	Public Property ChequeNumberX() As Decimal
		Get
			Return mdecChequeNumberX
		End Get
		Set(ByVal Value As Decimal)
			mdecChequeNumberX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecChequeNumberYMinValue As Decimal = 0.0
	Friend Const mcdecChequeNumberYMaxValue As Decimal = 1.0

	Public Property ChequeNumberY() As Decimal
		Get
			Return mdecChequeNumberY
		End Get
		Set(ByVal Value As Decimal)
			mdecChequeNumberY = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate1XMinValue As Decimal = 0.0
	Friend Const mcdecDate1XMaxValue As Decimal = 1.0

	''' <summary>
	''' The eight date position pairs (Date1 to Date8) all share the same rounding and the same 0 to
	''' 1 bounds.
	''' </summary>
	Public Property Date1X() As Decimal
		Get
			Return mdecDate1X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate1X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate1YMinValue As Decimal = 0.0
	Friend Const mcdecDate1YMaxValue As Decimal = 1.0

	Public Property Date1Y() As Decimal
		Get
			Return mdecDate1Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate1Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate2XMinValue As Decimal = 0.0
	Friend Const mcdecDate2XMaxValue As Decimal = 1.0

	Public Property Date2X() As Decimal
		Get
			Return mdecDate2X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate2X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate2YMinValue As Decimal = 0.0
	Friend Const mcdecDate2YMaxValue As Decimal = 1.0

	Public Property Date2Y() As Decimal
		Get
			Return mdecDate2Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate2Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate3XMinValue As Decimal = 0.0
	Friend Const mcdecDate3XMaxValue As Decimal = 1.0

	Public Property Date3X() As Decimal
		Get
			Return mdecDate3X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate3X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate3YMinValue As Decimal = 0.0
	Friend Const mcdecDate3YMaxValue As Decimal = 1.0

	Public Property Date3Y() As Decimal
		Get
			Return mdecDate3Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate3Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate4XMinValue As Decimal = 0.0
	Friend Const mcdecDate4XMaxValue As Decimal = 1.0

	Public Property Date4X() As Decimal
		Get
			Return mdecDate4X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate4X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate4YMinValue As Decimal = 0.0
	Friend Const mcdecDate4YMaxValue As Decimal = 1.0

	Public Property Date4Y() As Decimal
		Get
			Return mdecDate4Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate4Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate5XMinValue As Decimal = 0.0
	Friend Const mcdecDate5XMaxValue As Decimal = 1.0

	Public Property Date5X() As Decimal
		Get
			Return mdecDate5X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate5X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate5YMinValue As Decimal = 0.0
	Friend Const mcdecDate5YMaxValue As Decimal = 1.0

	Public Property Date5Y() As Decimal
		Get
			Return mdecDate5Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate5Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate6XMinValue As Decimal = 0.0
	Friend Const mcdecDate6XMaxValue As Decimal = 1.0

	Public Property Date6X() As Decimal
		Get
			Return mdecDate6X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate6X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate6YMinValue As Decimal = 0.0
	Friend Const mcdecDate6YMaxValue As Decimal = 1.0

	Public Property Date6Y() As Decimal
		Get
			Return mdecDate6Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate6Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate7XMinValue As Decimal = 0.0
	Friend Const mcdecDate7XMaxValue As Decimal = 1.0

	Public Property Date7X() As Decimal
		Get
			Return mdecDate7X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate7X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate7YMinValue As Decimal = 0.0
	Friend Const mcdecDate7YMaxValue As Decimal = 1.0

	Public Property Date7Y() As Decimal
		Get
			Return mdecDate7Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate7Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate8XMinValue As Decimal = 0.0
	Friend Const mcdecDate8XMaxValue As Decimal = 1.0

	Public Property Date8X() As Decimal
		Get
			Return mdecDate8X
		End Get
		Set(ByVal Value As Decimal)
			mdecDate8X = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecDate8YMinValue As Decimal = 0.0
	Friend Const mcdecDate8YMaxValue As Decimal = 1.0

	Public Property Date8Y() As Decimal
		Get
			Return mdecDate8Y
		End Get
		Set(ByVal Value As Decimal)
			mdecDate8Y = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecAmountWordsXMinValue As Decimal = 0.0
	Friend Const mcdecAmountWordsXMaxValue As Decimal = 1.0

	Public Property AmountWordsX() As Decimal
		Get
			Return mdecAmountWordsX
		End Get
		Set(ByVal Value As Decimal)
			mdecAmountWordsX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecAmountWordsYMinValue As Decimal = 0.0
	Friend Const mcdecAmountWordsYMaxValue As Decimal = 1.0

	Public Property AmountWordsY() As Decimal
		Get
			Return mdecAmountWordsY
		End Get
		Set(ByVal Value As Decimal)
			mdecAmountWordsY = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecAmountXMinValue As Decimal = 0.0
	Friend Const mcdecAmountXMaxValue As Decimal = 1.0

	Public Property AmountX() As Decimal
		Get
			Return mdecAmountX
		End Get
		Set(ByVal Value As Decimal)
			mdecAmountX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecAmountYMinValue As Decimal = 0.0
	Friend Const mcdecAmountYMaxValue As Decimal = 1.0

	Public Property AmountY() As Decimal
		Get
			Return mdecAmountY
		End Get
		Set(ByVal Value As Decimal)
			mdecAmountY = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecPayeeInformationXMinValue As Decimal = 0.0
	Friend Const mcdecPayeeInformationXMaxValue As Decimal = 1.0

	Public Property PayeeInformationX() As Decimal
		Get
			Return mdecPayeeInformationX
		End Get
		Set(ByVal Value As Decimal)
			mdecPayeeInformationX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecPayeeInformationYMinValue As Decimal = 0.0
	Friend Const mcdecPayeeInformationYMaxValue As Decimal = 1.0

	Public Property PayeeInformationY() As Decimal
		Get
			Return mdecPayeeInformationY
		End Get
		Set(ByVal Value As Decimal)
			mdecPayeeInformationY = System.Math.Round(Value, 8)
		End Set
	End Property

	''' <summary>
	''' Unlike the other properties, the setter applies no normalisation. Nothing is stored as
	''' given, and an array is kept by reference.
	''' </summary>
	Public Property CompanyLogo() As Byte()
		Get
			Return mbytCompanyLogo
		End Get
		Set(ByVal Value As Byte())
			mbytCompanyLogo = Value
		End Set
	End Property

	''' <summary>
	''' This flag and the SinglePayeeLine, Memo and MemoLabel members that follow work the same way
	''' as the earlier show flags and position pairs.
	''' </summary>
	Public Property ShowSinglePayeeLine() As Boolean
		Get
			Return mblnShowSinglePayeeLine
		End Get
		Set(ByVal Value As Boolean)
			mblnShowSinglePayeeLine = Value
		End Set
	End Property

	Friend Const mcdecSinglePayeeLineXMinValue As Decimal = 0.0
	Friend Const mcdecSinglePayeeLineXMaxValue As Decimal = 1.0

	Public Property SinglePayeeLineX() As Decimal
		Get
			Return mdecSinglePayeeLineX
		End Get
		Set(ByVal Value As Decimal)
			mdecSinglePayeeLineX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecSinglePayeeLineYMinValue As Decimal = 0.0
	Friend Const mcdecSinglePayeeLineYMaxValue As Decimal = 1.0

	Public Property SinglePayeeLineY() As Decimal
		Get
			Return mdecSinglePayeeLineY
		End Get
		Set(ByVal Value As Decimal)
			mdecSinglePayeeLineY = System.Math.Round(Value, 8)
		End Set
	End Property

	Public Property ShowMemo() As Boolean
		Get
			Return mblnShowMemo
		End Get
		Set(ByVal Value As Boolean)
			mblnShowMemo = Value
		End Set
	End Property

	Friend Const mcdecMemoXMinValue As Decimal = 0.0
	Friend Const mcdecMemoXMaxValue As Decimal = 1.0

	Public Property MemoX() As Decimal
		Get
			Return mdecMemoX
		End Get
		Set(ByVal Value As Decimal)
			mdecMemoX = System.Math.Round(Value, 8)
		End Set
	End Property

	Friend Const mcdecMemoYMinValue As Decimal = 0.0
	Friend Const mcdecMemoYMaxValue As Decimal = 1.0

	Public Property MemoY() As Decimal
		Get
			Return mdecMemoY
		End Get
		Set(ByVal Value As Decimal)
			mdecMemoY = System.Math.Round(Value, 8)
		End Set
	End Property

	Public Property ShowMemoLabel() As Boolean
		Get
			Return mblnShowMemoLabel
		End Get
		Set(ByVal Value As Boolean)
			mblnShowMemoLabel = Value
		End Set
	End Property

	''' <summary>
	''' Runs the field rules in a fixed order and returns False at the first failure, so only one
	''' error is ever recorded and the order decides which error the caller sees. Each failure calls
	''' glbError.SetError with a code, the field's enum value, its name and, for range checks, the
	''' minimum and maximum as text. It reads the fields directly, so values set only through a
	''' constructor are checked untrimmed and unrounded.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean

		' Holds the record found by name in the uniqueness check further down, and stays Nothing
		' when no record has that name.
		Dim objChequeTemplates As clsGXChequeTemplates = Nothing

		' An empty ID passes, and any non-empty ID must be exactly 36 characters long. And
		' evaluates both sides, which is harmless because Len of Nothing is 0. So an ID of 35 or
		' 37 characters fails, while "" or Nothing passes.
		If Len(mstrRowID) > 0 And Len(mstrRowID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
			Return False
		End If
		' Same length rule as RowID: empty passes, and otherwise the ID must be exactly 36
		' characters.
		If Len(mstrChequeTemplateID) > 0 And Len(mstrChequeTemplateID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.ChequeTemplateID, "ChequeTemplateID", "", "")
			Return False
		End If
		' The maximum is tested before the minimum, so a 60-character name reports the
		' maximum-length code. An empty name reports the minimum-length code, although
		' IsValidForInsert already stops an empty name before this point.
		If Len(mstrChequeTemplateName) > mcintChequeTemplateNameMaxLength Then
			glbError.SetError(1183093767, menmFields.ChequeTemplateName, "ChequeTemplateName", "", "")
			Return False
		End If
		If Len(mstrChequeTemplateName) < mcintChequeTemplateNameMinLength Then
			glbError.SetError(-474765871, menmFields.ChequeTemplateName, "ChequeTemplateName", "", "")
			Return False
		End If
		' Static list lookup: a paper type that mgrGXStatic.StExists does not report as present
		' fails with the same code used by the two format checks below, with the field enum
		' telling them apart.
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ChequePaperType, mstrChequePaperType) = False Then
			glbError.SetError(-1443298289, menmFields.ChequePaperType, "ChequePaperType", "", "")
			Return False
		End If
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ChequeDateFormat, mstrChequeDateFormat) = False Then
			glbError.SetError(-1443298289, menmFields.ChequeDateFormat, "ChequeDateFormat", "", "")
			Return False
		End If
		' The stub format is checked against the ChequeDateFormat list rather than a list of its
		' own. Changing either list affects both fields.
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ChequeDateFormat, mstrChequeStubFormat) = False Then
			glbError.SetError(-1443298289, menmFields.ChequeStubFormat, "ChequeStubFormat", "", "")
			Return False
		End If
		' Each position check rejects values below the minimum or above the maximum. With bounds 0
		' and 1, a value of -0.01 or 1.00000001 fails and 0 or 1 passes, and X is always tested
		' before Y for the same element.
		If mdecCompanyLogoX < mcdecCompanyLogoXMinValue Or mdecCompanyLogoX > mcdecCompanyLogoXMaxValue Then
			glbError.SetError(-272612277, menmFields.CompanyLogoX, "CompanyLogoX", mcdecCompanyLogoXMinValue.ToString, mcdecCompanyLogoXMaxValue.ToString)
			Return False
		End If
		If mdecCompanyLogoY < mcdecCompanyLogoYMinValue Or mdecCompanyLogoY > mcdecCompanyLogoYMaxValue Then
			glbError.SetError(-272612277, menmFields.CompanyLogoY, "CompanyLogoY", mcdecCompanyLogoYMinValue.ToString, mcdecCompanyLogoYMaxValue.ToString)
			Return False
		End If
		If mdecBusinessInformationX < mcdecBusinessInformationXMinValue Or mdecBusinessInformationX > mcdecBusinessInformationXMaxValue Then
			glbError.SetError(-272612277, menmFields.BusinessInformationX, "BusinessInformationX", mcdecBusinessInformationXMinValue.ToString, mcdecBusinessInformationXMaxValue.ToString)
			Return False
		End If
		If mdecBusinessInformationY < mcdecBusinessInformationYMinValue Or mdecBusinessInformationY > mcdecBusinessInformationYMaxValue Then
			glbError.SetError(-272612277, menmFields.BusinessInformationY, "BusinessInformationY", mcdecBusinessInformationYMinValue.ToString, mcdecBusinessInformationYMaxValue.ToString)
			Return False
		End If
		If mdecChequeNumberX < mcdecChequeNumberXMinValue Or mdecChequeNumberX > mcdecChequeNumberXMaxValue Then
			glbError.SetError(-272612277, menmFields.ChequeNumberX, "ChequeNumberX", mcdecChequeNumberXMinValue.ToString, mcdecChequeNumberXMaxValue.ToString)
			Return False
		End If
		If mdecChequeNumberY < mcdecChequeNumberYMinValue Or mdecChequeNumberY > mcdecChequeNumberYMaxValue Then
			glbError.SetError(-272612277, menmFields.ChequeNumberY, "ChequeNumberY", mcdecChequeNumberYMinValue.ToString, mcdecChequeNumberYMaxValue.ToString)
			Return False
		End If
		' The eight date pairs are tested in order from Date1 to Date8, so a bad Date3Y is
		' reported only if every earlier coordinate passed.
		If mdecDate1X < mcdecDate1XMinValue Or mdecDate1X > mcdecDate1XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date1X, "Date1X", mcdecDate1XMinValue.ToString, mcdecDate1XMaxValue.ToString)
			Return False
		End If
		If mdecDate1Y < mcdecDate1YMinValue Or mdecDate1Y > mcdecDate1YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date1Y, "Date1Y", mcdecDate1YMinValue.ToString, mcdecDate1YMaxValue.ToString)
			Return False
		End If
		If mdecDate2X < mcdecDate2XMinValue Or mdecDate2X > mcdecDate2XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date2X, "Date2X", mcdecDate2XMinValue.ToString, mcdecDate2XMaxValue.ToString)
			Return False
		End If
		If mdecDate2Y < mcdecDate2YMinValue Or mdecDate2Y > mcdecDate2YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date2Y, "Date2Y", mcdecDate2YMinValue.ToString, mcdecDate2YMaxValue.ToString)
			Return False
		End If
		If mdecDate3X < mcdecDate3XMinValue Or mdecDate3X > mcdecDate3XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date3X, "Date3X", mcdecDate3XMinValue.ToString, mcdecDate3XMaxValue.ToString)
			Return False
		End If
		If mdecDate3Y < mcdecDate3YMinValue Or mdecDate3Y > mcdecDate3YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date3Y, "Date3Y", mcdecDate3YMinValue.ToString, mcdecDate3YMaxValue.ToString)
			Return False
		End If
		If mdecDate4X < mcdecDate4XMinValue Or mdecDate4X > mcdecDate4XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date4X, "Date4X", mcdecDate4XMinValue.ToString, mcdecDate4XMaxValue.ToString)
			Return False
		End If
		If mdecDate4Y < mcdecDate4YMinValue Or mdecDate4Y > mcdecDate4YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date4Y, "Date4Y", mcdecDate4YMinValue.ToString, mcdecDate4YMaxValue.ToString)
			Return False
		End If
		If mdecDate5X < mcdecDate5XMinValue Or mdecDate5X > mcdecDate5XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date5X, "Date5X", mcdecDate5XMinValue.ToString, mcdecDate5XMaxValue.ToString)
			Return False
		End If
		If mdecDate5Y < mcdecDate5YMinValue Or mdecDate5Y > mcdecDate5YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date5Y, "Date5Y", mcdecDate5YMinValue.ToString, mcdecDate5YMaxValue.ToString)
			Return False
		End If
		If mdecDate6X < mcdecDate6XMinValue Or mdecDate6X > mcdecDate6XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date6X, "Date6X", mcdecDate6XMinValue.ToString, mcdecDate6XMaxValue.ToString)
			Return False
		End If
		If mdecDate6Y < mcdecDate6YMinValue Or mdecDate6Y > mcdecDate6YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date6Y, "Date6Y", mcdecDate6YMinValue.ToString, mcdecDate6YMaxValue.ToString)
			Return False
		End If
		If mdecDate7X < mcdecDate7XMinValue Or mdecDate7X > mcdecDate7XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date7X, "Date7X", mcdecDate7XMinValue.ToString, mcdecDate7XMaxValue.ToString)
			Return False
		End If
		If mdecDate7Y < mcdecDate7YMinValue Or mdecDate7Y > mcdecDate7YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date7Y, "Date7Y", mcdecDate7YMinValue.ToString, mcdecDate7YMaxValue.ToString)
			Return False
		End If
		If mdecDate8X < mcdecDate8XMinValue Or mdecDate8X > mcdecDate8XMaxValue Then
			glbError.SetError(-272612277, menmFields.Date8X, "Date8X", mcdecDate8XMinValue.ToString, mcdecDate8XMaxValue.ToString)
			Return False
		End If
		If mdecDate8Y < mcdecDate8YMinValue Or mdecDate8Y > mcdecDate8YMaxValue Then
			glbError.SetError(-272612277, menmFields.Date8Y, "Date8Y", mcdecDate8YMinValue.ToString, mcdecDate8YMaxValue.ToString)
			Return False
		End If
		If mdecAmountWordsX < mcdecAmountWordsXMinValue Or mdecAmountWordsX > mcdecAmountWordsXMaxValue Then
			glbError.SetError(-272612277, menmFields.AmountWordsX, "AmountWordsX", mcdecAmountWordsXMinValue.ToString, mcdecAmountWordsXMaxValue.ToString)
			Return False
		End If
		If mdecAmountWordsY < mcdecAmountWordsYMinValue Or mdecAmountWordsY > mcdecAmountWordsYMaxValue Then
			glbError.SetError(-272612277, menmFields.AmountWordsY, "AmountWordsY", mcdecAmountWordsYMinValue.ToString, mcdecAmountWordsYMaxValue.ToString)
			Return False
		End If
		If mdecAmountX < mcdecAmountXMinValue Or mdecAmountX > mcdecAmountXMaxValue Then
			glbError.SetError(-272612277, menmFields.AmountX, "AmountX", mcdecAmountXMinValue.ToString, mcdecAmountXMaxValue.ToString)
			Return False
		End If
		If mdecAmountY < mcdecAmountYMinValue Or mdecAmountY > mcdecAmountYMaxValue Then
			glbError.SetError(-272612277, menmFields.AmountY, "AmountY", mcdecAmountYMinValue.ToString, mcdecAmountYMaxValue.ToString)
			Return False
		End If
		If mdecPayeeInformationX < mcdecPayeeInformationXMinValue Or mdecPayeeInformationX > mcdecPayeeInformationXMaxValue Then
			glbError.SetError(-272612277, menmFields.PayeeInformationX, "PayeeInformationX", mcdecPayeeInformationXMinValue.ToString, mcdecPayeeInformationXMaxValue.ToString)
			Return False
		End If
		If mdecPayeeInformationY < mcdecPayeeInformationYMinValue Or mdecPayeeInformationY > mcdecPayeeInformationYMaxValue Then
			glbError.SetError(-272612277, menmFields.PayeeInformationY, "PayeeInformationY", mcdecPayeeInformationYMinValue.ToString, mcdecPayeeInformationYMaxValue.ToString)
			Return False
		End If
		' The single payee line and memo coordinates are range-checked the same way, even when
		' their show flags are off.
		If mdecSinglePayeeLineX < mcdecSinglePayeeLineXMinValue Or mdecSinglePayeeLineX > mcdecSinglePayeeLineXMaxValue Then
			glbError.SetError(-272612277, menmFields.SinglePayeeLineX, "SinglePayeeLineX", mcdecSinglePayeeLineXMinValue.ToString, mcdecSinglePayeeLineXMaxValue.ToString)
			Return False
		End If
		If mdecSinglePayeeLineY < mcdecSinglePayeeLineYMinValue Or mdecSinglePayeeLineY > mcdecSinglePayeeLineYMaxValue Then
			glbError.SetError(-272612277, menmFields.SinglePayeeLineY, "SinglePayeeLineY", mcdecSinglePayeeLineYMinValue.ToString, mcdecSinglePayeeLineYMaxValue.ToString)
			Return False
		End If
		If mdecMemoX < mcdecMemoXMinValue Or mdecMemoX > mcdecMemoXMaxValue Then
			glbError.SetError(-272612277, menmFields.MemoX, "MemoX", mcdecMemoXMinValue.ToString, mcdecMemoXMaxValue.ToString)
			Return False
		End If
		If mdecMemoY < mcdecMemoYMinValue Or mdecMemoY > mcdecMemoYMaxValue Then
			glbError.SetError(-272612277, menmFields.MemoY, "MemoY", mcdecMemoYMinValue.ToString, mcdecMemoYMaxValue.ToString)
			Return False
		End If

		'Unique checks

		objChequeTemplates = prvGXChequeTemplates.GetByChequeTemplateName(mstrChequeTemplateName)
		' Name uniqueness: if a record with this name exists and its RowID differs from this
		' object's RowID, the name belongs to another record. When an existing record is updated
		' under its own name, the RowIDs match and the check passes. A new object with an empty
		' RowID fails whenever any stored record already has the name and a non-empty RowID.
		If (objChequeTemplates Is Nothing) = False Then
			If objChequeTemplates.RowID <> mstrRowID Then
				glbError.SetError(591887139, menmFields.ChequeTemplateName, "ChequeTemplateName", "", "")
				Return False
			End If
		End If

		' Reached only when every rule above has passed, and in that case no error is set here.
		Return True

	End Function

	''' <summary>
	''' Delete rules, in order: the template must exist under its ChequeTemplateID, and no
	''' Preferences row may reference it. The first failing rule sets glbError and returns False.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean


		' Uses the four-argument SetError form with no field enum, so glbError.ErrorField is not
		' set by this path.
		If prvGXChequeTemplates.Exists(mstrChequeTemplateID) = False Then

			glbError.SetError(-1498521962, "", "", "")
			Return False

		End If
		' Any reference blocks deletion: a count of 1 or more fails. The error carries the
		' Preferences table description from mgrDbCommon in place of a field name.
		If prvGXPreferences.CountByChequeTemplateID(mstrChequeTemplateID) > 0 Then

			glbError.SetError(-505307653, menmFields.ChequeTemplateID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
			Return False

		End If

		Return True

	End Function

	''' <summary>
	''' The list key is the template ID, not the RowID or the name, so an object whose ID is still
	''' empty returns an empty key.
	''' </summary>
	Public Function GetListKey() As String

		Return mstrChequeTemplateID

	End Function

	''' <summary>
	''' MemberwiseClone makes a shallow copy. The strings, decimals and flags become independent
	''' values, but the logo byte array is shared between the original and the clone.
	''' </summary>
	Public Function Clone() As clsGXChequeTemplates

		Return DirectCast(MemberwiseClone(), clsGXChequeTemplates)

	End Function

	''' <summary>
	''' Assigns every argument straight to its field without going through the property setters.
	''' Strings are therefore not trimmed and Nothing is kept, and positions are not rounded to 8
	''' places. RowID and ChequeTemplateID start empty.
	''' </summary>
	Public Sub New(ByVal strChequeTemplateName As String, ByVal strChequePaperType As String, ByVal strChequeDateFormat As String, ByVal strChequeStubFormat As String, ByVal blnShowCompanyLogo As Boolean, ByVal blnShowBusinessInformation As Boolean, ByVal blnShowChequeNumber As Boolean, ByVal blnShowDateFormat As Boolean, ByVal blnShowDollarSign As Boolean, ByVal decCompanyLogoX As Decimal, ByVal decCompanyLogoY As Decimal, ByVal decBusinessInformationX As Decimal, ByVal decBusinessInformationY As Decimal, ByVal decChequeNumberX As Decimal, ByVal decChequeNumberY As Decimal, ByVal decDate1X As Decimal, ByVal decDate1Y As Decimal, ByVal decDate2X As Decimal, ByVal decDate2Y As Decimal, ByVal decDate3X As Decimal, ByVal decDate3Y As Decimal, ByVal decDate4X As Decimal, ByVal decDate4Y As Decimal, ByVal decDate5X As Decimal, ByVal decDate5Y As Decimal, ByVal decDate6X As Decimal, ByVal decDate6Y As Decimal, ByVal decDate7X As Decimal, ByVal decDate7Y As Decimal, ByVal decDate8X As Decimal, ByVal decDate8Y As Decimal, ByVal decAmountWordsX As Decimal, ByVal decAmountWordsY As Decimal, ByVal decAmountX As Decimal, ByVal decAmountY As Decimal, ByVal decPayeeInformationX As Decimal, ByVal decPayeeInformationY As Decimal, ByVal bytCompanyLogo() As Byte, ByVal blnShowSinglePayeeLine As Boolean, ByVal decSinglePayeeLineX As Decimal, ByVal decSinglePayeeLineY As Decimal, ByVal blnShowMemo As Boolean, ByVal decMemoX As Decimal, ByVal decMemoY As Decimal, ByVal blnShowMemoLabel As Boolean)

		mstrRowID = String.Empty
		mstrChequeTemplateID = String.Empty
		mstrChequeTemplateName = String.Empty

		' A Nothing argument leaves the name as Nothing. IsValidForInsert still treats that as
		' empty, because VB string equality compares Nothing equal to String.Empty.
		mstrChequeTemplateName = strChequeTemplateName
		mstrChequePaperType = strChequePaperType
		mstrChequeDateFormat = strChequeDateFormat
		mstrChequeStubFormat = strChequeStubFormat
		mblnShowCompanyLogo = blnShowCompanyLogo
		mblnShowBusinessInformation = blnShowBusinessInformation
		mblnShowChequeNumber = blnShowChequeNumber
		mblnShowDateFormat = blnShowDateFormat
		mblnShowDollarSign = blnShowDollarSign
		mdecCompanyLogoX = decCompanyLogoX
		mdecCompanyLogoY = decCompanyLogoY
		mdecBusinessInformationX = decBusinessInformationX
		mdecBusinessInformationY = decBusinessInformationY
		mdecChequeNumberX = decChequeNumberX
		mdecChequeNumberY = decChequeNumberY
		mdecDate1X = decDate1X
		mdecDate1Y = decDate1Y
		mdecDate2X = decDate2X
		mdecDate2Y = decDate2Y
		mdecDate3X = decDate3X
		mdecDate3Y = decDate3Y
		mdecDate4X = decDate4X
		mdecDate4Y = decDate4Y
		mdecDate5X = decDate5X
		mdecDate5Y = decDate5Y
		mdecDate6X = decDate6X
		mdecDate6Y = decDate6Y
		mdecDate7X = decDate7X
		mdecDate7Y = decDate7Y
		mdecDate8X = decDate8X
		mdecDate8Y = decDate8Y
		mdecAmountWordsX = decAmountWordsX
		mdecAmountWordsY = decAmountWordsY
		mdecAmountX = decAmountX
		mdecAmountY = decAmountY
		mdecPayeeInformationX = decPayeeInformationX
		mdecPayeeInformationY = decPayeeInformationY
		' The caller's array is kept by reference, so later changes the caller makes to it show
		' through CompanyLogo.
		mbytCompanyLogo = bytCompanyLogo
		mblnShowSinglePayeeLine = blnShowSinglePayeeLine
		mdecSinglePayeeLineX = decSinglePayeeLineX
		mdecSinglePayeeLineY = decSinglePayeeLineY
		mblnShowMemo = blnShowMemo
		mdecMemoX = decMemoX
		mdecMemoY = decMemoY
		mblnShowMemoLabel = blnShowMemoLabel

	End Sub

	''' <summary>
	''' Only the three key and name strings are set to empty. Paper type and the two formats stay
	''' Nothing, decimals stay 0, flags stay False and the logo stays Nothing until they are
	''' assigned.
	''' </summary>
	Public Sub New()

		mstrRowID = String.Empty
		mstrChequeTemplateID = String.Empty
		mstrChequeTemplateName = String.Empty

	End Sub

	''' <summary>
	''' The mandatory-name check runs first with its own error code, so an empty or Nothing name
	''' never reaches the generic checks. All other rules come from IsValidForInsertUpdateGen.
	''' </summary>
	Public Function IsValidForInsert() As Boolean

		If ChequeTemplateName = String.Empty Then
			'Generally set if a mandatory variable (ie. not part of the primary key) of string data type is not provided
			glbError.SetError(377240451, "", "", "")
			Return False
		End If

		If IsValidForInsertUpdateGen() = False Then

			' Only one case is translated: a uniqueness failure (591887139) on the name field is
			' replaced with a different code and blank field arguments. Every other error from the
			' generic checks passes through unchanged.
			Select Case glbError.ErrorCode
				Case 591887139
					Select Case glbError.ErrorField
						Case menmFields.ChequeTemplateName
							'Set if a value is not unique in a one-field index(not part of the primary key) 
							glbError.SetError(-2010908075, "", "", "")
					End Select
			End Select

			' Returns False whether or not the error was remapped, so callers read the final code
			' from glbError.
			Return False
		End If

		Return True

	End Function

	''' <summary>
	''' Update uses exactly the insert rules, including the mandatory name and the uniqueness check.
	''' That check passes for the record's own name because the RowIDs match.
	''' </summary>
	Public Function IsValidForUpdate() As Boolean

		Return IsValidForInsert()

	End Function

	''' <summary>
	''' Adds no rules of its own on top of IsValidForDeleteGen, which stays Protected, so callers
	''' outside the class use this public entry point.
	''' </summary>
	Public Function IsValidForDelete() As Boolean

		If IsValidForDeleteGen() = False Then
			Return False
		End If

		Return True

	End Function

End Class
