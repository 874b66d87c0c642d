' Builds an accounts model from the business settings, fiscal years and account balances,
' serializes it to XML and posts it to the Eagle upload path; it also sends an email to the
' service's check-name path. Both public entry points get a request from GetWebRequest and pass it
' to GetWebResponse. GetWebResponse reads the body, parses a JSON reply and turns its errorCode
' into an EagleResponse through SetError. Failures inside GetWebResponse go to glbError.SetError
' and still return an EagleResponse whose Success is False, so callers test Success instead of
' catching. Export must finish writing the request body, which is where GetModel runs, before
' GetWebResponse asks for the reply.
Imports System.Net

Friend Class utlExportEagle

#Region " Constants "

    ''' <summary>
    ''' Both addresses share the prefix that GetWebRequest may replace with the EAGLE_SERVICE_URL
    ''' value. The check-name path ends in a slash because ValidateUser appends the email directly
    ''' after it.
    ''' </summary>
    Const mcstrUrlCheckName As String = "https://app.backswath.com/eagle/services/agexpert/subscription/checkname/"
    Const mcstrUrlUpload As String = "https://app.backswath.com/eagle/services/agexpert/upload"

#End Region

#Region " EagleResponse "

    ''' <summary>
    ''' Result of one call to the service. Success starts False and only SetError(0) makes it True.
    ''' ErrorMessage is filled only for codes 1 and 2. RawData and Url are set by GetWebResponse. A
    ''' response that never reached SetError, for example after a network error, reports Success
    ''' False with an empty ErrorMessage.
    ''' </summary>
    Public Class EagleResponse

#Region " Members "

        Private mblnSuccess As Boolean = False
        Private mstrErrorMessage As String = String.Empty
        ''' <summary>
        ''' Holds the reply body exactly as read. SetError hands it to EagleException for unknown
        ''' codes, so GetWebResponse sets it before calling SetError.
        ''' </summary>
        Private mstrRawData As String = String.Empty
        ''' <summary>
        ''' Stays empty unless a JSON reply carries a url key.
        ''' </summary>
        Private mstrUrl As String = String.Empty

#End Region

