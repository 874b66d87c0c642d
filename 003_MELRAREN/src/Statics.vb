' Defines bilingual static lookup items and the enums that name static lists and fixed codes. Each
' item class extends a base list item keyed by a string or an integer and holding English and
' French text. The constructor passes the ID and texts to the base first, then stores its extra
' fields exactly as given, with no validation. Read-only properties such as LabelNote, Category,
' Abbrev and Help check glbCulture.IsEnglish on every read, so an item built once returns the
' other language after the culture changes. The nested enums in mgrGXStatic mostly take implicit
' values, so their order fixes the integer each member stands for.
#Region " Properties "

#Region " clsIDs "

#Region " clsIAccountType "
''' <summary>
''' String-keyed account type that carries a genmAccountCategory. The category is stored unchecked,
''' so an integer cast to the enum that matches no member is kept as it is.
''' </summary>
Friend Class clsGXAccountType
    Inherits GARDENIA.AEListItemString

    Protected mintCategory As mgrGXStatic.genmAccountCategory             'the category

    Public Property Category() As mgrGXStatic.genmAccountCategory
        Get
            Return mintCategory
        End Get
        Set(ByVal value As mgrGXStatic.genmAccountCategory)
            mintCategory = value
        End Set
    End Property
    ''' <summary>
    ''' The category comes after both texts here, while several other item classes put their extra
    ''' fields before the texts.
    ''' </summary>
    Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal intCategory As mgrGXStatic.genmAccountCategory)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mintCategory = intCategory
    End Sub


End Class
#End Region

