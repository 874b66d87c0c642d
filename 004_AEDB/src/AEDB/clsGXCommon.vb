' Defines bilingual lookup-list item types. Each one hands an ID plus English and French text to
' its base constructor, agxListItemString or agxListItemInteger, and then stores extra attributes
' for the item. Several read-only properties choose between an English and a French variant by
' testing glbCulture.IsEnglish on every read, so the text returned follows the culture at call
' time, not at construction. Two types do more than store values. clsGXReports resolves tax-name
' placeholders in its help text once, inside its constructors, and defines its own sort order by
' section and ID. clsGXTransactionType works out its allowed detail-type codes from its own ID
' when it is built.
Imports System.ComponentModel
Imports System.Data.SqlServerCe
Imports AEDB.mgrGXStatic

Namespace AEDB

#Region " GX Objects "

    ''' <summary>
    ''' Cash-flow section item with a string ID. The header, detail and total flags and the DbCr and
    ''' default account-type strings are only stored and exposed here. Indent is the one attribute
    ''' this class uses itself, in GetDescription.
    ''' </summary>
    Friend Class clsGXCashflowSection
        Inherits agxListItemString

        Protected mblnHeader As Boolean
        Protected mblnDetail As Boolean
        Protected mblnTotal As Boolean

        Protected mstrDbCr As String = ""
        Protected mstrDefAccountType As String = ""

        ''' <summary>
        ''' Number of three-space steps that GetDescription puts in front of the text. Zero or a
        ''' negative value adds no spaces, because the For loop then runs no times.
        ''' </summary>
        Protected mintIndent As Integer

#Region " Properties "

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

#End Region

        ''' <summary>
        ''' Passes the ID and both texts to the base, then copies every other argument into its
        ''' field as given, with no checks or defaults.
        ''' </summary>
        Public Sub New(ByVal strID As String,
                       ByVal strHeader As Boolean, ByVal strDetail As Boolean, ByVal strTotal As Boolean,
                       ByVal strDbCr As String, ByVal strDefAccountType As String, ByVal intIndent As Integer,
                       ByVal strTextEnglish As String, ByVal strTextFrench As String)

            MyBase.New(strID, strTextEnglish, strTextFrench)

            mblnHeader = strHeader
            mblnDetail = strDetail
            mblnTotal = strTotal

            mstrDbCr = strDbCr
            mstrDefAccountType = strDefAccountType
            mintIndent = intIndent
        End Sub

        ''' <summary>
        ''' Builds the display line in two steps. First it appends three spaces per Indent level,
        ''' then it appends Me.Text used as a composite format string, with strParam filling {0}.
        ''' For example, with Indent 2, Text "Total {0}" and strParam "Crops", the result is six
        ''' spaces followed by "Total Crops". Because Text goes through AppendFormat, any literal
        ''' braces in it must be doubled, or a FormatException is thrown.
        ''' </summary>
        Public Function GetDescription(ByVal strParam As String) As String
            Dim strSpace As New System.Text.StringBuilder
            For i As Integer = 1 To Me.Indent
                strSpace.Append("   ")
            Next
            ' In VB, a Nothing string equals String.Empty, so a Nothing argument also takes the
            ' Else branch and {0} becomes empty text.
            If strParam <> String.Empty Then
                strSpace.AppendFormat(Me.Text, strParam)
            Else
                strSpace.AppendFormat(Me.Text, "")
            End If

            Return strSpace.ToString
        End Function

    End Class

    ''' <summary>
    ''' Cheque date-format item with a string ID. It stores the cheque section and the date format
    ''' string next to the base ID and texts, and does no date formatting itself.
    ''' </summary>
    Friend Class clsGXChequeDateFormat
        Inherits agxListItemString

        Protected mstrChequeSection As String = ""
        Protected mstrChequeDateFormat As String = ""

#Region " Properties "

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

#End Region

        Public Sub New(ByVal strID As String, ByVal strChequeSection As String, ByVal strChequeDateFormat As String,
                       ByVal strTextEnglish As String, ByVal strTextFrench As String)

            MyBase.New(strID, strTextEnglish, strTextFrench)

            mstrChequeSection = strChequeSection
            mstrChequeDateFormat = strChequeDateFormat

        End Sub
    End Class

    ''' <summary>
    ''' Cheque paper-type item. It adds an English and a French label note to the base texts, and
    ''' LabelNote picks between them.
    ''' </summary>
    Friend Class clsGXChequePaperType
        Inherits agxListItemString

        Protected mstrEnglishLabelNote As String = ""
        Protected mstrFrenchLabelNote As String = ""

