''' <summary>
''' Gathers the header, contact and total values for one summary as settable properties, so a caller
''' can fill it once and read every value back from one place. Every property but one stores and
''' returns its value unchanged; Authorization's setter removes hyphens before storing. No property
''' is computed from another, so counts, address lines and account-number parts must each be set and
''' kept consistent by the caller. Unset String properties read as Nothing, and Integer and Decimal
''' ones read as 0.
''' </summary>
Friend Class clsLinqRL1Summary

#Region " Variable Declarations "

    ''' <summary>
    ''' The date is held as text and never parsed here, so its format is whatever the caller wrote,
    ''' and nothing relates it to Year.
    ''' </summary>
    Private _RL1Date As String
    ''' <summary>
    ''' The three counts are independent, and nothing makes NumberRL1Slips equal NumberRL1SlipsPaper
    ''' plus NumberRL1SlipsOnLine. With 3 paper and 2 online, the caller must set 5 here itself and
    ''' must update it whenever either part changes.
    ''' </summary>
    Private _NumberRL1Slips As Integer
    Private _NumberRL1SlipsPaper As Integer
    Private _NumberRL1SlipsOnLine As Integer
    ''' <summary>
    ''' TransmitterNo, QuebecEnterpriseNumber and PayrollAccountNumber are Strings, so leading zeros
    ''' and any dashes or spaces are kept exactly as given. Only Authorization strips hyphens.
    ''' </summary>
    Private _TransmitterNo As String
    Private _Name As String
    ''' <summary>
    ''' Address and Address1 to Address3 are four separate values with no joining or splitting
    ''' between them. Filling the single Address does not fill the numbered lines, and filling the
    ''' numbered lines does not fill Address.
    ''' </summary>
    Private _Address As String
    Private _Address1 As String
    Private _Address2 As String
    Private _Address3 As String
    Private _PostalCode As String
    Private _QuebecEnterpriseNumber As String
    ''' <summary>
    ''' The account number is kept in two String parts with no length check, so the caller does the
    ''' split. For a 14-character value, its first 10 characters go here and its last 4 go in
    ''' AccountNumberLast4. Strings also keep any leading zeros that a numeric type would drop.
    ''' </summary>
    Private _AccountNumberFirst10 As String
    Private _AccountNumberLast4 As String
    ''' <summary>
    ''' Year defaults to 0 when never set and is kept separate from the text in RL1Date.
    ''' </summary>
    Private _Year As Integer
    Private _PayrollAccountNumber As String
    ''' <summary>
    ''' Each box amount is a Decimal that starts at 0, so an unset box reads as zero and cannot be
    ''' told apart from one explicitly set to zero.
    ''' </summary>
    Private _Box21 As Decimal
    Private _Box22 As Decimal
    Private _Box23 As Decimal
    Private _Box24 As Decimal
    Private _Box25 As Decimal
    Private _Box28 As Decimal
    Private _Box29 As Decimal
    Private _Box30 As Decimal
    Private _Box35 As Decimal
    Private _Box37 As Decimal
    Private _Box38 As Decimal
    Private _Box44 As Decimal
    Private _Box45 As Decimal
    Private _Box46 As Decimal
    Private _Box47 As Decimal
    Private _Box48 As Decimal
    ''' <summary>
    ''' Box 50 appears as two parts of different types: Box50_1 holds a Decimal amount while Box50_3
    ''' holds text. The two are set separately, and nothing ties one to the other.
    ''' </summary>
    Private _Box50_1 As Decimal
    Private _Box50_3 As String
    Private _Box51 As Decimal
    Private _Box53 As Decimal
    Private _Box54 As Decimal
    Private _Box55 As Decimal
    Private _Box56 As Decimal
    Private _Box57 As Decimal
    Private _Box61 As Decimal
    Private _Box63 As Decimal
    Private _Box65 As Decimal
    Private _Box80 As Decimal
    Private _Box81 As Decimal
    Private _Box82 As Decimal
    Private _Box95 As Decimal
    ''' <summary>
    ''' Contact fields start as Nothing, so code that formats them must allow for a missing value
    ''' rather than assume an empty string.
    ''' </summary>
    Private _ContactName As String
    ''' <summary>
    ''' The telephone number is split into area code, number and extension as Strings, which keeps
    ''' leading zeros and allows an empty extension. None of the three is validated or joined here.
    ''' </summary>
    Private _ContactAreaCode As String
    Private _ContactTelephoneNumber As String
    Private _ContactExtensionNumber As String
    ''' <summary>
    ''' PaymentCode and OCR are free text stored as given, with no format or length check.
    ''' </summary>
    Private _PaymentCode As String
    Private _OCR As String
    ''' <summary>
    ''' Unlike the other fields, this one is written only through the Authorization setter, which
    ''' stores it with hyphens removed.
    ''' </summary>
    Private mstrAuthorization As String

#End Region

    Public Property RL1Date() As String
        Get
            Return Me._RL1Date
        End Get
        Set(ByVal value As String)
            Me._RL1Date = value
        End Set
    End Property

    ''' <summary>
    ''' Integer counts default to 0 and accept negative values, since no setter here checks a range.
    ''' </summary>
    Public Property NumberRL1Slips() As Integer
        Get
            Return Me._NumberRL1Slips
        End Get
        Set(ByVal value As Integer)
            Me._NumberRL1Slips = value
        End Set
    End Property

    Public Property NumberRL1SlipsPaper() As Integer
        Get
            Return Me._NumberRL1SlipsPaper
        End Get
        Set(ByVal value As Integer)
            Me._NumberRL1SlipsPaper = value
        End Set
    End Property

    Public Property NumberRL1SlipsOnLine() As Integer
        Get
            Return Me._NumberRL1SlipsOnLine
        End Get
        Set(ByVal value As Integer)
            Me._NumberRL1SlipsOnLine = value
        End Set
    End Property

    Public Property TransmitterNo() As String
        Get
            Return Me._TransmitterNo
        End Get
        Set(ByVal value As String)
            Me._TransmitterNo = value
        End Set
    End Property

    ''' <summary>
    ''' Name is the summary's own field and is unrelated to ContactName, which is stored
    ''' independently.
    ''' </summary>
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            Me._Name = value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set(ByVal value As String)
            Me._Address = value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return Me._Address1
        End Get
        Set(ByVal value As String)
            Me._Address1 = value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return Me._Address2
        End Get
        Set(ByVal value As String)
            Me._Address2 = value
        End Set
    End Property

    Public Property Address3() As String
        Get
            Return Me._Address3
        End Get
        Set(ByVal value As String)
            Me._Address3 = value
        End Set
    End Property

    Public Property PostalCode() As String
        Get
            Return Me._PostalCode
        End Get
        Set(ByVal value As String)
            Me._PostalCode = value
        End Set
    End Property

    Public Property QuebecEnterpriseNumber() As String
        Get
            Return Me._QuebecEnterpriseNumber
        End Get
        Set(ByVal value As String)
            Me._QuebecEnterpriseNumber = value
        End Set
    End Property

    Public Property AccountNumberFirst10() As String
        Get
            Return Me._AccountNumberFirst10
        End Get
        Set(ByVal value As String)
            Me._AccountNumberFirst10 = value
        End Set
    End Property

    Public Property AccountNumberLast4() As String
        Get
            Return Me._AccountNumberLast4
        End Get
        Set(ByVal value As String)
            Me._AccountNumberLast4 = value
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Return Me._Year
        End Get
        Set(ByVal value As Integer)
            Me._Year = value
        End Set
    End Property

    Public Property PayrollAccountNumber() As String
        Get
            Return Me._PayrollAccountNumber
        End Get
        Set(ByVal value As String)
            Me._PayrollAccountNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Box properties are plain pass-throughs: setting Box21 to 1234.56 stores exactly 1234.56 with
    ''' no rounding, and no total elsewhere in the class is refreshed.
    ''' </summary>
    Public Property Box21() As Decimal
        Get
            Return Me._Box21
        End Get
        Set(ByVal value As Decimal)
            Me._Box21 = value
        End Set
    End Property

    Public Property Box22() As Decimal
        Get
            Return Me._Box22
        End Get
        Set(ByVal value As Decimal)
            Me._Box22 = value
        End Set
    End Property

    Public Property Box23() As Decimal
        Get
            Return Me._Box23
        End Get
        Set(ByVal value As Decimal)
            Me._Box23 = value
        End Set
    End Property

    Public Property Box24() As Decimal
        Get
            Return Me._Box24
        End Get
        Set(ByVal value As Decimal)
            Me._Box24 = value
        End Set
    End Property

    Public Property Box25() As Decimal
        Get
            Return Me._Box25
        End Get
        Set(ByVal value As Decimal)
            Me._Box25 = value
        End Set
    End Property

    Public Property Box28() As Decimal
        Get
            Return Me._Box28
        End Get
        Set(ByVal value As Decimal)
            Me._Box28 = value
        End Set
    End Property

    Public Property Box29() As Decimal
        Get
            Return Me._Box29
        End Get
        Set(ByVal value As Decimal)
            Me._Box29 = value
        End Set
    End Property

    Public Property Box30() As Decimal
        Get
            Return Me._Box30
        End Get
        Set(ByVal value As Decimal)
            Me._Box30 = value
        End Set
    End Property

    Public Property Box35() As Decimal
        Get
            Return Me._Box35
        End Get
        Set(ByVal value As Decimal)
            Me._Box35 = value
        End Set
    End Property

    Public Property Box37() As Decimal
        Get
            Return Me._Box37
        End Get
        Set(ByVal value As Decimal)
            Me._Box37 = value
        End Set
    End Property

    Public Property Box38() As Decimal
        Get
            Return Me._Box38
        End Get
        Set(ByVal value As Decimal)
            Me._Box38 = value
        End Set
    End Property

    Public Property Box44() As Decimal
        Get
            Return Me._Box44
        End Get
        Set(ByVal value As Decimal)
            Me._Box44 = value
        End Set
    End Property

    Public Property Box45() As Decimal
        Get
            Return Me._Box45
        End Get
        Set(ByVal value As Decimal)
            Me._Box45 = value
        End Set
    End Property

    Public Property Box46() As Decimal
        Get
            Return Me._Box46
        End Get
        Set(ByVal value As Decimal)
            Me._Box46 = value
        End Set
    End Property

    Public Property Box47() As Decimal
        Get
            Return Me._Box47
        End Get
        Set(ByVal value As Decimal)
            Me._Box47 = value
        End Set
    End Property

    Public Property Box48() As Decimal
        Get
            Return Me._Box48
        End Get
        Set(ByVal value As Decimal)
            Me._Box48 = value
        End Set
    End Property

    Public Property Box50_1() As Decimal
        Get
            Return Me._Box50_1
        End Get
        Set(ByVal value As Decimal)
            Me._Box50_1 = value
        End Set
    End Property

    ''' <summary>
    ''' Box50_3 is the one box property typed String, so it reads as Nothing until set, rather than
    ''' 0 like the Decimal boxes.
    ''' </summary>
    Public Property Box50_3() As String
        Get
            Return Me._Box50_3
        End Get
        Set(ByVal value As String)
            Me._Box50_3 = value
        End Set
    End Property

    Public Property Box51() As Decimal
        Get
            Return Me._Box51
        End Get
        Set(ByVal value As Decimal)
            Me._Box51 = value
        End Set
    End Property

    Public Property Box53() As Decimal
        Get
            Return Me._Box53
        End Get
        Set(ByVal value As Decimal)
            Me._Box53 = value
        End Set
    End Property

    Public Property Box54() As Decimal
        Get
            Return Me._Box54
        End Get
        Set(ByVal value As Decimal)
            Me._Box54 = value
        End Set
    End Property

    Public Property Box55() As Decimal
        Get
            Return Me._Box55
        End Get
        Set(ByVal value As Decimal)
            Me._Box55 = value
        End Set
    End Property

    Public Property Box56() As Decimal
        Get
            Return Me._Box56
        End Get
        Set(ByVal value As Decimal)
            Me._Box56 = value
        End Set
    End Property

    Public Property Box57() As Decimal
        Get
            Return Me._Box57
        End Get
        Set(ByVal value As Decimal)
            Me._Box57 = value
        End Set
    End Property

    Public Property Box61() As Decimal
        Get
            Return Me._Box61
        End Get
        Set(ByVal value As Decimal)
            Me._Box61 = value
        End Set
    End Property

    Public Property Box63() As Decimal
        Get
            Return Me._Box63
        End Get
        Set(ByVal value As Decimal)
            Me._Box63 = value
        End Set
    End Property

    Public Property Box65() As Decimal
        Get
            Return Me._Box65
        End Get
        Set(ByVal value As Decimal)
            Me._Box65 = value
        End Set
    End Property

    Public Property Box80() As Decimal
        Get
            Return Me._Box80
        End Get
        Set(ByVal value As Decimal)
            Me._Box80 = value
        End Set
    End Property

    Public Property Box81() As Decimal
        Get
            Return Me._Box81
        End Get
        Set(ByVal value As Decimal)
            Me._Box81 = value
        End Set
    End Property

    Public Property Box82() As Decimal
        Get
            Return Me._Box82
        End Get
        Set(ByVal value As Decimal)
            Me._Box82 = value
        End Set
    End Property

    Public Property Box95() As Decimal
        Get
            Return Me._Box95
        End Get
        Set(ByVal value As Decimal)
            Me._Box95 = value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set(ByVal value As String)
            Me._ContactName = value
        End Set
    End Property

    Public Property ContactAreaCode() As String
        Get
            Return Me._ContactAreaCode
        End Get
        Set(ByVal value As String)
            Me._ContactAreaCode = value
        End Set
    End Property

    Public Property ContactTelephoneNumber() As String
        Get
            Return Me._ContactTelephoneNumber
        End Get
        Set(ByVal value As String)
            Me._ContactTelephoneNumber = value
        End Set
    End Property

    Public Property ContactExtensionNumber() As String
        Get
            Return Me._ContactExtensionNumber
        End Get
        Set(ByVal value As String)
            Me._ContactExtensionNumber = value
        End Set
    End Property

    Public Property PaymentCode() As String
        Get
            Return Me._PaymentCode
        End Get
        Set(ByVal value As String)
            Me._PaymentCode = value
        End Set
    End Property

    Public Property OCR() As String
        Get
            Return _OCR
        End Get
        Set(value As String)
            _OCR = value
        End Set
    End Property

    ''' <summary>
    ''' Reading Authorization returns the hyphen-free form rather than what was passed in, so a
    ''' value set as "12-34-56" reads back as "123456".
    ''' </summary>
    Public Property Authorization() As String
        Get
            Return Me.mstrAuthorization
        End Get
        Set(value As String)
            ' String.Replace removes every hyphen, not just the first, while spaces and other
            ' separators stay. Because Replace is called on the value itself, assigning Nothing
            ' raises a NullReferenceException instead of storing Nothing.
            Me.mstrAuthorization = value.Replace("-", "")
        End Set
    End Property

End Class
