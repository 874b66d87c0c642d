' Holds one cheque template record and checks it before it is inserted, updated or deleted. The
' record carries a name, a paper type, date and stub format codes, display flags, a logo image and
' an X/Y position for each printed element. The property setters tidy input by trimming strings
' and rounding positions to 8 decimals. The full constructor copies its arguments straight into
' the fields without that tidying. IsValidForInsert and IsValidForUpdate run a required-name check
' and then IsValidForInsertUpdateGen, while IsValidForDelete runs IsValidForDeleteGen. Each
' validator stops at the first rule that fails, records it through glbError and returns False, so
' after a False result callers read glbError to learn which rule failed.
Option Strict On
Option Explicit On
Imports System.Data.SqlServerCe

Namespace AEDB
    ''' <summary>
    ''' The fields are Protected, so code in a derived class can read and write them directly and
    ''' skip the trimming and rounding that the public setters apply.
    ''' </summary>
    Friend Class clsGXChequeTemplates

#Region "Internal Enumerations"

        ''' <summary>
        ''' The numbers 216 through 258 match the field codes passed as the second argument to
        ''' glbError.SetError below, for example 216 for RowID and 218 for ChequeTemplateName. The
        ''' validators pass literal numbers rather than these members, so renumbering this enum does
        ''' not change the codes they report.
        ''' </summary>
        Friend Enum menmFields
            RowID = 216
            ChequeTemplateID = 217
            ChequeTemplateName = 218
            ChequePaperType = 219
            ChequeDateFormat = 220
            ChequeStubFormat = 221
            ''' <summary>
            ''' The five Show flags (222 through 226) are never passed to SetError, because no
            ''' validator checks these Boolean fields.
            ''' </summary>
            ShowCompanyLogo = 222
            ShowBusinessInformation = 223
            ShowChequeNumber = 224
            ShowDateFormat = 225
            ShowDollarSign = 226
            CompanyLogoX = 227
            CompanyLogoY = 228
            BusinessInformationX = 229
            BusinessInformationY = 230
            ChequeNumberX = 231
            ChequeNumberY = 232
            Date1X = 233
            Date1Y = 234
            Date2X = 235
            Date2Y = 236
            Date3X = 237
            Date3Y = 238
            Date4X = 239
            Date4Y = 240
            Date5X = 241
            Date5Y = 242
            Date6X = 243
            Date6Y = 244
            Date7X = 245
            Date7Y = 246
            Date8X = 247
            Date8Y = 248
            AmountWordsX = 249
            AmountWordsY = 250
            AmountX = 251
            AmountY = 252
            PayeeInformationX = 253
            PayeeInformationY = 254
            ''' <summary>
            ''' CompanyLogo (255) and ShowSinglePayeeLine (256) never appear in an error, since
            ''' neither the logo bytes nor the flag is validated.
            ''' </summary>
            CompanyLogo = 255
            ShowSinglePayeeLine = 256
            SinglePayeeLineX = 257
            SinglePayeeLineY = 258
        End Enum

#End Region