#Region "clsGXCashflowSection"
''' <summary>
''' One line of a cash flow layout. Header, Detail and Total are independent flags, and nothing here
''' stops more than one being set. DbCr and DefAccountType are free strings, and Indent controls the
''' padding that GetDescription adds.
''' </summary>
Friend Class clsGXCashflowSection
    Inherits GARDENIA.AEListItemString

    Protected mblnHeader As Boolean
    Protected mblnDetail As Boolean
    Protected mblnTotal As Boolean
    ''' <summary>
    ''' The empty-string initializers only hold until the constructor runs. The constructor always
    ''' overwrites both fields with its arguments, and those can be Nothing.
    ''' </summary>
    Protected mstrDbCr As String = ""
    Protected mstrDefAccountType As String = ""
    ''' <summary>
    ''' The number of three-space steps that GetDescription puts before the text. Zero or a negative
    ''' value gives no padding.
    ''' </summary>
    Protected mintIndent As Integer


    Public Property Header() As Boolean
        Get
            Return mblnHeader
        End Get
        Set(ByVal value As Boolean)
            mblnHeader = value
        End Set
    End Property
    Public Property Detail() As Boolean
        Get
            Return mblnDetail
        End Get
        Set(ByVal value As Boolean)
            mblnDetail = value
        End Set
    End Property
    Public Property Total() As Boolean
        Get
            Return mblnTotal
        End Get
        Set(ByVal value As Boolean)
            mblnTotal = value
        End Set
    End Property

    Public Property DbCr() As String
        Get
            Return mstrDbCr
        End Get
        Set(ByVal value As String)
            mstrDbCr = value
        End Set
    End Property
    Public Property DefAccountType() As String
        Get
            Return mstrDefAccountType
        End Get
        Set(ByVal value As String)
            mstrDefAccountType = value
        End Set
    End Property
    Public Property Indent() As Integer
        Get
            Return mintIndent
        End Get
        Set(ByVal value As Integer)
            mintIndent = value
        End Set
    End Property

    ''' <summary>
    ''' Five of these parameters are strings (ID, DbCr, DefAccountType, English text, French text),
    ''' so swapping two of them still compiles and stores the values in the wrong fields. The texts
    ''' come last here.
    ''' </summary>
    Public Sub New(ByVal strID As String, ByVal blnHeader As Boolean, ByVal blnDetail As Boolean, ByVal blnTotal As Boolean, ByVal strDbCr As String, ByVal strDefAccountType As String, ByVal intIndent As Integer, _
                   ByVal strTextEnglish As String, ByVal strTextFrench As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mblnHeader = blnHeader
        mblnDetail = blnDetail
        mblnTotal = blnTotal
        mstrDbCr = strDbCr
        mstrDefAccountType = strDefAccountType
        mintIndent = intIndent
    End Sub
    ''' <summary>
    ''' Builds the display label by padding with Indent × 3 spaces and then using the base Text as a
    ''' composite format string with strParam as {0}. Example: Indent 2, Text "Total {0}" and
    ''' strParam "Hogs" give six spaces followed by "Total Hogs". A Text containing {1} or a stray
    ''' brace makes AppendFormat throw FormatException.
    ''' </summary>
    Public Function GetDescription(ByVal strParam As String) As String
        Dim sbDescription As System.Text.StringBuilder = New System.Text.StringBuilder

        ' The loop runs 1 To Indent, so it runs no times when Indent is 0 or less.
        For intCount As Integer = 1 To Me.Indent
            sbDescription.Append("   ")
        Next

        ' VB string comparison treats Nothing as equal to String.Empty, so a Nothing parameter
        ' also takes the Else branch. The {0} placeholder is then filled with an empty string
        ' instead of failing.
        If strParam <> String.Empty Then
            sbDescription.AppendFormat(Text, strParam)
        Else
            sbDescription.AppendFormat(Text, "")
        End If

        Return sbDescription.ToString

    End Function

End Class
#End Region

#Region "clsGXChequeDateFormat"
''' <summary>
''' String-keyed cheque date format entry. The section and format strings are stored as given and
''' are not parsed or checked here.
''' </summary>
Friend Class clsGXChequeDateFormat
    Inherits GARDENIA.AEListItemString
    Protected mstrChequeSection As String = ""
    Protected mstrChequeDateFormat As String = ""

    Public Property ChequeSection() As String
        Get
            Return mstrChequeSection
        End Get
        Set(ByVal value As String)
            mstrChequeSection = value
        End Set
    End Property
    Public Property ChequeDateFormat() As String
        Get
            Return mstrChequeDateFormat
        End Get
        Set(ByVal value As String)
            mstrChequeDateFormat = value
        End Set
    End Property

    ''' <summary>
    ''' The order is ID, section, format, then the two texts. All five are strings, so a wrong order
    ''' still compiles.
    ''' </summary>
    Public Sub New(ByVal strID As String, ByVal strChequeSection As String, ByVal strChequeDateFormat As String, ByVal strTextEnglish As String, ByVal strTextFrench As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mstrChequeSection = strChequeSection
        mstrChequeDateFormat = strChequeDateFormat
    End Sub
End Class
#End Region

#Region "clsGXChequePaperType"
''' <summary>
''' Paper type entry with a separate note per language alongside the base texts.
''' </summary>
Friend Class clsGXChequePaperType
    Inherits GARDENIA.AEListItemString
    Protected mstrEnglishLabelNote As String = ""
    Protected mstrFrenchLabelNote As String = ""

    Public Property EnglishLabelNote() As String
        Get
            Return mstrEnglishLabelNote
        End Get
        Set(ByVal value As String)
            mstrEnglishLabelNote = value
        End Set
    End Property

    Public Property FrenchLabelNote() As String
        Get
            Return mstrFrenchLabelNote
        End Get
        Set(ByVal value As String)
            mstrFrenchLabelNote = value
        End Set
    End Property

    ''' <summary>
    ''' Picks the note by the current culture on each read. There is no fallback, so in French an
    ''' empty FrenchLabelNote returns empty text.
    ''' </summary>
    Public ReadOnly Property LabelNote() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return EnglishLabelNote
            Else
                Return FrenchLabelNote
            End If
        End Get
    End Property

    ''' <summary>
    ''' Unlike clsGXChequeDateFormat, the texts come before the extra fields in this constructor.
    ''' </summary>
    Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strEnglishLabelNote As String, ByVal strFrenchLabelNote As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mstrEnglishLabelNote = strEnglishLabelNote
        mstrFrenchLabelNote = strFrenchLabelNote
    End Sub

End Class
#End Region

#Region "clsGXCRASource"
''' <summary>
''' String-keyed entry that carries a T4 box number and an RL-1 box number as strings. The two
''' properties have no access modifier, so VB makes them Public.
''' </summary>
Friend Class clsGXCRASource
    Inherits GARDENIA.AEListItemString

    Protected mstrT4BoxNo As String = ""        'T4 Box#
    Protected mstrRL1BoxNo As String = ""       'RL-1 Box#
    Property T4BoxNo() As String                'T4 Box#
        Get
            Return mstrT4BoxNo
        End Get
        Set(ByVal value As String)
            mstrT4BoxNo = value
        End Set
    End Property
    Property RL1BoxNo() As String               'RL-1 Box#
        Get
            Return mstrRL1BoxNo
        End Get
        Set(ByVal value As String)
            mstrRL1BoxNo = value
        End Set
    End Property

    ''' <summary>
    ''' Both box numbers are kept as strings, so a value with leading zeros or an empty value is
    ''' stored without change.
    ''' </summary>
    Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strT4BoxNo As String, ByVal strRL1BoxNo As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)

        mstrT4BoxNo = strT4BoxNo
        mstrRL1BoxNo = strRL1BoxNo
    End Sub
End Class
#End Region

#Region " clsIFinancialRatio "
''' <summary>
''' Integer-keyed financial ratio entry with four English/French text pairs: category, numerator,
''' denominator and help. The numerator and denominator are descriptive text only, and no ratio is
''' calculated in this class.
''' </summary>
Friend Class clsGXFinancialRatio
    Inherits GARDENIA.AEListItemInteger

    Protected mstrEnglishCategory As String = ""
    Protected mstrFrenchCategory As String = ""
    Protected mstrEnglishNumerator As String = ""
    Protected mstrFrenchNumerator As String = ""
    Protected mstrEnglishDenominator As String = ""
    Protected mstrFrenchDenominator As String = ""
    Protected mstrEnglishHelp As String = ""
    Protected mstrFrenchHelp As String = ""
    Public Property EnglishCategory() As String
        Get
            Return mstrEnglishCategory
        End Get
        Set(ByVal value As String)
            mstrEnglishCategory = value
        End Set
    End Property
    Public Property FrenchCategory() As String
        Get
            Return mstrFrenchCategory
        End Get
        Set(ByVal value As String)
            mstrFrenchCategory = value
        End Set
    End Property
    Public Property EnglishNumerator() As String
        Get
            Return mstrEnglishNumerator
        End Get
        Set(ByVal value As String)
            mstrEnglishNumerator = value
        End Set
    End Property
    Public Property FrenchNumerator() As String
        Get
            Return mstrFrenchNumerator
        End Get
        Set(ByVal value As String)
            mstrFrenchNumerator = value
        End Set
    End Property
    Public Property EnglishDenominator() As String
        Get
            Return mstrEnglishDenominator
        End Get
        Set(ByVal value As String)
            mstrEnglishDenominator = value
        End Set
    End Property
    Public Property FrenchDenominator() As String
        Get
            Return mstrFrenchDenominator
        End Get
        Set(ByVal value As String)
            mstrFrenchDenominator = value
        End Set
    End Property
    Public Property EnglishHelp() As String
        Get
            Return mstrEnglishHelp
        End Get
        Set(ByVal value As String)
            mstrEnglishHelp = value
        End Set
    End Property
    Public Property FrenchHelp() As String
        Get
            Return mstrFrenchHelp
        End Get
        Set(ByVal value As String)
            mstrFrenchHelp = value
        End Set
    End Property

    ''' <summary>
    ''' Category, Numerator, Denominator and Help each read glbCulture.IsEnglish when called. None
    ''' of them falls back to English when the French value is empty.
    ''' </summary>
    Public ReadOnly Property Category() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return EnglishCategory
            Else
                Return FrenchCategory
            End If
        End Get
    End Property
    Public ReadOnly Property Numerator() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return EnglishNumerator
            Else
                Return FrenchNumerator
            End If
        End Get
    End Property
    Public ReadOnly Property Denominator() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return EnglishDenominator
            Else
                Return FrenchDenominator
            End If
        End Get
    End Property
    Public ReadOnly Property Help() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return EnglishHelp
            Else
                Return FrenchHelp
            End If
        End Get
    End Property

    ''' <summary>
    ''' Eleven parameters, ten of them strings, taken as English/French pairs in the order texts,
    ''' category, numerator, denominator, help. A swapped pair compiles silently.
    ''' </summary>
    Public Sub New(ByVal intID As Integer, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strEnglishCategory As String, ByVal strFrenchCategory As String, _
                 ByVal strEnglishNumerator As String, ByVal strFrenchNumerator As String, ByVal strEnglishDenominator As String, ByVal strFrenchDenominator As String, ByVal strEnglishHelp As String, ByVal strFrenchHelp As String)
        MyBase.New(intID, strTextEnglish, strTextFrench)
        mstrEnglishCategory = strEnglishCategory
        mstrFrenchCategory = strFrenchCategory
        mstrEnglishNumerator = strEnglishNumerator
        mstrFrenchNumerator = strFrenchNumerator
        mstrEnglishDenominator = strEnglishDenominator
        mstrFrenchDenominator = strFrenchDenominator
        mstrEnglishHelp = strEnglishHelp
        mstrFrenchHelp = strFrenchHelp

    End Sub

End Class
#End Region

#Region " clsIInventoryTransactionType "
''' <summary>
''' String-keyed inventory transaction type. It holds a commodity-type string, a detail-screen
''' string and an abbreviation per language.
''' </summary>
Friend Class clsGXInventoryTransactionType
    Inherits GARDENIA.AEListItemString

    ''' <summary>
    ''' Both strings are stored as passed and are not split or interpreted in this class.
    ''' </summary>
    Protected mstrAgriStabilityCommodityTypes As String = ""
    Protected mstrDetailScreen As String = ""
    Protected mstrEnglishAbbreviation As String = ""
    Protected mstrFrenchAbbreviation As String = ""

    Public Property AgriStabilityCommodityTypes() As String
        Get
            Return mstrAgriStabilityCommodityTypes
        End Get
        Set(ByVal value As String)
            mstrAgriStabilityCommodityTypes = value
        End Set
    End Property
    Public Property DetailScreen() As String
        Get
            Return mstrDetailScreen
        End Get
        Set(ByVal value As String)
            mstrDetailScreen = value
        End Set
    End Property
    Public Property EnglishAbbreviation() As String
        Get
            Return mstrEnglishAbbreviation
        End Get
        Set(ByVal value As String)
            mstrEnglishAbbreviation = value
        End Set
    End Property
    Public Property FrenchAbbreviation() As String
        Get
            Return mstrFrenchAbbreviation
        End Get
        Set(ByVal value As String)
            mstrFrenchAbbreviation = value
        End Set
    End Property
    ''' <summary>
    ''' In English this returns the English abbreviation. In French, an empty French abbreviation
    ''' makes it return the English one wrapped in double exclamation marks, so an English "Pur"
    ''' shows as "!!Pur!!" and the missing translation stands out on screen.
    ''' </summary>
    Public ReadOnly Property Abbreviation() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return mstrEnglishAbbreviation
            Else
                ' Do not translate abbreviations. If you need translation use comments for a code
                If mstrFrenchAbbreviation = String.Empty Then
                    Return "!!" & EnglishAbbreviation & "!!"
                Else
                    Return mstrFrenchAbbreviation
                End If
            End If

        End Get
    End Property
    ''' <summary>
    ''' The order is ID, commodity types, detail screen, the two texts, then the two abbreviations.
    ''' All seven are strings.
    ''' </summary>
    Public Sub New(ByVal strID As String, ByVal strAgriStabilityCommodityTypes As String, ByVal strDetailScreen As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strEnglishAbbreviation As String, ByVal strFrenchAbbreviation As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mstrAgriStabilityCommodityTypes = strAgriStabilityCommodityTypes
        mstrDetailScreen = strDetailScreen
        mstrEnglishAbbreviation = strEnglishAbbreviation
        mstrFrenchAbbreviation = strFrenchAbbreviation
    End Sub
End Class
#End Region

#Region "clsGXInvoiceDateFormat"
''' <summary>
''' String-keyed invoice date format entry whose format string is stored unchecked.
''' </summary>
Friend Class clsGXInvoiceDateFormat
    Inherits GARDENIA.AEListItemString
    Protected mstrInvoiceDateFormat As String = ""

    Public Property InvoiceDateFormat() As String
        Get
            Return mstrInvoiceDateFormat
        End Get
        Set(ByVal value As String)
            mstrInvoiceDateFormat = value
        End Set
    End Property

    Public Sub New(ByVal strID As String, ByVal strInvoiceDateFormat As String, ByVal strTextEnglish As String, ByVal strTextFrench As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mstrInvoiceDateFormat = strInvoiceDateFormat
    End Sub
End Class
#End Region

#Region " clsIInvoiceTemplate "
''' <summary>
''' Integer-keyed invoice template holding a default font name, a colour as an integer and two
''' thumbnail images. The images are reference types, so the item keeps the same Image objects the
''' caller passed in.
''' </summary>
Friend Class clsGXInvoiceTemplate
    Inherits GARDENIA.AEListItemInteger

    Protected mstrDefaultFont As String
    ''' <summary>
    ''' The colour is kept as a plain integer, and this class does not convert it to a Color.
    ''' </summary>
    Protected mintDefaultColour As Integer
    Protected mimgThumbnail As Image
    Protected mimgThumbnailDim As Image

    Public Property DefaultFont() As String
        Get
            Return mstrDefaultFont
        End Get
        Set(ByVal value As String)
            mstrDefaultFont = value
        End Set
    End Property
    Public Property DefaultColour() As Integer
        Get
            Return mintDefaultColour
        End Get
        Set(ByVal value As Integer)
            mintDefaultColour = value
        End Set
    End Property
    Public Property Thumbnail() As Image
        Get
            Return mimgThumbnail
        End Get
        Set(ByVal value As Image)
            mimgThumbnail = value
        End Set
    End Property
    Public Property ThumbnailDim() As Image
        Get
            Return mimgThumbnailDim
        End Get
        Set(ByVal value As Image)
            mimgThumbnailDim = value
        End Set
    End Property
    ''' <summary>
    ''' Each thumbnail can be Nothing, and the constructor stores it without checking.
    ''' </summary>
    Public Sub New(ByVal intID As Integer, ByVal strTextEnglish As String, ByVal strTextFrench As String, _
                   ByVal strDefaultFont As String, ByVal intDefaultColour As Integer, ByVal imgThumbnail As Image, ByVal imgThumbnailDim As Image)

        MyBase.New(intID, strTextEnglish, strTextFrench)

        mstrDefaultFont = strDefaultFont
        mintDefaultColour = intDefaultColour
        mimgThumbnail = imgThumbnail
        mimgThumbnailDim = imgThumbnailDim

    End Sub

End Class
#End Region

#Region "clsGXPayCycle"
''' <summary>
''' String-keyed pay cycle that carries the number of pay periods per year. The value is stored as
''' given, and nothing here requires it to be positive.
''' </summary>
Friend Class clsGXPayCycle
    Inherits GARDENIA.AEListItemString

    Protected mintNumberOfPayPeriodsPerYear As Integer
    Public Property NumberOfPayPeriodsPerYear() As Integer
        Get
            Return mintNumberOfPayPeriodsPerYear
        End Get
        Set(ByVal value As Integer)
            mintNumberOfPayPeriodsPerYear = value
        End Set
    End Property

    Public Sub New(ByVal strID As String, ByVal intNumberOfPayPeriodsPerYear As Integer, ByVal strTextEnglish As String, ByVal strTextFrench As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mintNumberOfPayPeriodsPerYear = intNumberOfPayPeriodsPerYear
    End Sub

End Class
#End Region

#Region " clsIReports "
''' <summary>
''' Integer-keyed report list entry with a section number, a header flag and per-language help.
''' ReportID gives a typed view of the base ID, Clone copies the item, and CompareTo defines the
''' sort order.
''' </summary>
Friend Class clsGXReports
    Inherits GARDENIA.AEListItemInteger
    Implements IComparable(Of clsGXReports)

    Protected mintSection As Integer
    ''' <summary>
    ''' These defaults matter for the constructor that takes a single text, because it sets neither
    ''' help field.
    ''' </summary>
    Protected mblnIsHeader As Boolean = False
    Protected mstrEnglishHelp As String = ""
    Protected mstrFrenchHelp As String = ""

    ''' <summary>
    ''' Reads the base ID field and converts it to genmReport. The setter writes into that same
    ''' field, so ID and ReportID always hold one value. For example, setting BalanceSheet stores
    ''' 18, its implicit position in the enum.
    ''' </summary>
    Public Property ReportID() As mgrGXStatic.genmReport
        Get
            Return CType(MyBase.mobjID, mgrGXStatic.genmReport)
        End Get
        Set(ByVal value As mgrGXStatic.genmReport)
            MyBase.mobjID = value
        End Set
    End Property

    Public Property Section() As Integer
        Get
            Return mintSection
        End Get
        Set(ByVal value As Integer)
            mintSection = value
        End Set
    End Property
    Public Property IsHeader() As Boolean
        Get
            Return mblnIsHeader
        End Get
        Set(ByVal value As Boolean)
            mblnIsHeader = value
        End Set
    End Property

    'readonly Property is here to avoid making changes to code where ".Help" property is used to display values in the grids
    'therefore this is lazy way of coding.
    Public ReadOnly Property Help() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return mstrEnglishHelp
            Else
                If mstrFrenchHelp = String.Empty Then
                    Return "!!" & mstrEnglishHelp & "!!"
                Else
                    Return mstrFrenchHelp
                End If

            End If
        End Get
    End Property


    Public Property EnglishHelp() As String
        Get
            Return mstrEnglishHelp
        End Get
        Set(ByVal value As String)
            mstrEnglishHelp = value
        End Set
    End Property
    Public Property FrenchHelp() As String
        Get
            Return mstrFrenchHelp
        End Get
        Set(ByVal value As String)
            mstrFrenchHelp = value
        End Set
    End Property

    ''' <summary>
    ''' The texts and help strings are given directly, with English before French for each.
    ''' </summary>
    Public Sub New(ByVal intID As Integer, ByVal intSection As Integer, ByVal blnIsHeader As Boolean, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strEnglishHelp As String, ByVal strFrenchHelp As String)
        MyBase.New(intID, strTextEnglish, strTextFrench)
        mintSection = intSection
        mblnIsHeader = blnIsHeader
        mstrEnglishHelp = strEnglishHelp
        mstrFrenchHelp = strFrenchHelp
    End Sub

    ''' <summary>
    ''' The base gets one text for both languages here, and the help fields stay at their empty
    ''' defaults.
    ''' </summary>
    Public Sub New(ByVal intID As Integer, ByVal intSection As Integer, ByVal blnIsHeader As Boolean, ByVal strText As String)
        MyBase.New(intID, strText)
        mintSection = intSection
        mblnIsHeader = blnIsHeader
    End Sub

    ''' <summary>
    ''' Looks up the text and the help from message codes, once with "E" and once with "F", which
    ''' makes four lookups for each item built this way.
    ''' </summary>
    Public Sub New(ByVal intID As Integer, ByVal intSection As Integer, ByVal blnIsHeader As Boolean, ByVal intTextCode As Integer, ByVal intHelpCode As Integer)
        MyBase.New(intID, utlMsg.GetStringByLanguage(intTextCode, "E", "", "", ""), utlMsg.GetStringByLanguage(intTextCode, "F", "", "", ""))

        mintSection = intSection
        mblnIsHeader = blnIsHeader

        mstrEnglishHelp = utlMsg.GetStringByLanguage(intHelpCode, "E", "", "", "")
        mstrFrenchHelp = utlMsg.GetStringByLanguage(intHelpCode, "F", "", "", "")
    End Sub

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. The fields declared here are value types or strings,
    ''' so setting them on the clone leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As clsGXReports
        Return CType(MyBase.MemberwiseClone, clsGXReports)
    End Function

    ''' <summary>
    ''' Compares other against Me, which reverses the usual order: a sort puts higher Section first
    ''' and, within a section, higher ID first. Example: for A (Section 1, ID 5) and B (Section 2,
    ''' ID 3), A.CompareTo(B) = 2.CompareTo(1) = 1, so A sorts after B. A Nothing other returns 1,
    ''' so Nothing sorts before every item.
    ''' </summary>
    Public Function CompareTo(ByVal other As clsGXReports) As Integer Implements IComparable(Of clsGXReports).CompareTo
        If other Is Nothing Then Return 1
        Dim intComparison As Integer = other.Section.CompareTo(Me.Section)
        ' The tie-break depends on the base ID field's own CompareTo and is reversed in the same
        ' way as the Section comparison.
        If intComparison = 0 Then Return other.mobjID.CompareTo(mobjID)
        Return intComparison
    End Function
End Class
#End Region

#Region " clsIROEPayPeriod "
''' <summary>
''' String-keyed record-of-employment pay period entry with two independent counts, one for hours
''' and one for earnings. Neither count is checked.
''' </summary>
Friend Class clsGXROEPayPeriod
    Inherits GARDENIA.AEListItemString

    Protected mintNumberOfPayPeriodsHours As Integer
    Protected mintNumberOfPayPeriodsEarnings As Integer

    Public Property NumberOfPayPeriodsHours() As Integer
        Get
            Return mintNumberOfPayPeriodsHours
        End Get
        Set(ByVal value As Integer)
            mintNumberOfPayPeriodsHours = value
        End Set
    End Property
    Public Property NumberOfPayPeriodsEarnings() As Integer
        Get
            Return mintNumberOfPayPeriodsEarnings
        End Get
        Set(ByVal value As Integer)
            mintNumberOfPayPeriodsEarnings = value
        End Set
    End Property
    Public Sub New(ByVal strID As String, ByVal intNumberOfPayPeriodsHours As Integer, ByVal intNumberOfPayPeriodsEarnings As Integer, ByVal strTextEnglish As String, ByVal strTextFrench As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mintNumberOfPayPeriodsHours = intNumberOfPayPeriodsHours
        mintNumberOfPayPeriodsEarnings = intNumberOfPayPeriodsEarnings
    End Sub


End Class
#End Region

#Region " clsITaxesColumnTrans "
''' <summary>
''' String-keyed tax column entry with an abbreviation per language.
''' </summary>
Friend Class clsGXTaxesColumnTrans
    Inherits GARDENIA.AEListItemString

    ''' <summary>
    ''' The implicit values are Abbrev 0, EnglishAbbrev 1 and FrenchAbbrev 2. Nothing in this class
    ''' reads the enum.
    ''' </summary>
    Public Enum menmFieldsExtra
        Abbrev
        EnglishAbbrev
        FrenchAbbrev
    End Enum

    Protected mstrEnglishAbbrev As String = ""
    Protected mstrFrenchAbbrev As String = ""

    ''' <summary>
    ''' Unlike Abbreviation in clsGXInventoryTransactionType, this has no marked fallback, so French
    ''' returns an empty FrenchAbbrev as it is.
    ''' </summary>
    Public ReadOnly Property Abbrev() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return EnglishAbbrev
            Else
                Return FrenchAbbrev
            End If
        End Get
    End Property

    Public Property EnglishAbbrev() As String
        Get
            Return mstrEnglishAbbrev
        End Get
        Set(ByVal value As String)
            mstrEnglishAbbrev = value
        End Set
    End Property

    Public Property FrenchAbbrev() As String
        Get
            Return mstrFrenchAbbrev
        End Get
        Set(ByVal value As String)
            mstrFrenchAbbrev = value
        End Set
    End Property

    Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strEnglishAbbrev As String, ByVal strFrenchAbbrev As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)

        mstrEnglishAbbrev = strEnglishAbbrev
        mstrFrenchAbbrev = strFrenchAbbrev

    End Sub

End Class
#End Region

#Region " clsITransactionDetailType "
''' <summary>
''' String-keyed transaction detail type. Besides its abbreviations, it carries a transaction-types
''' string, an account type, a contact type and a default column.
''' </summary>
Friend Class clsGXTransactionDetailType
    Inherits GARDENIA.AEListItemString

    ''' <summary>
    ''' The values run from 0 (Abbrev) to 6 (DefaultColumn) in the order listed. Nothing in this
    ''' class uses them.
    ''' </summary>
    Public Enum menmFieldsExtra
        Abbrev
        EnglishAbbrev
        FrenchAbbrev
        TransactionTypes
        AccountType
        ContactType
        DefaultColumn
    End Enum

    Protected mstrEnglishAbbrev As String = ""
    Protected mstrFrenchAbbrev As String = ""
    Protected mstrTransactionTypes As String = ""
    Protected mstrAccountType As String = String.Empty
    ''' <summary>
    ''' Holds the enum's zero value until the constructor assigns the argument.
    ''' </summary>
    Protected mintContactType As mgrGXStatic.genmContactType
    Protected mstrDefaultColumn As String = String.Empty

    ''' <summary>
    ''' There is no fallback here either, so an empty French abbreviation returns empty text in
    ''' French.
    ''' </summary>
    Public ReadOnly Property Abbrev() As String
        Get
            If glbCulture.IsEnglish = True Then
                Return EnglishAbbrev
            Else
                Return FrenchAbbrev
            End If
        End Get
    End Property

    Public Property EnglishAbbrev() As String
        Get
            Return mstrEnglishAbbrev
        End Get
        Set(ByVal value As String)
            mstrEnglishAbbrev = value
        End Set
    End Property
    Public Property FrenchAbbrev() As String
        Get
            Return mstrFrenchAbbrev
        End Get
        Set(ByVal value As String)
            mstrFrenchAbbrev = value
        End Set
    End Property
    Public Property TransactionTypes() As String
        Get
            Return mstrTransactionTypes
        End Get
        Set(ByVal value As String)
            mstrTransactionTypes = value
        End Set
    End Property
    Public Property AccountType() As String
        Get
            Return mstrAccountType
        End Get
        Set(ByVal value As String)
            mstrAccountType = value
        End Set
    End Property
    Public Property ContactType() As mgrGXStatic.genmContactType
        Get
            Return mintContactType
        End Get
        Set(ByVal value As mgrGXStatic.genmContactType)
            mintContactType = value
        End Set
    End Property
    Public Property DefaultColumn() As String
        Get
            Return mstrDefaultColumn
        End Get
        Set(ByVal value As String)
            mstrDefaultColumn = value
        End Set
    End Property
    ''' <summary>
    ''' Nine parameters: the ID, both texts, both abbreviations, the transaction types, the account
    ''' type, the contact type and the default column. Only the contact type is not a string, so
    ''' most swaps compile.
    ''' </summary>
    Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strEnglishAbbrev As String, ByVal strFrenchAbbrev As String, _
                   ByVal strTransactionTypes As String, ByVal strAccountType As String, ByVal intContactType As mgrGXStatic.genmContactType, ByVal strDefaultColumn As String)
        MyBase.New(strID, strTextEnglish, strTextFrench)
        mstrEnglishAbbrev = strEnglishAbbrev
        mstrFrenchAbbrev = strFrenchAbbrev
        mstrTransactionTypes = strTransactionTypes
        mstrAccountType = strAccountType
        mintContactType = intContactType
        mstrDefaultColumn = strDefaultColumn
    End Sub

End Class
#End Region

#End Region

#End Region

Partial Friend Class mgrGXStatic

#Region " Enums "

#Region " genmIStatic "
''' <summary>
''' The members take implicit values from AccountCategory 0 to FairMarketValueView 33. Inserting a
''' member in the middle renumbers every member after it, which changes any value that has been
''' stored or compared as an integer.
''' </summary>
Friend Enum genmIStatic
    AccountCategory
    AccountListType
    AccountSearchType
    ActivationMode
    ActiveStatus
    AgriStabilityCommodityType
    ApplicationMode
    ARAPType
    BudgetShowColumn
    BudgetType
    CeresLinks
    ContactStatus
    ContactType
    DateType
    DefaultDate
    DropDownResult
    EnterpriseListType
    FinancialRatio
    FMPROFarmPlanSection
    InvoiceTemplate
    PayrollActivationMode
    PayrollRemittanceType
    Postable
    RemittanceCRA
    RemittanceWCB
    Report
    SpecialErrorFlags
    StatementReportSection
    SyncResult
    SyncTransactionType
    TaxRemittanceType
    ActivationTheme
    DeductionCalculationType
    FairMarketValueView
End Enum

#End Region

#Region " genmSStatic "
''' <summary>
''' The list kinds take implicit values from AccountClass 0 through T4Box29 77. The starter-account
''' members below begin at 1001, so list kinds can be appended up to 1000 before the two ranges
''' collide.
''' </summary>
Friend Enum genmSStatic
    AccountClass
    AccountMapType
    AccountingMethod
    AccountType
    AddRemove
    BalanceSource
    BenefitsRL1
    BenefitT4
    BankRecCleared
    BudgetSection
    BusinessType
    CapitalAssetKey
    CashflowMode
    CashflowSection
    ChartTypeOption
    ChequeDateFormat
    ChequePaperType
    Column
    CRASource
    DeductionRL1Gen
    DeductionRL1Rev
    DeductionT4Gen
    DeductionT4Rev
    DepreciationRate
    DepreciationType
    DocumentTypeFMPRO
    EmployeePayrollType
    EmployeeStatus
    ExpenseCategory
    ExportFormat
    FMPRORecordType
    GSTName
    InventoryCommodityType
    InventoryReportSortOption
    InventoryTransactionType
    InvoiceDateFormat
    Language
    MarriageStatus
    Month
    MonthButton
    MonthShort
    NAICSCode
    PayChequeDetailType
    PayChequeType
    PayCycle
    PayTypeRL1
    PayTypeT4
    Province
    ProvinceCode
    PSTBasis
    PSTDetail
    PSTName
    RemittanceType
    ReportOption
    RetainVacation
    RL1BoxOSource
    RL1TransmitterType
    ROEPayPeriod
    StarterCategory
    StatementFormat
    T1163SectionEdit
    T1163SectionReport
    T1163AccountType
    T2042AccountType
    TaxesColumn
    TaxesColumnTrans
    TaxUse
    TaxUsePST
    TransactionDetailType
    TransactionEditType
    TransactionHistory
    TransactionScreen
    TransactionType
    VacationType
    WCBName
    YesNo
    T4Box45
    T4Box29
    ' The starter accounts the new-file settings point at (mgrNewDatabase.GetAccountID): each
    ' value is the StarterID of that account in GenStarterAccounts.
    CashandBank = 1001
    AccountsReceivable = 1002
    GSTPayable = 1003
    PSTPayable = 1004
    Advances = 1005
    CCAD1 = 1006
    CCAD1Exp = 1007
    CCAD6 = 1008
    CCAD6Exp = 1009
    CCAD8 = 1010
    CCAD8Exp = 1011
    CCAD10 = 1012
    CCAD10Exp = 1013
    CCAD16 = 1014
    CCAD16Exp = 1015
    CCAD45 = 1016
    CCAD45Exp = 1017
    CCAD50 = 1018
    CCAD50Exp = 1019
    AccountsPayable = 1020
    GSTReceivable = 1021
    PSTReceivable = 1022
    CPPPayablePayrollTaxes = 1023
    EIPayablePayrollTaxes = 1024
    IncomeTaxPayPayrollTaxes = 1025
    QPIPPayablePayrollTaxes = 1026
    VacationPayLiability = 1027
    RetainedEarnings = 1028
    CurrentEarnings = 1029
    CapitalGains = 1030
    WagesExpense = 1031
    WagesExpenseServComp = 1032
    CPPEmpExpense = 1033
    CPPExpServComp = 1034
    EIEmployerPremiumsExpense = 1035
    QPIPEmpPremiumsExp = 1036
    QPIPEmpPremiumsExpServComp = 1037
    HealthSafetyFund = 1038
    WorkersCompensBd = 1039
    AutomobileExpense = 1040
    MealsExpense = 1041
    CCADepreciationExpense = 1042
    ''' <summary>
    ''' The starter-account values run without gaps from 1001 to 1043.
    ''' </summary>
    CapitalLoss = 1043
End Enum

#End Region

''' <summary>
''' Numbered from 1, so 0, the default of an unset variable, is not a valid member.
''' </summary>
Friend Enum genmFinancialRatio
    AcidTestorQuickRatio = 1
    CurrentRatio = 2
    DebtStructureRatio = 3
    DebttoAssetRatio = 4
    EquityRatio = 5
    DebttoEquityRatio = 6
    CapitalTurnoverRatio = 7
End Enum

#Region "genmIncExpReport"
''' <summary>
''' Implicit values: Summary 0, Detail 1, LineChart 2, BarChart 3.
''' </summary>
Friend Enum genmIncExpReportType
    Summary
    Detail
    LineChart
    BarChart
End Enum
#End Region

#Region "genmIncExpReportStyle"
''' <summary>
''' Implicit values from General 0 to FiveYearExpense 4, so the order fixes each value.
''' </summary>
Friend Enum genmIncExpReportStyle
    General
    FiveYear
    Enterprise
    FiveYearIncome
    FiveYearExpense
End Enum
#End Region

#Region " genmInvoiceTemplate "
''' <summary>
''' Each member's value equals the number in its name, from 1 to 6.
''' </summary>
Friend Enum genmInvoiceTemplate
    Template1 = 1
    Template2 = 2
    Template3 = 3
    Template4 = 4
    Template5 = 5
    Template6 = 6
End Enum
#End Region

#Region " genmPayrollActivationMode "
''' <summary>
''' Starts at 1, so an uninitialised 0 matches neither state.
''' </summary>
Friend Enum genmPayrollActivationMode
    NotActivated = 1
    Activated = 2
End Enum

#End Region

#Region " genmPayrollRemittanceType "
''' <summary>
''' Explicit values from 1 to 4, and 0 matches no member.
''' </summary>
Friend Enum genmPayrollRemittanceType
    CRA = 1
    WCB = 2
    Quebec = 3
    Custom = 4
End Enum

#End Region

#Region " Pensionable Income Mode"
''' <summary>
''' Implicit values: T4 is 0 and RL1 is 1, so T4 is the default of an unset variable.
''' </summary>
Friend Enum genmPensionableIncomeMode
    T4
    RL1
End Enum
#End Region

#Region " genmPostable "
''' <summary>
''' Explicit values from 1 to 4, with All as 1 rather than 0.
''' </summary>
Friend Enum genmPostable
    All = 1
    Postable = 2
    UserPostable = 3
    PostableNotCurrent = 4
End Enum
#End Region

#Region " genmRemittanceCRA "
''' <summary>
''' The values are not contiguous: 3 and 5 are unused, so a loop over 1 to 7 would meet two integers
''' that are not members.
''' </summary>
Friend Enum genmRemittanceCRA
    Never = 1
    Monthly = 2
    Quarterly = 4
    Weekly = 6
    BiMonthly = 7
End Enum
#End Region

#Region " genmRemittanceWCB "
''' <summary>
''' The values are contiguous from 1 to 5. Never, Monthly and Quarterly have the same integers as in
''' genmRemittanceCRA, but the two enums are separate types.
''' </summary>
Friend Enum genmRemittanceWCB
    Never = 1
    Monthly = 2
    Annually = 3
    Quarterly = 4
    SemiAnnually = 5
End Enum
#End Region

#Region " genmReports "
''' <summary>
''' The ten header entries take 0 to 9, and the reports run from GSTReport 10 to GSTAuditReport 47.
''' clsGXReports.ReportID converts its ID to this enum, so inserting a member would shift the ID of
''' every report after it.
''' </summary>
Friend Enum genmReport
    HeaderInventory
    HeaderContacts
    HeaderFinancial
    HeaderTransactionAccountInformation
    HeaderBanking
    HeaderTaxInformation
    HeaderReceivablesandPayables
    HeaderPayroll
    HeaderRecentReports
    HeaderAccountantReports
    GSTReport
    Inventory
    Bank
    PayrollSetupDetails
    Receivables
    Transactions
    IncomeExpense
    GeneralLedgerAccountSummary
    BalanceSheet
    PSTReport
    ContactsLabels
    AdvancedInventoryDetail
    BankRecHistory
    EmployeeListing
    TrialBalance
    ChartofAccounts
    EmployeeEarningsDeductions
    AgriStabilityT1163
    EmployeeYearToDate
    NetWorth
    AccountReferences
    T2042
    Payables
    CCASchedule
    CashFlow
    CapitalAssetSchedule
    Remittance
    T4
    Purchases
    Sales
    CoverPage
    RL1
    CashReconciliation
    Loan
    RetainedEarnings
    IncomeExpenseTemp
    AccountantsChanges
    GSTAuditReport
End Enum
#End Region

#Region " genmSpecialErrorFlags "
''' <summary>
''' None is 0, so an unset field reads as None.
''' </summary>
Friend Enum genmSpecialErrorFlags
    None = 0
    InventoryAdjustmentRequired = 1
End Enum
#End Region

#Region " genmStatementReportSection "
''' <summary>
''' The enum is declared Public, but it is nested in a Friend class, so it cannot be reached outside
''' the assembly.
''' </summary>
Public Enum genmStatementReportSection
    Charge = 1
    ChargeDetail = 2
    Payment = 3
End Enum

#End Region

#Region " genmSyncResult "
''' <summary>
''' Explicit values from 1 to 10 with no gaps. The three IsValidError members (7 to 9) line up with
''' the insert, update and delete outcomes.
''' </summary>
Public Enum genmSyncResult
    Skipped = 1
    Inserted = 2
    Updated = 3
    Deleted = 4
    DeletedByParent = 5
    WasDeletedOnClient = 6
    InsertIsValidError = 7
    UpdateIsValidError = 8
    DeleteIsValidError = 9
    InsertAlreadyExists = 10
End Enum

#End Region

#Region " genmSyncTransactionType "
''' <summary>
''' Values from 1 to 3, and 0 matches no member.
''' </summary>
Friend Enum genmSyncTransactionType
    Insert = 1
    Update = 2
    Delete = 3
End Enum
#End Region

#Region " genmTaxRemittanceType "
''' <summary>
''' GST is 1 and PST is 2, and 0 matches no member.
''' </summary>
Friend Enum genmTaxRemittanceType
    GST = 1
    PST = 2
End Enum
#End Region

#End Region

End Class