#Region " Properties "

        Public ReadOnly Property Success() As Boolean
            Get
                Return mblnSuccess
            End Get
        End Property

        Public ReadOnly Property ErrorMessage() As String
            Get
                Return mstrErrorMessage
            End Get
        End Property

        Public Property RawData() As String
            Get
                Return mstrRawData
            End Get
            Set(value As String)
                mstrRawData = value
            End Set
        End Property

        Public Property Url() As String
            Get
                Return mstrUrl
            End Get
            Set(value As String)
                mstrUrl = value
            End Set
        End Property

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Maps the errorCode of a JSON reply onto this response. Code 0 marks success and clears
        ''' the message. Codes 1 and 2 load a message through utlMsg.GetString and leave Success
        ''' False. Any other code throws EagleException carrying RawData. For example, errorCode 7
        ''' throws here, GetWebResponse catches it, and the caller gets Success False with an empty
        ''' ErrorMessage.
        ''' </summary>
        Public Sub SetError(ByVal intErrorCode As Integer)

            Select Case intErrorCode
                Case 0
                    mblnSuccess = True
                    mstrErrorMessage = String.Empty
                Case 1
                    mstrErrorMessage = utlMsg.GetString(2140344794, "", "", "")
                Case 2
                    mstrErrorMessage = utlMsg.GetString(-436392971, "", "", "")
                Case Else
                    ' The throw leaves SetError before Success or ErrorMessage change, so both
                    ' keep the values they had.
                    Throw New EagleException(mstrRawData)
            End Select

        End Sub

#End Region

    End Class

#End Region

#Region " EagleException "

    ''' <summary>
    ''' Raised for a reply the code cannot map: a content type other than JSON, or an errorCode
    ''' outside 0 to 2. The message text comes from utlMsg.GetString. The raw reply body is kept in
    ''' the Source property, so it reaches glbError.SetError with the exception rather than inside
    ''' the message.
    ''' </summary>
    Public Class EagleException : Inherits ApplicationException

#Region " Constructor "

        Public Sub New(ByVal strRawData As String)
            MyBase.New(utlMsg.GetString(-321454499, "", "", ""))
            Me.Source = strRawData
        End Sub

#End Region

    End Class

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Creates a request for a full service URL with fixed Accept, User-Agent, Accept-Encoding and
    ''' Accept-Language headers. The caller sets the method and any body. Left as it is, the request
    ''' is a GET, which is how ValidateUser uses it.
    ''' </summary>
    Private Shared Function GetWebRequest(ByVal strURL As String) As HttpWebRequest

        Dim objReq As HttpWebRequest

        ' The setting EAGLE_SERVICE_URL, when set, stands for the service's address ahead of both paths.
        If Environment.GetEnvironmentVariable("EAGLE_SERVICE_URL") IsNot Nothing Then strURL = strURL.Replace("https://app.backswath.com/eagle/services/agexpert", Environment.GetEnvironmentVariable("EAGLE_SERVICE_URL"))
        ' The CType needs an http or https address, because WebRequest.Create returns other
        ' request types for other schemes and the cast would then throw.
        objReq = CType(WebRequest.Create(strURL), HttpWebRequest)
        objReq.Accept = "text/html, application/xhtml+xml, */*"
        objReq.UserAgent = "Mozilla/5.0 (Windows NT 6.1; WOW64; Trident/7.0; EIE10;ENCAWOL; rv:11.0) like Gecko"
        ' Asking for gzip or deflate is paired with AutomaticDecompression on the next line, so
        ' the stream GetWebResponse reads is already decompressed. Without that setting,
        ' compressed bytes would end up in RawData.
        objReq.Headers.Add(HttpRequestHeader.AcceptEncoding, "gzip, deflate")
        objReq.AutomaticDecompression = DecompressionMethods.GZip Or DecompressionMethods.Deflate
        objReq.Headers.Add(HttpRequestHeader.AcceptLanguage, "en-US")

        Return objReq

    End Function

    ''' <summary>
    ''' Sends the request, reads the whole body into RawData and, for a JSON reply, sets the result
    ''' through SetError and the optional url key. Any exception on this path goes to
    ''' glbError.SetError, and the partly filled response is still returned. Such exceptions include
    ''' a WebException for a failed connection or a non-success HTTP status, a missing errorCode
    ''' key, a top-level JSON value that is not an object, or an EagleException.
    ''' </summary>
    Private Shared Function GetWebResponse(ByVal objReq As HttpWebRequest) As EagleResponse

        Dim wrsp As WebResponse
        Dim objResponse As New EagleResponse

        Try
            ' For an HTTP error status such as 500, GetResponse throws here, so RawData stays
            ' empty and the returned response has Success False.
            wrsp = objReq.GetResponse()
            Using reader As New IO.StreamReader(wrsp.GetResponseStream())
                objResponse.RawData = reader.ReadToEnd()
            End Using

            ' Only a Content-Type of application/json is parsed, with any parameters such as
            ' charset ignored. Any other value goes to the EagleException path with the body
            ' attached.
            If wrsp.ContentType.Split(";"c)(0).Trim().Equals("application/json", StringComparison.OrdinalIgnoreCase) Then
                Dim jss As New Web.Script.Serialization.JavaScriptSerializer()
                Dim objEagle As Dictionary(Of String, Object)
                ' DeserializeObject gives a Dictionary(Of String, Object) for a JSON object. A
                ' JSON array or a plain value makes this CType throw, and the Catch below handles
                ' it.
                objEagle = CType(jss.DeserializeObject(objResponse.RawData), Dictionary(Of String, Object))
                ' CInt accepts the errorCode as a number or as a numeric string and rounds
                ' fractions, so 1.5 becomes 2. For example, {"errorCode":0} gives Success True
                ' with an empty Url.
                objResponse.SetError(CInt(objEagle.Item("errorCode")))
                ' SetError has already run when url is read. A reply without a url key keeps an
                ' empty Url.
                If objEagle.ContainsKey("url") Then objResponse.Url = CStr(objEagle.Item("url"))
            Else
                ' The body read above travels in the exception's Source, and the Catch below
                ' passes the exception on to glbError.SetError.
                Throw New EagleException(objResponse.RawData)
            End If

        Catch ex As Exception
            ' Catching every exception keeps try blocks out of the callers. The response returned
            ' below carries whatever was set before the failure, for example RawData with Success
            ' still False.
            glbError.SetError(ex, -1, "", "", "")
        End Try

        Return objResponse

    End Function

    ''' <summary>
    ''' Builds the export model: a fixed version value, the business details, and one FiscalYear for
    ''' each entry from mgrGXFiscalYears.GetFiscalYears. Each year holds five category arrays filled
    ''' from that year's balances in account-number order. ClassCode H, T, D and P rows become
    ''' header, total, detail and primary entries. Any other class code makes a subaccount of the
    ''' latest primary in the same category. Detail and primary rows whose TypeCode the category
    ''' does not list are left out.
    ''' </summary>
    Private Shared Function GetModel() As VellaRia.AnalystAccounts

        Dim objModel As New VellaRia.AnalystAccounts
        Dim clsBusinessInfo As clsGXBusinessInformation

        'File Version
        objModel.Version = New VellaRia.Version With {.Database = 202603}

        'Business Info
        objModel.BusinessInfo = New VellaRia.BusinessInfo
        ' Settings is read once, and its values are copied into BusinessInfo. The reference is
        ' cleared after the With block.
        clsBusinessInfo = mgrGXBusinessInformation.Settings()
        With objModel.BusinessInfo
            .Company = clsBusinessInfo.CompanyName
            .FirstName = clsBusinessInfo.FirstName
            .LastName = clsBusinessInfo.LastName
            .Address1 = clsBusinessInfo.Address1
            .Address2 = clsBusinessInfo.Address2
            .City = clsBusinessInfo.City
            ' Enum.Parse matches Province against the ProvinceEnum member names case-sensitively
            ' and also accepts a numeric string. An empty or unknown value throws, and the
            ' exception leaves GetModel.
            .Province = CType([Enum].Parse(GetType(VellaRia.ProvinceEnum), clsBusinessInfo.Province), VellaRia.ProvinceEnum)
            .PostalCode = clsBusinessInfo.PostalCode
            .Email = clsBusinessInfo.EMail
            ' Only "C" and "P" are mapped explicitly. Any other value, including an empty one, is
            ' exported as a sole proprietor.
            Select Case clsBusinessInfo.TypeOfBusiness
                Case "C" _
                    : .Type = VellaRia.BusinessTypeEnum.Corporation
                Case "P" _
                    : .Type = VellaRia.BusinessTypeEnum.Partner
                Case Else _
                    : .Type = VellaRia.BusinessTypeEnum.SoleProprietor
            End Select
        End With
        clsBusinessInfo = Nothing

        'Fiscal Years
        objModel.FiscalYears = Enumerable.Empty(Of VellaRia.FiscalYear).ToArray

        Dim clsFiscalYear As clsGXFiscalYears
        'Traverse fiscal year objects
        For Each clsFiscalYear In mgrGXFiscalYears.GetFiscalYears()
            Dim objFiscalYear As New VellaRia.FiscalYear
            Dim clsAccountBalance As clsGXAccountBalance
            Dim objAssetHeader As VellaRia.AssetHeader
            Dim objAssetDetail As VellaRia.AssetDetail
            Dim objAssetTotal As VellaRia.AssetTotal
            ' The primary holders start as Nothing for every fiscal year. The subaccount branches
            ' skip rows until a primary of the same category has been seen in that year, so a
            ' subaccount never attaches to a primary from an earlier year.
            Dim objHeaderAsset As VellaRia.AssetPrimary = Nothing
            Dim objLiabilityHeader As VellaRia.LiabilityHeader
            Dim objLiabilityDetail As VellaRia.LiabilityDetail
            Dim objLiabilityTotal As VellaRia.LiabilityTotal
            Dim objHeaderLiability As VellaRia.LiabilityPrimary = Nothing
            Dim objEquityHeader As VellaRia.EquityHeader
            Dim objEquityDetail As VellaRia.EquityDetail
            Dim objEquityTotal As VellaRia.EquityTotal
            Dim objHeaderEquity As VellaRia.EquityPrimary = Nothing
            Dim objIncomeHeader As VellaRia.IncomeHeader
            Dim objIncomeDetail As VellaRia.IncomeDetail
            Dim objIncomeTotal As VellaRia.IncomeTotal
            Dim objHeaderIncome As VellaRia.IncomePrimary = Nothing
            Dim objExpenseHeader As VellaRia.ExpenseHeader
            Dim objExpenseDetail As VellaRia.ExpenseDetail
            Dim objExpenseTotal As VellaRia.ExpenseTotal
            Dim objHeaderExpense As VellaRia.ExpensePrimary = Nothing

            objFiscalYear.BeginDate = clsFiscalYear.FiscalYearBegin
            objFiscalYear.EndDate = clsFiscalYear.FiscalYearEnd

            'Start with empty arrays, to handle empty file.
            objFiscalYear.AssetAccounts = Enumerable.Empty(Of VellaRia.AssetBase).ToArray
            objFiscalYear.LiabilityAccounts = Enumerable.Empty(Of VellaRia.LiabilityBase).ToArray
            objFiscalYear.EquityAccounts = Enumerable.Empty(Of VellaRia.EquityBase).ToArray
            objFiscalYear.IncomeAccounts = Enumerable.Empty(Of VellaRia.IncomeBase).ToArray
            objFiscalYear.ExpenseAccounts = Enumerable.Empty(Of VellaRia.ExpenseBase).ToArray

            ' This sort decides which primary owns each subaccount: a sub row attaches to the last
            ' primary of its category that came before it in this order. For example, rows sorted
            ' as primary A, sub x, sub y, primary B put x and y into A's SubAccounts.
            For Each clsAccountBalance In mgrGXBalances.GetAccountBalances(clsFiscalYear).Values.OrderBy(Function(X) X.AccountNumber)

                ' Each branch below either sets objAccount or moves to the next row with Continue
                ' For, so the Name and Balance assignment after the Select always has an object to
                ' fill.
                Dim objAccount As VellaRia.Account = Nothing

                'Handle each account category differently.
                Select Case clsAccountBalance.AccountCategory
                    '========================================================
                    Case mgrGXStatic.genmAccountCategory.Assets
                        '========================================================
                        Select Case clsAccountBalance.ClassCode

                            Case "H"
                                objAssetHeader = New VellaRia.AssetHeader With {.Number = clsAccountBalance.AccountNumberBase}
                                ' Each append grows the array by one and writes the new last slot.
                                ' With two asset rows already stored, Resize makes Length 3 and
                                ' the row goes to index 2. The array is copied on every append.
                                Array.Resize(objFiscalYear.AssetAccounts, objFiscalYear.AssetAccounts.Length + 1)
                                objFiscalYear.AssetAccounts(objFiscalYear.AssetAccounts.Length - 1) = objAssetHeader
                                objAccount = objAssetHeader

                            Case "T"
                                objAssetTotal = New VellaRia.AssetTotal With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.AssetAccounts, objFiscalYear.AssetAccounts.Length + 1)
                                objFiscalYear.AssetAccounts(objFiscalYear.AssetAccounts.Length - 1) = objAssetTotal
                                objAccount = objAssetTotal

                            ' An asset detail row is kept only for type codes A, B, C and V, and a
                            ' V row also carries the inventory quantity and label. Any other code
                            ' skips the row before anything is appended.
                            Case "D"
                                objAssetDetail = New VellaRia.AssetDetail With {.Number = clsAccountBalance.AccountNumberBase}
                                'Deal with the inherited child object
                                Select Case clsAccountBalance.TypeCode
                                    Case "A"
                                        objAssetDetail.Item = New VellaRia.Asset
                                    Case "B"
                                        objAssetDetail.Item = New VellaRia.BankAccount
                                    Case "C"
                                        objAssetDetail.Item = New VellaRia.CapitalAsset
                                    Case "V"
                                        objAssetDetail.Item = New VellaRia.Inventory With {.QtyBalance = clsAccountBalance.Quantity, .QtyLabel = clsAccountBalance.QuantityLabel}
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                Array.Resize(objFiscalYear.AssetAccounts, objFiscalYear.AssetAccounts.Length + 1)
                                objFiscalYear.AssetAccounts(objFiscalYear.AssetAccounts.Length - 1) = objAssetDetail
                                objAccount = objAssetDetail

                            Case "P"
                                ' A primary uses the same four asset type codes as a detail row
                                ' and gets its own SubAccounts array, which the sub branch below
                                ' grows.
                                objHeaderAsset = New VellaRia.AssetPrimary With {.Number = clsAccountBalance.AccountNumberBase}
                                Select Case clsAccountBalance.TypeCode
                                    Case "A"
                                        objHeaderAsset.Item = New VellaRia.Asset
                                    Case "B"
                                        objHeaderAsset.Item = New VellaRia.BankAccount
                                    Case "C"
                                        objHeaderAsset.Item = New VellaRia.CapitalAsset
                                    Case "V"
                                        objHeaderAsset.Item = New VellaRia.Inventory With {.QtyBalance = clsAccountBalance.Quantity, .QtyLabel = clsAccountBalance.QuantityLabel}
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                ' Must exist before any sub row arrives, because the sub branch
                                ' reads SubAccounts.Length.
                                objHeaderAsset.SubAccounts = Enumerable.Empty(Of VellaRia.SubAccount).ToArray
                                Array.Resize(objFiscalYear.AssetAccounts, objFiscalYear.AssetAccounts.Length + 1)
                                objFiscalYear.AssetAccounts(objFiscalYear.AssetAccounts.Length - 1) = objHeaderAsset
                                objAccount = objHeaderAsset

                            ' Any ClassCode other than H, T, D or P is treated as a subaccount of
                            ' the current asset primary. If no asset primary has been seen yet
                            ' this fiscal year, the row is dropped.
                            Case Else
                                If objHeaderAsset Is Nothing Then
                                    Continue For
                                End If
                                Dim objSubAsset As VellaRia.SubAccount
                                ' Only asset subaccounts carry inventory data. TypeCode V becomes
                                ' a SubAccountInventory with quantity and label, and any other
                                ' code becomes a plain SubAccount.
                                If clsAccountBalance.TypeCode = "V" Then
                                    objSubAsset = New VellaRia.SubAccountInventory With {.Inventory = New VellaRia.Inventory With {.QtyBalance = clsAccountBalance.Quantity, .QtyLabel = clsAccountBalance.QuantityLabel}}
                                Else
                                    objSubAsset = New VellaRia.SubAccount
                                End If
                                ' Subaccounts are numbered from AccountNumberSub, while every
                                ' other row type uses AccountNumberBase.
                                objSubAsset.SubNumber = clsAccountBalance.AccountNumberSub
                                Array.Resize(objHeaderAsset.SubAccounts, objHeaderAsset.SubAccounts.Length + 1)
                                objHeaderAsset.SubAccounts(objHeaderAsset.SubAccounts.Length - 1) = objSubAsset
                                objAccount = objSubAsset
                        End Select
                        '========================================================
                    Case mgrGXStatic.genmAccountCategory.Liabilities
                        '========================================================
                        Select Case clsAccountBalance.ClassCode

                            Case "H"
                                objLiabilityHeader = New VellaRia.LiabilityHeader With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.LiabilityAccounts, objFiscalYear.LiabilityAccounts.Length + 1)
                                objFiscalYear.LiabilityAccounts(objFiscalYear.LiabilityAccounts.Length - 1) = objLiabilityHeader
                                objAccount = objLiabilityHeader

                            Case "T"
                                objLiabilityTotal = New VellaRia.LiabilityTotal With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.LiabilityAccounts, objFiscalYear.LiabilityAccounts.Length + 1)
                                objFiscalYear.LiabilityAccounts(objFiscalYear.LiabilityAccounts.Length - 1) = objLiabilityTotal
                                objAccount = objLiabilityTotal

                            Case "D"
                                objLiabilityDetail = New VellaRia.LiabilityDetail With {.Number = clsAccountBalance.AccountNumberBase}
                                'Deal with the inherited child object
                                Select Case clsAccountBalance.TypeCode
                                    Case "R"
                                        objLiabilityDetail.Item = New VellaRia.CreditCard
                                    Case "L"
                                        objLiabilityDetail.Item = New VellaRia.Liability
                                    Case "N"
                                        objLiabilityDetail.Item = New VellaRia.Loan
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                Array.Resize(objFiscalYear.LiabilityAccounts, objFiscalYear.LiabilityAccounts.Length + 1)
                                objFiscalYear.LiabilityAccounts(objFiscalYear.LiabilityAccounts.Length - 1) = objLiabilityDetail
                                objAccount = objLiabilityDetail

                            Case "P"
                                objHeaderLiability = New VellaRia.LiabilityPrimary With {.Number = clsAccountBalance.AccountNumberBase}
                                ' The same three liability codes apply to primaries; an unlisted
                                ' code drops the row before it is appended.
                                Select Case clsAccountBalance.TypeCode
                                    Case "R"
                                        objHeaderLiability.Item = New VellaRia.CreditCard
                                    Case "L"
                                        objHeaderLiability.Item = New VellaRia.Liability
                                    Case "N"
                                        objHeaderLiability.Item = New VellaRia.Loan
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                objHeaderLiability.SubAccounts = Enumerable.Empty(Of VellaRia.SubAccount).ToArray
                                Array.Resize(objFiscalYear.LiabilityAccounts, objFiscalYear.LiabilityAccounts.Length + 1)
                                objFiscalYear.LiabilityAccounts(objFiscalYear.LiabilityAccounts.Length - 1) = objHeaderLiability
                                objAccount = objHeaderLiability

                            ' Liability subaccounts are plain SubAccount entries with no item
                            ' data, attached to the current liability primary.
                            Case Else
                                If objHeaderLiability Is Nothing Then
                                    Continue For
                                End If
                                Dim objSubLiability As New VellaRia.SubAccount With {.SubNumber = clsAccountBalance.AccountNumberSub}
                                Array.Resize(objHeaderLiability.SubAccounts, objHeaderLiability.SubAccounts.Length + 1)
                                objHeaderLiability.SubAccounts(objHeaderLiability.SubAccounts.Length - 1) = objSubLiability
                                objAccount = objSubLiability
                        End Select
                        '========================================================
                    Case mgrGXStatic.genmAccountCategory.Equity
                        '========================================================
                        Select Case clsAccountBalance.ClassCode

                            Case "H"
                                objEquityHeader = New VellaRia.EquityHeader With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.EquityAccounts, objFiscalYear.EquityAccounts.Length + 1)
                                objFiscalYear.EquityAccounts(objFiscalYear.EquityAccounts.Length - 1) = objEquityHeader
                                objAccount = objEquityHeader

                            Case "T"
                                objEquityTotal = New VellaRia.EquityTotal With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.EquityAccounts, objFiscalYear.EquityAccounts.Length + 1)
                                objFiscalYear.EquityAccounts(objFiscalYear.EquityAccounts.Length - 1) = objEquityTotal
                                objAccount = objEquityTotal

                            Case "D"
                                objEquityDetail = New VellaRia.EquityDetail With {.Number = clsAccountBalance.AccountNumberBase}
                                'Deal with the inherited object
                                Select Case clsAccountBalance.TypeCode
                                    Case "Q"
                                        objEquityDetail.Item = New VellaRia.Equity
                                    Case "P"
                                        objEquityDetail.Item = New VellaRia.PersonalAdvance
                                    Case "D"
                                        objEquityDetail.Item = New VellaRia.PersonalDrawing
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                Array.Resize(objFiscalYear.EquityAccounts, objFiscalYear.EquityAccounts.Length + 1)
                                objFiscalYear.EquityAccounts(objFiscalYear.EquityAccounts.Length - 1) = objEquityDetail
                                objAccount = objEquityDetail

                            Case "P"
                                objHeaderEquity = New VellaRia.EquityPrimary With {.Number = clsAccountBalance.AccountNumberBase}
                                Select Case clsAccountBalance.TypeCode
                                    Case "Q"
                                        objHeaderEquity.Item = New VellaRia.Equity
                                    Case "P"
                                        objHeaderEquity.Item = New VellaRia.PersonalAdvance
                                    Case "D"
                                        objHeaderEquity.Item = New VellaRia.PersonalDrawing
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                objHeaderEquity.SubAccounts = Enumerable.Empty(Of VellaRia.SubAccount).ToArray
                                Array.Resize(objFiscalYear.EquityAccounts, objFiscalYear.EquityAccounts.Length + 1)
                                objFiscalYear.EquityAccounts(objFiscalYear.EquityAccounts.Length - 1) = objHeaderEquity
                                objAccount = objHeaderEquity

                            Case Else
                                ' Without an equity primary seen earlier in this year, an equity
                                ' subaccount row is dropped.
                                If objHeaderEquity Is Nothing Then
                                    Continue For
                                End If
                                Dim objSubEquity As New VellaRia.SubAccount With {.SubNumber = clsAccountBalance.AccountNumberSub}
                                Array.Resize(objHeaderEquity.SubAccounts, objHeaderEquity.SubAccounts.Length + 1)
                                objHeaderEquity.SubAccounts(objHeaderEquity.SubAccounts.Length - 1) = objSubEquity
                                objAccount = objSubEquity
                        End Select
                        '========================================================
                    Case mgrGXStatic.genmAccountCategory.Income
                        '========================================================
                        Select Case clsAccountBalance.ClassCode

                            Case "H"
                                objIncomeHeader = New VellaRia.IncomeHeader With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.IncomeAccounts, objFiscalYear.IncomeAccounts.Length + 1)
                                objFiscalYear.IncomeAccounts(objFiscalYear.IncomeAccounts.Length - 1) = objIncomeHeader
                                objAccount = objIncomeHeader

                            Case "T"
                                objIncomeTotal = New VellaRia.IncomeTotal With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.IncomeAccounts, objFiscalYear.IncomeAccounts.Length + 1)
                                objFiscalYear.IncomeAccounts(objFiscalYear.IncomeAccounts.Length - 1) = objIncomeTotal
                                objAccount = objIncomeTotal

                            Case "D"
                                objIncomeDetail = New VellaRia.IncomeDetail With {.Number = clsAccountBalance.AccountNumberBase}
                                'Deal with the inherited object
                                Select Case clsAccountBalance.TypeCode
                                    Case "I"
                                        objIncomeDetail.Item = New VellaRia.Income
                                    Case "J"
                                        objIncomeDetail.Item = New VellaRia.InventoryAdjustment
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                Array.Resize(objFiscalYear.IncomeAccounts, objFiscalYear.IncomeAccounts.Length + 1)
                                objFiscalYear.IncomeAccounts(objFiscalYear.IncomeAccounts.Length - 1) = objIncomeDetail
                                objAccount = objIncomeDetail

                            Case "P"
                                objHeaderIncome = New VellaRia.IncomePrimary With {.Number = clsAccountBalance.AccountNumberBase}
                                ' Income primaries accept the same two codes as details.
                                Select Case clsAccountBalance.TypeCode
                                    Case "I"
                                        objHeaderIncome.Item = New VellaRia.Income
                                    Case "J"
                                        objHeaderIncome.Item = New VellaRia.InventoryAdjustment
                                    Case Else
                                        'Skip additional records not supported in Eagle.
                                        Continue For
                                End Select
                                objHeaderIncome.SubAccounts = Enumerable.Empty(Of VellaRia.SubAccount).ToArray
                                Array.Resize(objFiscalYear.IncomeAccounts, objFiscalYear.IncomeAccounts.Length + 1)
                                objFiscalYear.IncomeAccounts(objFiscalYear.IncomeAccounts.Length - 1) = objHeaderIncome
                                objAccount = objHeaderIncome

                            Case Else
                                If objHeaderIncome Is Nothing Then
                                    Continue For
                                End If
                                Dim objSubIncome As New VellaRia.SubAccount With {.SubNumber = clsAccountBalance.AccountNumberSub}
                                Array.Resize(objHeaderIncome.SubAccounts, objHeaderIncome.SubAccounts.Length + 1)
                                objHeaderIncome.SubAccounts(objHeaderIncome.SubAccounts.Length - 1) = objSubIncome
                                objAccount = objSubIncome
                        End Select
                        '========================================================
                    Case Else
                        '========================================================
                        Select Case clsAccountBalance.ClassCode

                            Case "H"
                                objExpenseHeader = New VellaRia.ExpenseHeader With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.ExpenseAccounts, objFiscalYear.ExpenseAccounts.Length + 1)
                                objFiscalYear.ExpenseAccounts(objFiscalYear.ExpenseAccounts.Length - 1) = objExpenseHeader
                                objAccount = objExpenseHeader

                            Case "T"
                                objExpenseTotal = New VellaRia.ExpenseTotal With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.ExpenseAccounts, objFiscalYear.ExpenseAccounts.Length + 1)
                                objFiscalYear.ExpenseAccounts(objFiscalYear.ExpenseAccounts.Length - 1) = objExpenseTotal
                                objAccount = objExpenseTotal

                            ' Expense details and primaries are kept whatever their TypeCode,
                            ' because no item type is attached to them.
                            Case "D"
                                objExpenseDetail = New VellaRia.ExpenseDetail With {.Number = clsAccountBalance.AccountNumberBase}
                                Array.Resize(objFiscalYear.ExpenseAccounts, objFiscalYear.ExpenseAccounts.Length + 1)
                                objFiscalYear.ExpenseAccounts(objFiscalYear.ExpenseAccounts.Length - 1) = objExpenseDetail
                                objAccount = objExpenseDetail

                            Case "P"
                                objHeaderExpense = New VellaRia.ExpensePrimary With {.Number = clsAccountBalance.AccountNumberBase}
                                objHeaderExpense.SubAccounts = Enumerable.Empty(Of VellaRia.SubAccount).ToArray
                                Array.Resize(objFiscalYear.ExpenseAccounts, objFiscalYear.ExpenseAccounts.Length + 1)
                                objFiscalYear.ExpenseAccounts(objFiscalYear.ExpenseAccounts.Length - 1) = objHeaderExpense
                                objAccount = objHeaderExpense

                            Case Else
                                ' An expense subaccount needs an expense primary seen earlier in
                                ' the same fiscal year, otherwise the row is dropped.
                                If objHeaderExpense Is Nothing Then
                                    Continue For
                                End If
                                Dim objSubExpense As New VellaRia.SubAccount With {.SubNumber = clsAccountBalance.AccountNumberSub}
                                Array.Resize(objHeaderExpense.SubAccounts, objHeaderExpense.SubAccounts.Length + 1)
                                objHeaderExpense.SubAccounts(objHeaderExpense.SubAccounts.Length - 1) = objSubExpense
                                objAccount = objSubExpense
                        End Select

                End Select

                'Populate account attributes
                objAccount.Name = clsAccountBalance.Description
                ' Name and Balance go onto the object the branch produced, so a sub row's balance
                ' sits on its SubAccount entry and is not added to its primary.
                objAccount.Balance = clsAccountBalance.Balance

            Next

            'All accounts added now add the fiscal year
            Array.Resize(objModel.FiscalYears, objModel.FiscalYears.Length + 1)
            objModel.FiscalYears(objModel.FiscalYears.Length - 1) = objFiscalYear
        Next

        Return objModel

    End Function

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Sends a GET to the check-name path and returns the parsed reply. strEmail is appended as
    ''' given, with no URL escaping, so the request address is the constant followed directly by the
    ''' email.
    ''' </summary>
    Public Shared Function ValidateUser(ByVal strEmail As String) As EagleResponse

        Return GetWebResponse(GetWebRequest(mcstrUrlCheckName & strEmail))

    End Function

    ''' <summary>
    ''' Posts the model as XML and returns the service's reply. The request stream is written and
    ''' closed before GetWebResponse calls GetResponse, which is the order HttpWebRequest needs for
    ''' a request with a body.
    ''' </summary>
    Public Shared Function Export() As EagleResponse

        Dim objReq As HttpWebRequest

        'Retrieve the Request object.
        objReq = GetWebRequest(mcstrUrlUpload)
        ' Method and ContentType must be set before GetRequestStream, because HttpWebRequest
        ' rejects changes to them once the request stream has been requested.
        objReq.Method = "POST"
        objReq.ContentType = "application/xml"

        'Populate the request stream with our model
        Try
            ' Opening the stream connects to the service, so a connection or name-resolution
            ' failure raises a WebException here.
            Using str As IO.Stream = objReq.GetRequestStream
                'Serialize our model to XML and write to stream.
                Dim xsl As New Xml.Serialization.XmlSerializer(GetType(VellaRia.AnalystAccounts))
                ' GetModel runs while the request stream is open. A failure while building the
                ' model propagates out of Export instead of becoming an EagleResponse.
                xsl.Serialize(str, GetModel())
                str.Flush()
                str.Close()
            End Using
        Catch ex As WebException
            ' A WebException while opening or writing the stream returns a new EagleResponse, so
            ' the caller sees Success False with an empty ErrorMessage and no RawData.
            glbError.SetError(ex, -1, "", "", "")
            Return New EagleResponse
        End Try

        'Get the response
        Export = GetWebResponse(objReq)

    End Function

#End Region

End Class