#Region "Private Members and Constants"

        ''' <summary>
        ''' Both constructors start this as empty. Validation accepts it only when its length is 0
        ''' or 36. The name-uniqueness check compares it with the RowID of the record found under
        ''' the same name.
        ''' </summary>
        Protected mstrRowID As String
        ''' <summary>
        ''' This is the key returned by GetListKey and the value the delete checks use to find the
        ''' template and to count the Preferences that refer to it. It follows the same 0-or-36
        ''' length rule as RowID.
        ''' </summary>
        Protected mstrChequeTemplateID As String
        Protected mstrChequeTemplateName As String
        ''' <summary>
        ''' This code must exist in the ChequePaperType static list for insert or update to pass.
        ''' </summary>
        Protected mstrChequePaperType As String
        ''' <summary>
        ''' This code is checked against the ChequeDateFormat static list.
        ''' </summary>
        Protected mstrChequeDateFormat As String
        ''' <summary>
        ''' This code is also checked against the ChequeDateFormat static list, not a separate list
        ''' of stub codes.
        ''' </summary>
        Protected mstrChequeStubFormat As String
        ''' <summary>
        ''' The Show flags are stored as given. No range check consults them, so a hidden element
        ''' still needs an in-range position.
        ''' </summary>
        Protected mblnShowCompanyLogo As Boolean
        Protected mblnShowBusinessInformation As Boolean
        Protected mblnShowChequeNumber As Boolean
        Protected mblnShowDateFormat As Boolean
        Protected mblnShowDollarSign As Boolean
        ''' <summary>
        ''' Each X/Y pair from here down holds a Decimal that must lie within the inclusive range of
        ''' 0 through 1 set by its own Min and Max constants. The public setters round each value to
        ''' 8 decimals before it is stored.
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
        ''' The logo array is kept by reference and never validated. It may be Nothing, which is its
        ''' value after the parameterless constructor.
        ''' </summary>
        Protected mbytCompanyLogo As Byte()
        Protected mblnShowSinglePayeeLine As Boolean
        Protected mdecSinglePayeeLineX As Decimal
        Protected mdecSinglePayeeLineY As Decimal

        ''' <summary>
        ''' The name length is measured after the setter trims it, so "  Payroll  " counts as 7
        ''' characters against the maximum of 50.
        ''' </summary>
        Friend Const mcintChequeTemplateNameMinLength As Integer = 1
        Friend Const mcintChequeTemplateNameMaxLength As Integer = 50
        ''' <summary>
        ''' Both bounds are inclusive: 0 and 1 pass, while -0.00000001 and 1.00000001 fail. Each
        ''' element has its own constants, so one element's range can change without touching the
        ''' others. The error message receives these bounds as text through ToString.
        ''' </summary>
        Friend Const mcdecCompanyLogoXMinValue As Decimal = 0
        Friend Const mcdecCompanyLogoXMaxValue As Decimal = 1
        Friend Const mcdecCompanyLogoYMinValue As Decimal = 0
        Friend Const mcdecCompanyLogoYMaxValue As Decimal = 1
        Friend Const mcdecBusinessInformationXMinValue As Decimal = 0
        Friend Const mcdecBusinessInformationXMaxValue As Decimal = 1
        Friend Const mcdecBusinessInformationYMinValue As Decimal = 0
        Friend Const mcdecBusinessInformationYMaxValue As Decimal = 1
        Friend Const mcdecChequeNumberXMinValue As Decimal = 0
        Friend Const mcdecChequeNumberXMaxValue As Decimal = 1
        Friend Const mcdecChequeNumberYMinValue As Decimal = 0
        Friend Const mcdecChequeNumberYMaxValue As Decimal = 1
        Friend Const mcdecDate1XMinValue As Decimal = 0
        Friend Const mcdecDate1XMaxValue As Decimal = 1
        Friend Const mcdecDate1YMinValue As Decimal = 0
        Friend Const mcdecDate1YMaxValue As Decimal = 1
        Friend Const mcdecDate2XMinValue As Decimal = 0
        Friend Const mcdecDate2XMaxValue As Decimal = 1
        Friend Const mcdecDate2YMinValue As Decimal = 0
        Friend Const mcdecDate2YMaxValue As Decimal = 1
        Friend Const mcdecDate3XMinValue As Decimal = 0
        Friend Const mcdecDate3XMaxValue As Decimal = 1
        Friend Const mcdecDate3YMinValue As Decimal = 0
        Friend Const mcdecDate3YMaxValue As Decimal = 1
        Friend Const mcdecDate4XMinValue As Decimal = 0
        Friend Const mcdecDate4XMaxValue As Decimal = 1
        Friend Const mcdecDate4YMinValue As Decimal = 0
        Friend Const mcdecDate4YMaxValue As Decimal = 1
        Friend Const mcdecDate5XMinValue As Decimal = 0
        Friend Const mcdecDate5XMaxValue As Decimal = 1
        Friend Const mcdecDate5YMinValue As Decimal = 0
        Friend Const mcdecDate5YMaxValue As Decimal = 1
        Friend Const mcdecDate6XMinValue As Decimal = 0
        Friend Const mcdecDate6XMaxValue As Decimal = 1
        Friend Const mcdecDate6YMinValue As Decimal = 0
        Friend Const mcdecDate6YMaxValue As Decimal = 1
        Friend Const mcdecDate7XMinValue As Decimal = 0
        Friend Const mcdecDate7XMaxValue As Decimal = 1
        Friend Const mcdecDate7YMinValue As Decimal = 0
        Friend Const mcdecDate7YMaxValue As Decimal = 1
        Friend Const mcdecDate8XMinValue As Decimal = 0
        Friend Const mcdecDate8XMaxValue As Decimal = 1
        Friend Const mcdecDate8YMinValue As Decimal = 0
        Friend Const mcdecDate8YMaxValue As Decimal = 1
        Friend Const mcdecAmountWordsXMinValue As Decimal = 0
        Friend Const mcdecAmountWordsXMaxValue As Decimal = 1
        Friend Const mcdecAmountWordsYMinValue As Decimal = 0
        Friend Const mcdecAmountWordsYMaxValue As Decimal = 1
        Friend Const mcdecAmountXMinValue As Decimal = 0
        Friend Const mcdecAmountXMaxValue As Decimal = 1
        Friend Const mcdecAmountYMinValue As Decimal = 0
        Friend Const mcdecAmountYMaxValue As Decimal = 1
        Friend Const mcdecPayeeInformationXMinValue As Decimal = 0
        Friend Const mcdecPayeeInformationXMaxValue As Decimal = 1
        Friend Const mcdecPayeeInformationYMinValue As Decimal = 0
        Friend Const mcdecPayeeInformationYMaxValue As Decimal = 1
        Friend Const mcdecSinglePayeeLineXMinValue As Decimal = 0
        Friend Const mcdecSinglePayeeLineXMaxValue As Decimal = 1
        Friend Const mcdecSinglePayeeLineYMinValue As Decimal = 0
        Friend Const mcdecSinglePayeeLineYMaxValue As Decimal = 1