#Region " Properties "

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
        ''' Unlike Abbreviation and Help elsewhere in this file, this has no fallback: with a
        ''' non-English culture it returns the French note even when that note is empty.
        ''' </summary>
        Public ReadOnly Property LabelNote() As String
            Get
                If glbCulture.IsEnglish Then
                    Return EnglishLabelNote
                End If
                Return FrenchLabelNote
            End Get
        End Property

#End Region

        Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String,
                       ByVal strEnglishLabelNote As String, ByVal strFrenchLabelNote As String)

            MyBase.New(strID, strTextEnglish, strTextFrench)

            mstrEnglishLabelNote = strEnglishLabelNote
            mstrFrenchLabelNote = strFrenchLabelNote
        End Sub
    End Class

    ''' <summary>
    ''' Item with a string ID that carries two box-number strings next to the base texts. The box
    ''' numbers are only stored.
    ''' </summary>
    Friend Class clsGXCRASource
        Inherits agxListItemString

        Protected mstrT4BoxNo As String = ""
        Protected mstrRL1BoxNo As String = ""

        Public Property T4BoxNo() As String
            Get
                Return mstrT4BoxNo
            End Get
            Set(ByVal value As String)
                mstrT4BoxNo = value
            End Set
        End Property

        Public Property RL1BoxNo() As String
            Get
                Return mstrRL1BoxNo
            End Get
            Set(ByVal value As String)
                mstrRL1BoxNo = value
            End Set
        End Property

        Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String, ByVal strT4BoxNo As String, ByVal strRL1BoxNo As String)
            MyBase.New(strID, strTextEnglish, strTextFrench)

            mstrT4BoxNo = strT4BoxNo
            mstrRL1BoxNo = strRL1BoxNo
        End Sub

    End Class

    ''' <summary>
    ''' Financial-ratio item with an integer ID. It holds English and French pairs for category,
    ''' numerator, denominator and help text. The read-only Category, Numerator, Denominator and
    ''' Help properties each return the member of the pair that matches the current culture.
    ''' </summary>
    Friend Class clsGXFinancialRatio
        Inherits agxListItemInteger

        Protected mstrEnglishCategory As String = ""
        Protected mstrFrenchCategory As String = ""
        Protected mstrEnglishNumerator As String = ""
        Protected mstrFrenchNumerator As String = ""
        Protected mstrEnglishDenominator As String = ""
        Protected mstrFrenchDenominator As String = ""

        Protected mstrEnglishHelp As String = ""
        Protected mstrFrenchHelp As String = ""

#Region " Properties "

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
        ''' The culture is tested on every read, so a language switch after construction shows up at
        ''' once. An empty French value is returned as is.
        ''' </summary>
        Public ReadOnly Property Category() As String
            Get
                If glbCulture.IsEnglish Then
                    Return EnglishCategory
                End If
                Return FrenchCategory
            End Get
        End Property

        Public ReadOnly Property Numerator() As String
            Get
                If glbCulture.IsEnglish Then
                    Return EnglishNumerator
                End If
                Return FrenchNumerator
            End Get
        End Property

        Public ReadOnly Property Denominator() As String
            Get
                If glbCulture.IsEnglish Then
                    Return EnglishDenominator
                End If
                Return FrenchDenominator
            End Get
        End Property

        Public ReadOnly Property Help() As String
            Get
                If glbCulture.IsEnglish Then
                    Return EnglishHelp
                End If
                Return FrenchHelp
            End Get
        End Property

#End Region

        Public Sub New(ByVal intID As Integer, ByVal strTextEnglish As String, ByVal strTextFrench As String,
            ByVal strEnglishCategory As String, ByVal strFrenchCategory As String,
            ByVal strEnglishNumerator As String, ByVal strFrenchNumerator As String,
            ByVal strEnglishDenominator As String, ByVal strFrenchDenominator As String,
            ByVal strEnglishHelp As String, ByVal strFrenchHelp As String)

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

    ''' <summary>
    ''' Inventory transaction-type item. It stores commodity-type and detail-screen strings
    ''' unchanged and has bilingual abbreviations, with a marked fallback when the French one is
    ''' missing.
    ''' </summary>
    Friend Class clsGXInventoryTransactionType
        Inherits agxListItemString

        Protected mstrAgriStabilityCommodityTypes As String = ""
        Protected mstrDetailScreen As String = ""
        Protected mstrEnglishAbbreviation As String = ""
        Protected mstrFrenchAbbreviation As String = ""