#End Region

#Region "Public Properties"

        ''' <summary>
        ''' Every string setter in this class follows the same pattern: Nothing becomes
        ''' String.Empty, and any other value is trimmed. The getter can therefore return Nothing
        ''' only if the full constructor stored Nothing directly.
        ''' </summary>
        Public Property RowID() As String
            Get
                Return mstrRowID
            End Get
            Set(ByVal strValue As String)
                ' The Nothing test must come first, because calling Trim on Nothing would throw a
                ' NullReferenceException.
                If strValue Is Nothing Then
                    mstrRowID = String.Empty
                Else
                    mstrRowID = strValue.Trim
                End If
            End Set
        End Property

        Public Property ChequeTemplateID() As String
            Get
                Return mstrChequeTemplateID
            End Get
            Set(ByVal strValue As String)
                If strValue Is Nothing Then
                    mstrChequeTemplateID = String.Empty
                Else
                    mstrChequeTemplateID = strValue.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Trimming means a name of only spaces is stored as "", which IsValidForInsert then
        ''' rejects as missing with code 1927.
        ''' </summary>
        Public Property ChequeTemplateName() As String
            Get
                Return mstrChequeTemplateName
            End Get
            Set(ByVal strValue As String)
                If strValue Is Nothing Then
                    mstrChequeTemplateName = String.Empty
                Else
                    mstrChequeTemplateName = strValue.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' The value is trimmed before it is stored, so stray spaces around a code do not make the
        ''' later StExists lookup fail.
        ''' </summary>
        Public Property ChequePaperType() As String
            Get
                Return mstrChequePaperType
            End Get
            Set(ByVal strValue As String)
                If strValue Is Nothing Then
                    mstrChequePaperType = String.Empty
                Else
                    mstrChequePaperType = strValue.Trim
                End If
            End Set
        End Property

        Public Property ChequeDateFormat() As String
            Get
                Return mstrChequeDateFormat
            End Get
            Set(ByVal strValue As String)
                If strValue Is Nothing Then
                    mstrChequeDateFormat = String.Empty
                Else
                    mstrChequeDateFormat = strValue.Trim
                End If
            End Set
        End Property

        Public Property ChequeStubFormat() As String
            Get
                Return mstrChequeStubFormat
            End Get
            Set(ByVal strValue As String)
                If strValue Is Nothing Then
                    mstrChequeStubFormat = String.Empty
                Else
                    mstrChequeStubFormat = strValue.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Boolean setters store the value unchanged and apply no rule.
        ''' </summary>
        Public Property ShowCompanyLogo() As Boolean
            Get
                Return mblnShowCompanyLogo
            End Get
            Set(ByVal blnValue As Boolean)
                mblnShowCompanyLogo = blnValue
            End Set
        End Property

        Public Property ShowBusinessInformation() As Boolean
            Get
                Return mblnShowBusinessInformation
            End Get
            Set(ByVal blnValue As Boolean)
                mblnShowBusinessInformation = blnValue
            End Set
        End Property

        Public Property ShowChequeNumber() As Boolean
            Get
                Return mblnShowChequeNumber
            End Get
            Set(ByVal blnValue As Boolean)
                mblnShowChequeNumber = blnValue
            End Set
        End Property

        Public Property ShowDateFormat() As Boolean
            Get
                Return mblnShowDateFormat
            End Get
            Set(ByVal blnValue As Boolean)
                mblnShowDateFormat = blnValue
            End Set
        End Property

        Public Property ShowDollarSign() As Boolean
            Get
                Return mblnShowDollarSign
            End Get
            Set(ByVal blnValue As Boolean)
                mblnShowDollarSign = blnValue
            End Set
        End Property

        ''' <summary>
        ''' Math.Round on a Decimal with 8 places rounds midpoints to even by default. For example,
        ''' 0.123456785 and 0.123456775 both become 0.12345678. Rounding happens before validation,
        ''' so 1.000000005 rounds to 1.00000000 and passes the 0 to 1 check, while 1.000000006
        ''' becomes 1.00000001 and fails.
        ''' </summary>
        Public Property CompanyLogoX() As Decimal
            Get
                Return mdecCompanyLogoX
            End Get
            Set(ByVal decValue As Decimal)
                mdecCompanyLogoX = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property CompanyLogoY() As Decimal
            Get
                Return mdecCompanyLogoY
            End Get
            Set(ByVal decValue As Decimal)
                mdecCompanyLogoY = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property BusinessInformationX() As Decimal
            Get
                Return mdecBusinessInformationX
            End Get
            Set(ByVal decValue As Decimal)
                mdecBusinessInformationX = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property BusinessInformationY() As Decimal
            Get
                Return mdecBusinessInformationY
            End Get
            Set(ByVal decValue As Decimal)
                mdecBusinessInformationY = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property ChequeNumberX() As Decimal
            Get
                Return mdecChequeNumberX
            End Get
            Set(ByVal decValue As Decimal)
                mdecChequeNumberX = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property ChequeNumberY() As Decimal
            Get
                Return mdecChequeNumberY
            End Get
            Set(ByVal decValue As Decimal)
                mdecChequeNumberY = Math.Round(decValue, 8)
            End Set
        End Property

        ''' <summary>
        ''' Date1 through Date8 each have an X and a Y position that are rounded and range-checked
        ''' in the same way as the other elements.
        ''' </summary>
        Public Property Date1X() As Decimal
            Get
                Return mdecDate1X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate1X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date1Y() As Decimal
            Get
                Return mdecDate1Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate1Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date2X() As Decimal
            Get
                Return mdecDate2X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate2X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date2Y() As Decimal
            Get
                Return mdecDate2Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate2Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date3X() As Decimal
            Get
                Return mdecDate3X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate3X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date3Y() As Decimal
            Get
                Return mdecDate3Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate3Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date4X() As Decimal
            Get
                Return mdecDate4X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate4X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date4Y() As Decimal
            Get
                Return mdecDate4Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate4Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date5X() As Decimal
            Get
                Return mdecDate5X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate5X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date5Y() As Decimal
            Get
                Return mdecDate5Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate5Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date6X() As Decimal
            Get
                Return mdecDate6X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate6X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date6Y() As Decimal
            Get
                Return mdecDate6Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate6Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date7X() As Decimal
            Get
                Return mdecDate7X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate7X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date7Y() As Decimal
            Get
                Return mdecDate7Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate7Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date8X() As Decimal
            Get
                Return mdecDate8X
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate8X = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property Date8Y() As Decimal
            Get
                Return mdecDate8Y
            End Get
            Set(ByVal decValue As Decimal)
                mdecDate8Y = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property AmountWordsX() As Decimal
            Get
                Return mdecAmountWordsX
            End Get
            Set(ByVal decValue As Decimal)
                mdecAmountWordsX = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property AmountWordsY() As Decimal
            Get
                Return mdecAmountWordsY
            End Get
            Set(ByVal decValue As Decimal)
                mdecAmountWordsY = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property AmountX() As Decimal
            Get
                Return mdecAmountX
            End Get
            Set(ByVal decValue As Decimal)
                mdecAmountX = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property AmountY() As Decimal
            Get
                Return mdecAmountY
            End Get
            Set(ByVal decValue As Decimal)
                mdecAmountY = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property PayeeInformationX() As Decimal
            Get
                Return mdecPayeeInformationX
            End Get
            Set(ByVal decValue As Decimal)
                mdecPayeeInformationX = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property PayeeInformationY() As Decimal
            Get
                Return mdecPayeeInformationY
            End Get
            Set(ByVal decValue As Decimal)
                mdecPayeeInformationY = Math.Round(decValue, 8)
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the caller's array reference. Changes the caller later makes to that
        ''' array show up here, and the getter hands out the same array.
        ''' </summary>
        Public Property CompanyLogo() As Byte()
            Get
                Return mbytCompanyLogo
            End Get
            Set(ByVal bytValue As Byte())
                mbytCompanyLogo = bytValue
            End Set
        End Property

        Public Property ShowSinglePayeeLine() As Boolean
            Get
                Return mblnShowSinglePayeeLine
            End Get
            Set(ByVal blnValue As Boolean)
                mblnShowSinglePayeeLine = blnValue
            End Set
        End Property

        ''' <summary>
        ''' The single payee line positions are rounded and range-checked even when
        ''' ShowSinglePayeeLine is False.
        ''' </summary>
        Public Property SinglePayeeLineX() As Decimal
            Get
                Return mdecSinglePayeeLineX
            End Get
            Set(ByVal decValue As Decimal)
                mdecSinglePayeeLineX = Math.Round(decValue, 8)
            End Set
        End Property

        Public Property SinglePayeeLineY() As Decimal
            Get
                Return mdecSinglePayeeLineY
            End Get
            Set(ByVal decValue As Decimal)
                mdecSinglePayeeLineY = Math.Round(decValue, 8)
            End Set
        End Property

#End Region


#Region "Public Method: IsValid ForInsert/Update/Delete Validation"

        ''' <summary>
        ''' The rules run in a fixed order: the two ID lengths, the name length, the three
        ''' static-list codes, the thirty position bounds, and finally the name-uniqueness lookup.
        ''' The first failure writes glbError and returns at once, so glbError only ever holds the
        ''' earliest failing rule. The lookup runs last, so it is reached only when every cheaper
        ''' rule has passed.
        ''' </summary>
        Public Function IsValidForInsertUpdateGen() As Boolean

            ' This holds the record stored under the same name, if there is one, for the
            ' uniqueness check at the end.
            Dim elmThis As clsGXChequeTemplates

            ' Len returns 0 for Nothing, so an unset ID passes. A 35-character RowID fails with
            ' code 4754 and field 216. The non-short-circuit And evaluates both length reads,
            ' which has no side effects here.
            If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
                glbError.SetError(4754, 216, "RowID", "", "")
                Return False
            End If
            If Len(mstrChequeTemplateID) <> 0 And Len(mstrChequeTemplateID) <> 36 Then
                glbError.SetError(4754, 217, "ChequeTemplateID", "", "")
                Return False
            End If

            ' The maximum is tested before the minimum, so a 51-character name reports 3014. An
            ' empty name reports 4751 only when this method is called directly, because
            ' IsValidForInsert rejects an empty name earlier with 1927.
            If Len(mstrChequeTemplateName) > mcintChequeTemplateNameMaxLength Then
                glbError.SetError(3014, 218, "ChequeTemplateName", "", "")
                Return False
            ElseIf Len(mstrChequeTemplateName) < mcintChequeTemplateNameMinLength Then
                glbError.SetError(4751, 218, "ChequeTemplateName", "", "")
                Return False
            End If

            ' A paper type code that StExists does not find under the ChequePaperType category
            ' fails with code 3029 and field 219.
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ChequePaperType, mstrChequePaperType) Then
                glbError.SetError(3029, 219, "ChequePaperType", "", "")
                Return False
            End If

            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ChequeDateFormat, mstrChequeDateFormat) Then
                glbError.SetError(3029, 220, "ChequeDateFormat", "", "")
                Return False
            End If

            ' The stub format is looked up in the same ChequeDateFormat category used for the date
            ' format above. A failure is reported against field 221.
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ChequeDateFormat, mstrChequeStubFormat) Then
                glbError.SetError(3029, 221, "ChequeStubFormat", "", "")
                Return False
            End If


            ' Every position check below follows this pattern: a value below Min or above Max sets
            ' code 4752 with the field number, the name, and the bounds as text ("0" and "1"). For
            ' example, CompanyLogoX = 1.5 fails with field 227.
            If mdecCompanyLogoX < mcdecCompanyLogoXMinValue Or mdecCompanyLogoX > mcdecCompanyLogoXMaxValue Then
                glbError.SetError(4752, 227, "CompanyLogoX", mcdecCompanyLogoXMinValue.ToString, mcdecCompanyLogoXMaxValue.ToString)
                Return False
            End If


            If mdecCompanyLogoY < mcdecCompanyLogoYMinValue Or mdecCompanyLogoY > mcdecCompanyLogoYMaxValue Then
                glbError.SetError(4752, 228, "CompanyLogoY", mcdecCompanyLogoYMinValue.ToString, mcdecCompanyLogoYMaxValue.ToString)
                Return False
            End If


            If mdecBusinessInformationX < mcdecBusinessInformationXMinValue Or mdecBusinessInformationX > mcdecBusinessInformationXMaxValue Then
                glbError.SetError(4752, 229, "BusinessInformationX", mcdecBusinessInformationXMinValue.ToString, mcdecBusinessInformationXMaxValue.ToString)
                Return False
            End If


            If mdecBusinessInformationY < mcdecBusinessInformationYMinValue Or mdecBusinessInformationY > mcdecBusinessInformationYMaxValue Then
                glbError.SetError(4752, 230, "BusinessInformationY", mcdecBusinessInformationYMinValue.ToString, mcdecBusinessInformationYMaxValue.ToString)
                Return False
            End If


            If mdecChequeNumberX < mcdecChequeNumberXMinValue Or mdecChequeNumberX > mcdecChequeNumberXMaxValue Then
                glbError.SetError(4752, 231, "ChequeNumberX", mcdecChequeNumberXMinValue.ToString, mcdecChequeNumberXMaxValue.ToString)
                Return False
            End If


            If mdecChequeNumberY < mcdecChequeNumberYMinValue Or mdecChequeNumberY > mcdecChequeNumberYMaxValue Then
                glbError.SetError(4752, 232, "ChequeNumberY", mcdecChequeNumberYMinValue.ToString, mcdecChequeNumberYMaxValue.ToString)
                Return False
            End If


            ' The Date1 through Date8 checks use fields 233 through 248, with each X on an odd
            ' number and each Y on the next even number.
            If mdecDate1X < mcdecDate1XMinValue Or mdecDate1X > mcdecDate1XMaxValue Then
                glbError.SetError(4752, 233, "Date1X", mcdecDate1XMinValue.ToString, mcdecDate1XMaxValue.ToString)
                Return False
            End If


            If mdecDate1Y < mcdecDate1YMinValue Or mdecDate1Y > mcdecDate1YMaxValue Then
                glbError.SetError(4752, 234, "Date1Y", mcdecDate1YMinValue.ToString, mcdecDate1YMaxValue.ToString)
                Return False
            End If


            If mdecDate2X < mcdecDate2XMinValue Or mdecDate2X > mcdecDate2XMaxValue Then
                glbError.SetError(4752, 235, "Date2X", mcdecDate2XMinValue.ToString, mcdecDate2XMaxValue.ToString)
                Return False
            End If


            If mdecDate2Y < mcdecDate2YMinValue Or mdecDate2Y > mcdecDate2YMaxValue Then
                glbError.SetError(4752, 236, "Date2Y", mcdecDate2YMinValue.ToString, mcdecDate2YMaxValue.ToString)
                Return False
            End If


            If mdecDate3X < mcdecDate3XMinValue Or mdecDate3X > mcdecDate3XMaxValue Then
                glbError.SetError(4752, 237, "Date3X", mcdecDate3XMinValue.ToString, mcdecDate3XMaxValue.ToString)
                Return False
            End If


            If mdecDate3Y < mcdecDate3YMinValue Or mdecDate3Y > mcdecDate3YMaxValue Then
                glbError.SetError(4752, 238, "Date3Y", mcdecDate3YMinValue.ToString, mcdecDate3YMaxValue.ToString)
                Return False
            End If


            If mdecDate4X < mcdecDate4XMinValue Or mdecDate4X > mcdecDate4XMaxValue Then
                glbError.SetError(4752, 239, "Date4X", mcdecDate4XMinValue.ToString, mcdecDate4XMaxValue.ToString)
                Return False
            End If


            If mdecDate4Y < mcdecDate4YMinValue Or mdecDate4Y > mcdecDate4YMaxValue Then
                glbError.SetError(4752, 240, "Date4Y", mcdecDate4YMinValue.ToString, mcdecDate4YMaxValue.ToString)
                Return False
            End If


            If mdecDate5X < mcdecDate5XMinValue Or mdecDate5X > mcdecDate5XMaxValue Then
                glbError.SetError(4752, 241, "Date5X", mcdecDate5XMinValue.ToString, mcdecDate5XMaxValue.ToString)
                Return False
            End If


            If mdecDate5Y < mcdecDate5YMinValue Or mdecDate5Y > mcdecDate5YMaxValue Then
                glbError.SetError(4752, 242, "Date5Y", mcdecDate5YMinValue.ToString, mcdecDate5YMaxValue.ToString)
                Return False
            End If


            If mdecDate6X < mcdecDate6XMinValue Or mdecDate6X > mcdecDate6XMaxValue Then
                glbError.SetError(4752, 243, "Date6X", mcdecDate6XMinValue.ToString, mcdecDate6XMaxValue.ToString)
                Return False
            End If


            If mdecDate6Y < mcdecDate6YMinValue Or mdecDate6Y > mcdecDate6YMaxValue Then
                glbError.SetError(4752, 244, "Date6Y", mcdecDate6YMinValue.ToString, mcdecDate6YMaxValue.ToString)
                Return False
            End If


            If mdecDate7X < mcdecDate7XMinValue Or mdecDate7X > mcdecDate7XMaxValue Then
                glbError.SetError(4752, 245, "Date7X", mcdecDate7XMinValue.ToString, mcdecDate7XMaxValue.ToString)
                Return False
            End If


            If mdecDate7Y < mcdecDate7YMinValue Or mdecDate7Y > mcdecDate7YMaxValue Then
                glbError.SetError(4752, 246, "Date7Y", mcdecDate7YMinValue.ToString, mcdecDate7YMaxValue.ToString)
                Return False
            End If


            If mdecDate8X < mcdecDate8XMinValue Or mdecDate8X > mcdecDate8XMaxValue Then
                glbError.SetError(4752, 247, "Date8X", mcdecDate8XMinValue.ToString, mcdecDate8XMaxValue.ToString)
                Return False
            End If


            If mdecDate8Y < mcdecDate8YMinValue Or mdecDate8Y > mcdecDate8YMaxValue Then
                glbError.SetError(4752, 248, "Date8Y", mcdecDate8YMinValue.ToString, mcdecDate8YMaxValue.ToString)
                Return False
            End If


            ' The amount-in-words, amount and payee-information positions use fields 249 through
            ' 254.
            If mdecAmountWordsX < mcdecAmountWordsXMinValue Or mdecAmountWordsX > mcdecAmountWordsXMaxValue Then
                glbError.SetError(4752, 249, "AmountWordsX", mcdecAmountWordsXMinValue.ToString, mcdecAmountWordsXMaxValue.ToString)
                Return False
            End If


            If mdecAmountWordsY < mcdecAmountWordsYMinValue Or mdecAmountWordsY > mcdecAmountWordsYMaxValue Then
                glbError.SetError(4752, 250, "AmountWordsY", mcdecAmountWordsYMinValue.ToString, mcdecAmountWordsYMaxValue.ToString)
                Return False
            End If


            If mdecAmountX < mcdecAmountXMinValue Or mdecAmountX > mcdecAmountXMaxValue Then
                glbError.SetError(4752, 251, "AmountX", mcdecAmountXMinValue.ToString, mcdecAmountXMaxValue.ToString)
                Return False
            End If


            If mdecAmountY < mcdecAmountYMinValue Or mdecAmountY > mcdecAmountYMaxValue Then
                glbError.SetError(4752, 252, "AmountY", mcdecAmountYMinValue.ToString, mcdecAmountYMaxValue.ToString)
                Return False
            End If


            If mdecPayeeInformationX < mcdecPayeeInformationXMinValue Or mdecPayeeInformationX > mcdecPayeeInformationXMaxValue Then
                glbError.SetError(4752, 253, "PayeeInformationX", mcdecPayeeInformationXMinValue.ToString, mcdecPayeeInformationXMaxValue.ToString)
                Return False
            End If


            If mdecPayeeInformationY < mcdecPayeeInformationYMinValue Or mdecPayeeInformationY > mcdecPayeeInformationYMaxValue Then
                glbError.SetError(4752, 254, "PayeeInformationY", mcdecPayeeInformationYMinValue.ToString, mcdecPayeeInformationYMaxValue.ToString)
                Return False
            End If


            ' This position is checked whatever the value of ShowSinglePayeeLine, so a hidden
            ' single payee line still needs an in-range position.
            If mdecSinglePayeeLineX < mcdecSinglePayeeLineXMinValue Or mdecSinglePayeeLineX > mcdecSinglePayeeLineXMaxValue Then
                glbError.SetError(4752, 257, "SinglePayeeLineX", mcdecSinglePayeeLineXMinValue.ToString, mcdecSinglePayeeLineXMaxValue.ToString)
                Return False
            End If


            If mdecSinglePayeeLineY < mcdecSinglePayeeLineYMinValue Or mdecSinglePayeeLineY > mcdecSinglePayeeLineYMaxValue Then
                glbError.SetError(4752, 258, "SinglePayeeLineY", mcdecSinglePayeeLineYMinValue.ToString, mcdecSinglePayeeLineYMaxValue.ToString)
                Return False
            End If


            ' Check that the ChequeTemplate Name is unique.
            elmThis = prvGXChequeTemplates.GetByChequeTemplateName(mstrChequeTemplateName)
            ' AndAlso skips the RowID comparison when no record has this name. An update of the
            ' same record passes because the two RowIDs match. A new object with an empty RowID
            ' fails if another record already holds the name, unless that record's RowID is also
            ' empty. Under the default binary Option Compare, RowIDs that differ only in letter
            ' case count as different.
            If elmThis IsNot Nothing AndAlso elmThis.RowID <> mstrRowID Then
                glbError.SetError(4876, 218, "ChequeTemplateName", "", "")
                Return False
            End If

            ' True is returned only after every rule above has passed, and in that case glbError
            ' is not touched.
            Return True

        End Function

        ''' <summary>
        ''' The delete checks key on ChequeTemplateID, not RowID. The template must still exist, and
        ''' no Preferences row may refer to it; both rules use the data source rather than the other
        ''' fields of this object.
        ''' </summary>
        Protected Function IsValidForDeleteGen() As Boolean

            ' A missing template sets code 3017 with no field number.
            If Not prvGXChequeTemplates.Exists(mstrChequeTemplateID) Then
                glbError.SetError(3017, "", "", "")
                Return False
            End If

            ' A single referencing Preferences row is enough to block the delete. The error passes
            ' field 217 and the Preferences table description as its third argument, so the
            ' message can name the table that refers to the template.
            If prvGXPreferences.CountByChequeTemplateID(mstrChequeTemplateID) > 0 Then
                glbError.SetError(3016, 217, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
                Return False
            End If


            Return True

        End Function

#End Region

        ''' <summary>
        ''' This returns ChequeTemplateID, so the key is empty until an ID is assigned, and two
        ''' objects with the same ID share a key.
        ''' </summary>
        Public Function GetListKey() As String
            Return mstrChequeTemplateID
        End Function

        ''' <summary>
        ''' MemberwiseClone makes a shallow copy. Decimals, Booleans and string references are
        ''' copied, but the clone and the original share the same CompanyLogo array, so changing its
        ''' bytes in place affects both objects. Assigning a new array to one of them does not
        ''' affect the other.
        ''' </summary>
        Public Function Clone() As clsGXChequeTemplates
            Return DirectCast(MemberwiseClone(), clsGXChequeTemplates)
        End Function

        ''' <summary>
        ''' The arguments are assigned straight to the fields, bypassing the setters. Strings are
        ''' not trimmed, Nothing is not replaced, and positions are not rounded; for example, "
        ''' Payroll " keeps its spaces and 0.123456789 keeps nine decimals. RowID and
        ''' ChequeTemplateID stay empty and must be set through their properties afterwards.
        ''' </summary>
        Public Sub New( _
                    ByVal strChequeTemplateName As String, _
                    ByVal strChequePaperType As String, _
                    ByVal strChequeDateFormat As String, _
                    ByVal strChequeStubFormat As String, _
                    ByVal blnShowCompanyLogo As Boolean, _
                    ByVal blnShowBusinessInformation As Boolean, _
                    ByVal blnShowChequeNumber As Boolean, _
                    ByVal blnShowDateFormat As Boolean, _
                    ByVal blnShowDollarSign As Boolean, _
                    ByVal decCompanyLogoX As Decimal, _
                    ByVal decCompanyLogoY As Decimal, _
                    ByVal decBusinessInformationX As Decimal, _
                    ByVal decBusinessInformationY As Decimal, _
                    ByVal decChequeNumberX As Decimal, _
                    ByVal decChequeNumberY As Decimal, _
                    ByVal decDate1X As Decimal, _
                    ByVal decDate1Y As Decimal, _
                    ByVal decDate2X As Decimal, _
                    ByVal decDate2Y As Decimal, _
                    ByVal decDate3X As Decimal, _
                    ByVal decDate3Y As Decimal, _
                    ByVal decDate4X As Decimal, _
                    ByVal decDate4Y As Decimal, _
                    ByVal decDate5X As Decimal, _
                    ByVal decDate5Y As Decimal, _
                    ByVal decDate6X As Decimal, _
                    ByVal decDate6Y As Decimal, _
                    ByVal decDate7X As Decimal, _
                    ByVal decDate7Y As Decimal, _
                    ByVal decDate8X As Decimal, _
                    ByVal decDate8Y As Decimal, _
                    ByVal decAmountWordsX As Decimal, _
                    ByVal decAmountWordsY As Decimal, _
                    ByVal decAmountX As Decimal, _
                    ByVal decAmountY As Decimal, _
                    ByVal decPayeeInformationX As Decimal, _
                    ByVal decPayeeInformationY As Decimal, _
                    ByVal bytCompanyLogo As Byte(), _
                    ByVal blnShowSinglePayeeLine As Boolean, _
                    ByVal decSinglePayeeLineX As Decimal, _
                    ByVal decSinglePayeeLineY As Decimal)

            mstrRowID = String.Empty
            mstrChequeTemplateID = String.Empty
            ' The empty name is overwritten by the next line. If the caller passes Nothing, the
            ' field ends up as Nothing, and IsValidForInsert still reports 1927, because VB's =
            ' treats Nothing as equal to String.Empty.
            mstrChequeTemplateName = String.Empty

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
            mbytCompanyLogo = bytCompanyLogo
            mblnShowSinglePayeeLine = blnShowSinglePayeeLine
            mdecSinglePayeeLineX = decSinglePayeeLineX
            mdecSinglePayeeLineY = decSinglePayeeLineY

        End Sub

        ''' <summary>
        ''' Only the three key strings start as empty. The paper type and format codes stay Nothing,
        ''' every position is 0, every flag is False, and the logo is Nothing until the properties
        ''' are set.
        ''' </summary>
        Public Sub New()

            mstrRowID = String.Empty
            mstrChequeTemplateID = String.Empty
            mstrChequeTemplateName = String.Empty
        End Sub

#Region "Public Method: IsValid ForInsert/Update/Delete Validation"

        ''' <summary>
        ''' This first applies the required-name rule with its own code, 1927, and then the full
        ''' rule set. If that set fails on a duplicate name (code 4876 on field 218), the error is
        ''' replaced with 1926. The replacement depends on glbError still holding the values from
        ''' the failing SetError call when they are read back here.
        ''' </summary>
        Public Function IsValidForInsert() As Boolean
            Dim intGenError As Integer

            ' Check that the required fields are not empty.
            If ChequeTemplateName = String.Empty Then
                glbError.SetError(1927, "", "", "")
                Return False
            End If

            If Not IsValidForInsertUpdateGen() Then
                ' The code is read straight after the failure, before any other call could change
                ' glbError.
                intGenError = glbError.ErrorCode

                ' if the error that occurred was from duplicate key then change the duplicate key error to use the best message.
                If intGenError = 4876 Then
                    ' Only field 218 ever raises 4876 in the rules above. The field test means
                    ' that a 4876 from any other source would pass through unchanged.
                    If glbError.ErrorField = 218 Then
                        glbError.SetError(1926, "", "", "")
                    End If
                End If

                Return False
            End If


            Return True
        End Function

        ''' <summary>
        ''' An update uses exactly the insert rules. The only thing that tells an update apart is
        ''' the RowID comparison in the uniqueness check, so the object must carry its stored RowID
        ''' or it will clash with its own name.
        ''' </summary>
        Public Function IsValidForUpdate() As Boolean
            Return IsValidForInsert()
        End Function

        ''' <summary>
        ''' This adds nothing beyond IsValidForDeleteGen. On failure, glbError already holds code
        ''' 3017 or 3016.
        ''' </summary>
        Public Function IsValidForDelete() As Boolean

            If Not IsValidForDeleteGen() Then
                Return False
            End If


            Return True
        End Function
#End Region

    End Class
End Namespace