#Region " Properties "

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
        ''' When the culture is not English and no French abbreviation was supplied, this returns
        ''' the English one wrapped in "!!". For example, English "Adj" with an empty French value
        ''' gives "!!Adj!!", so the missing translation is visible on screen.
        ''' </summary>
        Public ReadOnly Property Abbreviation() As String
            Get
                If glbCulture.IsEnglish Then
                    Return mstrEnglishAbbreviation
                ElseIf mstrFrenchAbbreviation = String.Empty Then
                    Return "!!" & EnglishAbbreviation & "!!"
                End If
                Return mstrFrenchAbbreviation
            End Get
        End Property

#End Region

        Public Sub New(ByVal strID As String, ByVal strAgriStabilityCommodityTypes As String,
                       ByVal strDetailScreen As String, ByVal strTextEnglish As String,
                       ByVal strTextFrench As String, ByVal strEnglishAbbreviation As String, ByVal strFrenchAbbreviation As String)

            MyBase.New(strID, strTextEnglish, strTextFrench)

            mstrAgriStabilityCommodityTypes = strAgriStabilityCommodityTypes
            mstrDetailScreen = strDetailScreen
            mstrEnglishAbbreviation = strEnglishAbbreviation
            mstrFrenchAbbreviation = strFrenchAbbreviation
        End Sub
    End Class

    ''' <summary>
    ''' Invoice date-format item. It stores a single format string next to the base ID and texts.
    ''' </summary>
    Friend Class clsGXInvoiceDateFormat
        Inherits agxListItemString

        Protected mstrInvoiceDateFormat As String = ""

        Public Property InvoiceDateFormat() As String
            Get
                Return mstrInvoiceDateFormat
            End Get
            Set(ByVal value As String)
                mstrInvoiceDateFormat = value
            End Set
        End Property

        Public Sub New(ByVal strID As String, ByVal strInvoiceDateFormat As String,
                       ByVal strTextEnglish As String, ByVal strTextFrench As String)

            MyBase.New(strID, strTextEnglish, strTextFrench)

            mstrInvoiceDateFormat = strInvoiceDateFormat
        End Sub
    End Class

    ''' <summary>
    ''' Pay-cycle item with a string ID. It stores the number of pay periods per year as given, with
    ''' no range check.
    ''' </summary>
    Friend Class clsGXPayCycle
        Inherits agxListItemString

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

    ''' <summary>
    ''' Report list item with an integer ID that holds a genmReport value. It carries a section
    ''' number, a header flag and bilingual help text in which tax placeholders are resolved, and it
    ''' sorts by section and then by ID.
    ''' </summary>
    Friend Class clsGXReports
        Inherits agxListItemInteger
        Implements IComparable(Of clsGXReports)

        Protected mintSection As Integer
        ''' <summary>
        ''' Defaults to False. Both constructors overwrite it from their blnIsHeader argument.
        ''' </summary>
        Protected mblnIsHeader As Boolean = False

        Protected mstrEnglishHelp As String = ""
        Protected mstrFrenchHelp As String = ""

#Region " Properties "

        ' use ReportID wherever possible instead of Me.ID!!
        Public Property ReportID() As mgrGXStatic.genmReport
            Get
                ' Casts the integer stored in the base field mobjID to the genmReport enum. The
                ' setter stores the enum back as an Integer, so ReportID and ID always refer to
                ' the same value.
                Return CType(mobjID, mgrGXStatic.genmReport)
            End Get
            Set(value As mgrGXStatic.genmReport)
                mobjID = CInt(value)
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
            Set(value As Boolean)
                mblnIsHeader = value
            End Set
        End Property

        ''' <summary>
        ''' Same fallback rule as Abbreviation in the inventory type: a missing French help text
        ''' gives the English help wrapped in "!!" instead of an empty string.
        ''' </summary>
        Public ReadOnly Property Help() As String
            Get
                If glbCulture.IsEnglish Then
                    Return mstrEnglishHelp
                ElseIf mstrFrenchHelp = String.Empty Then
                    Return "!!" & mstrEnglishHelp & "!!"
                Else
                    Return mstrFrenchHelp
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


#End Region

        ''' <summary>
        ''' Takes the help texts directly. Base texts and fields are set before placeholder
        ''' substitution, so the substitution works on the stored copies.
        ''' </summary>
        Public Sub New(ByVal intID As Integer, ByVal intSection As Integer,
                       ByVal blnIsHeader As Boolean,
                       ByVal strTextEnglish As String, ByVal strTextFrench As String,
                       ByVal strEnglishHelp As String, ByVal strFrenchHelp As String)

            MyBase.New(intID, strTextEnglish, strTextFrench)

            mintSection = intSection
            mblnIsHeader = blnIsHeader
            mstrEnglishHelp = strEnglishHelp
            mstrFrenchHelp = strFrenchHelp
            ' Each language's help is checked for the |GST| and |PST| markers. Every occurrence is
            ' replaced with the name returned by mgrGXBusinessInformation.GetTaxName for that tax
            ' type. This happens once, here, so an object built earlier keeps whatever tax name
            ' was current when it was built. InStr returns 0 when the marker is absent, which
            ' skips the Replace.
            If InStr(mstrEnglishHelp, "|GST|") > 0 Then
                mstrEnglishHelp = mstrEnglishHelp.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.GST))
            End If
            If InStr(mstrEnglishHelp, "|PST|") > 0 Then
                mstrEnglishHelp = mstrEnglishHelp.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.PST))
            End If
            If InStr(mstrFrenchHelp, "|GST|") > 0 Then
                mstrFrenchHelp = mstrFrenchHelp.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.GST))
            End If
            If InStr(mstrFrenchHelp, "|PST|") > 0 Then
                mstrFrenchHelp = mstrFrenchHelp.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.PST))
            End If

        End Sub

        ''' <summary>
        ''' Variant that loads the display text and the help text from message codes. It calls
        ''' utlMsg.GetStringByLanguage once per language ("E" and "F") for each code, then applies
        ''' the same placeholder substitution as the other constructor.
        ''' </summary>
        Public Sub New(ByVal intID As Integer, ByVal intSection As Integer,
                       ByVal blnIsHeader As Boolean,
                       ByVal intTextCode As Integer, ByVal intHelpCode As Integer)

            ' Both text lookups have to happen inline inside MyBase.New, because the base
            ' constructor call must be the first statement.
            MyBase.New(intID, utlMsg.GetStringByLanguage(intTextCode, "E", "", "", ""), utlMsg.GetStringByLanguage(intTextCode, "F", "", "", ""))


            mintSection = intSection
            mblnIsHeader = blnIsHeader
            mstrEnglishHelp = utlMsg.GetStringByLanguage(intHelpCode, "E", "", "", "")
            mstrFrenchHelp = utlMsg.GetStringByLanguage(intHelpCode, "F", "", "", "")
            If InStr(mstrEnglishHelp, "|GST|") > 0 Then
                mstrEnglishHelp = mstrEnglishHelp.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.GST))
            End If
            If InStr(mstrEnglishHelp, "|PST|") > 0 Then
                mstrEnglishHelp = mstrEnglishHelp.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.PST))
            End If
            If InStr(mstrFrenchHelp, "|GST|") > 0 Then
                mstrFrenchHelp = mstrFrenchHelp.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.GST))
            End If
            If InStr(mstrFrenchHelp, "|PST|") > 0 Then
                mstrFrenchHelp = mstrFrenchHelp.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.PST))
            End If

        End Sub

        ''' <summary>
        ''' MemberwiseClone makes a shallow copy, so the clone starts with the same ID, section,
        ''' flag and already-substituted help strings. Later changes to either object do not affect
        ''' the other's fields.
        ''' </summary>
        Public Function Clone() As clsGXReports
            Return CType(MemberwiseClone(), clsGXReports)
        End Function

        ''' <summary>
        ''' Orders items by descending section, and by descending ID when sections are equal. The
        ''' comparison is reversed because it compares other against Me.
        ''' </summary>
        Public Function CompareTo(ByVal other As clsGXReports) As Integer _
                Implements System.IComparable(Of clsGXReports).CompareTo
            ' A Nothing argument counts as smaller, so Nothing entries sort ahead of real items.
            If other Is Nothing Then Return 1
            ' For example, if Me.Section is 1 and other.Section is 3, then 3.CompareTo(1) returns
            ' 1, so Me sorts after other. That places higher section numbers first.
            Dim result As Integer = other.Section.CompareTo(Me.Section)
            If result = 0 Then
                ' The tie-break compares the raw base mobjID values in the same reversed
                ' direction.
                Return other.mobjID.CompareTo(Me.mobjID)
            Else
                Return result
            End If
        End Function

    End Class

    ''' <summary>
    ''' Transaction detail-type item. It stores bilingual abbreviations, a transaction-type string,
    ''' an account type, a contact type and a default column, and only Abbrev applies any logic.
    ''' </summary>
    Friend Class clsGXTransactionDetailType
        Inherits agxListItemString

        Protected mstrEnglishAbbrev As String = ""
        Protected mstrFrenchAbbrev As String = ""

        Protected mstrTransactionTypes As String = ""
        Protected mstrAccountType As String = String.Empty
        ''' <summary>
        ''' With no constructor argument this would hold the enum's zero value, but the only
        ''' constructor always sets it.
        ''' </summary>
        Protected mintContactType As genmContactType
        Protected mstrDefaultColumn As String = String.Empty

#Region " Properties "

        ''' <summary>
        ''' Returns FrenchAbbrev whenever the culture is not English, even when that value is empty.
        ''' There is no "!!" fallback here.
        ''' </summary>
        Public ReadOnly Property Abbrev() As String
            Get
                If glbCulture.IsEnglish Then
                    Return EnglishAbbrev
                End If
                Return FrenchAbbrev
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

        Public Property ContactType() As genmContactType
            Get
                Return mintContactType
            End Get
            Set(ByVal value As genmContactType)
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

#End Region

        Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String,
                       ByVal strEnglishAbbrev As String, ByVal strFrenchAbbrev As String,
                       ByVal strTransactionTypes As String, ByVal strAccountType As String,
                       ByVal intContactType As genmContactType, ByVal strDefaultColumn As String)


            MyBase.New(strID, strTextEnglish, strTextFrench)

            mstrEnglishAbbrev = strEnglishAbbrev
            mstrFrenchAbbrev = strFrenchAbbrev
            mstrTransactionTypes = strTransactionTypes
            mstrAccountType = strAccountType
            mintContactType = intContactType
            mstrDefaultColumn = strDefaultColumn

        End Sub

    End Class

    ''' <summary>
    ''' Transaction-type item whose set of allowed detail-type codes is worked out from its own ID
    ''' during construction.
    ''' </summary>
    Friend Class clsGXTransactionType
        Inherits agxListItemString

        ''' <summary>
        ''' A string of one-character detail-type codes, one character per allowed type, filled by
        ''' GetValidDetailTypes. The public setter can replace it after construction.
        ''' </summary>
        Protected mstrValidDetailTypes As String = String.Empty
        Protected mstrHeaderDetailType As String = String.Empty
        Protected mstrDefaultColumn As String = String.Empty

#Region " Properties "

        Public Property ValidDetailTypes() As String
            Get
                Return mstrValidDetailTypes
            End Get
            Set(ByVal value As String)
                mstrValidDetailTypes = value
            End Set
        End Property

        Public Property HeaderDetailType() As String
            Get
                Return mstrHeaderDetailType
            End Get
            Set(ByVal value As String)
                mstrHeaderDetailType = value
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

#End Region

        Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String,
                       ByVal strHeaderDetailType As String,
                       ByVal strDefaultColumn As String)
            MyBase.New(strID, strTextEnglish, strTextFrench)

            mstrHeaderDetailType = strHeaderDetailType
            mstrDefaultColumn = strDefaultColumn

            ' Must run after MyBase.New, because GetValidDetailTypes reads Me.ID, which comes from
            ' the base.
            GetValidDetailTypes()
        End Sub

        ''' <summary>
        ''' Rebuilds mstrValidDetailTypes from scratch by appending one code character per allowed
        ''' detail type for the current ID. Any ID not listed leaves the string empty.
        ''' </summary>
        Private Sub GetValidDetailTypes()

            mstrValidDetailTypes = String.Empty

            ' For example, ID "B" yields "B3" and ID "O" yields "O". The codes appear in the order
            ' they are appended.
            Select Case Me.ID
                Case "O" 'Adjust
                    mstrValidDetailTypes = mstrValidDetailTypes & "O" 'Adjust
                Case "G" 'General Document
                    mstrValidDetailTypes = mstrValidDetailTypes & "J" 'Alternate Payee
                ' "W" and "D" share one list. That list holds the same codes as "P" plus Q, Y, 1
                ' and 2.
                Case "W", "D" ' Wage or Deduction
                    mstrValidDetailTypes = mstrValidDetailTypes & "E" 'Expense
                    mstrValidDetailTypes = mstrValidDetailTypes & "I" 'Inventory
                    mstrValidDetailTypes = mstrValidDetailTypes & "C" 'Capital
                    mstrValidDetailTypes = mstrValidDetailTypes & "F" 'Fixed Asset
                    mstrValidDetailTypes = mstrValidDetailTypes & "N" 'Fuel
                    mstrValidDetailTypes = mstrValidDetailTypes & "L" 'Livestock
                    mstrValidDetailTypes = mstrValidDetailTypes & "A" 'Valuation
                    mstrValidDetailTypes = mstrValidDetailTypes & "K" 'Crops
                    mstrValidDetailTypes = mstrValidDetailTypes & "Q" 'Quota Value
                    mstrValidDetailTypes = mstrValidDetailTypes & "D" 'Direct Write Off
                    mstrValidDetailTypes = mstrValidDetailTypes & "S" 'Single Use Item
                    mstrValidDetailTypes = mstrValidDetailTypes & "H" 'Chemical
                    mstrValidDetailTypes = mstrValidDetailTypes & "Y" 'Repair/Maintenance
                    mstrValidDetailTypes = mstrValidDetailTypes & "M" 'Material
                    mstrValidDetailTypes = mstrValidDetailTypes & "W" 'Machinery Use
                    mstrValidDetailTypes = mstrValidDetailTypes & "1" 'Family Wage
                    mstrValidDetailTypes = mstrValidDetailTypes & "2" 'Personal Deduction

                Case "I" 'Initial Balance
                    mstrValidDetailTypes = mstrValidDetailTypes & "V" 'Initial
                Case "B" 'Bank Reconcile
                    mstrValidDetailTypes = mstrValidDetailTypes & "B" 'Bank Reconcile
                    mstrValidDetailTypes = mstrValidDetailTypes & "3" 'Bank Charge/Interest
                Case "P" 'Payroll
                    mstrValidDetailTypes = mstrValidDetailTypes & "E" 'Expense
                    mstrValidDetailTypes = mstrValidDetailTypes & "I" 'Inventory
                    mstrValidDetailTypes = mstrValidDetailTypes & "C" 'Capital
                    mstrValidDetailTypes = mstrValidDetailTypes & "F" 'Fixed Asset
                    mstrValidDetailTypes = mstrValidDetailTypes & "N" 'Fuel
                    mstrValidDetailTypes = mstrValidDetailTypes & "L" 'Livestock
                    mstrValidDetailTypes = mstrValidDetailTypes & "A" 'Valuation
                    mstrValidDetailTypes = mstrValidDetailTypes & "K" 'Crops
                    mstrValidDetailTypes = mstrValidDetailTypes & "D" 'Direct Write Off
                    mstrValidDetailTypes = mstrValidDetailTypes & "S" 'Single Use Item
                    mstrValidDetailTypes = mstrValidDetailTypes & "H" 'Chemical
                    mstrValidDetailTypes = mstrValidDetailTypes & "M" 'Material
                    mstrValidDetailTypes = mstrValidDetailTypes & "W" 'Machinery Use
                ' Receipts allow seven codes, in the order I, E, F, K, D, S, N.
                Case "R" 'Receipt
                    mstrValidDetailTypes = mstrValidDetailTypes & "I" 'Inventory
                    mstrValidDetailTypes = mstrValidDetailTypes & "E" 'Expense
                    mstrValidDetailTypes = mstrValidDetailTypes & "F" 'Fixed Asset
                    mstrValidDetailTypes = mstrValidDetailTypes & "K" 'Crops
                    mstrValidDetailTypes = mstrValidDetailTypes & "D" 'Direct Write Off
                    mstrValidDetailTypes = mstrValidDetailTypes & "S" 'Single Use Item
                    mstrValidDetailTypes = mstrValidDetailTypes & "N" 'Fuel
                ' Expenses allow eight codes, ending with Inventory.
                Case "E" 'Expense
                    mstrValidDetailTypes = mstrValidDetailTypes & "E" 'Expense
                    mstrValidDetailTypes = mstrValidDetailTypes & "A" 'Valuation
                    mstrValidDetailTypes = mstrValidDetailTypes & "K" 'Crops
                    mstrValidDetailTypes = mstrValidDetailTypes & "D" 'Direct Write Off
                    mstrValidDetailTypes = mstrValidDetailTypes & "S" 'Single Use Item
                    mstrValidDetailTypes = mstrValidDetailTypes & "M" 'Material
                    mstrValidDetailTypes = mstrValidDetailTypes & "W" 'Machinery Use
                    mstrValidDetailTypes = mstrValidDetailTypes & "I" 'Inventory

            End Select

        End Sub
    End Class
#End Region

End Namespace
