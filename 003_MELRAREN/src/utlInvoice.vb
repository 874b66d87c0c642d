''' <summary>
''' Builds the address, contact, tax-number and statement text for an ActiveReports section report
''' from the business information and preferences objects, and fits that text into the report's
''' controls. utlInvoicePhone holds the phone, cell and fax label strings that go in front of each
''' number. utlInvoice uses one of these through its Labels property. Its constructor sets every
''' Label and TextBox to the preferred invoice font, records each control's size and caches address,
''' phone and web lists. PhoneStack, WebStack and the address and contact getters read only those
''' cached lists, so later changes to Labels or PhoneFormat take effect only after Reset.
''' </summary>
Friend Class utlInvoicePhone
#Region "Public properties"

    Public Property Phone As String
    Public Property Cell As String
    Public Property Fax As String
    ''' <summary>
    ''' A .NET custom numeric format applied to the digits of a number: each 0 is a digit slot, and
    ''' any extra leading digits go before the first group. For example, 11 digits such as
    ''' 14165551234 print as "1416 555-1234".
    ''' </summary>
    Public Property PhoneFormat As String = "000 000-0000"

#End Region

    ''' <summary>
    ''' The order matters. The long labels are loaded first, then trimmed and given a colon, and the
    ''' trailing space comes last so a number can be appended directly. Calling SetShort or
    ''' SetMedium later replaces the strings and drops the colon and space unless AddColons and
    ''' AddSpace are called again.
    ''' </summary>
    Public Sub New()
        SetLong()
        AddColons()
        AddSpace()
    End Sub

    Public Sub SetPhoneFormat(ByVal strPhoneFormat As String)

        PhoneFormat = strPhoneFormat

    End Sub

    Public Sub SetLong()

        ' Each label text is looked up from utlMsg by a numeric message key. SetMedium and
        ' SetShort use the same pattern with different keys.
        Phone = utlMsg.GetString(-83107715, "", "", "")
        Cell = utlMsg.GetString(-325142625, "", "", "")
        Fax = utlMsg.GetString(-114408052, "", "", "")

    End Sub

    Public Sub SetMedium()

        Phone = utlMsg.GetString(-1953102463, "", "", "")
        Cell = utlMsg.GetString(1486369095, "", "", "")
        Fax = utlMsg.GetString(-1421524204, "", "", "")

    End Sub

    Public Sub SetShort()

        Phone = utlMsg.GetString(1854274978, "", "", "")
        Cell = utlMsg.GetString(-1148088688, "", "", "")
        Fax = utlMsg.GetString(-850770739, "", "", "")

    End Sub

    Public Sub SetNothing()

        Phone = String.Empty
        Cell = String.Empty
        Fax = String.Empty

    End Sub

    Public Sub AddColons()

        ' The value is trimmed first, so a label that already ends in a space does not get a space
        ' before its colon.
        Phone = utlMsg.AddColon(Phone.Trim())
        Cell = utlMsg.AddColon(Cell.Trim())
        Fax = utlMsg.AddColon(Fax.Trim())

    End Sub

    Public Sub AddSpace()

        Phone = Phone & " "
        Cell = Cell & " "
        Fax = Fax & " "

    End Sub

    Public Sub SetLowercase()

        Phone = LCase(Phone)
        Cell = LCase(Cell)
        Fax = LCase(Fax)

    End Sub

    Public Sub SetUppercase()

        Phone = UCase(Phone)
        Cell = UCase(Cell)
        Fax = UCase(Fax)

    End Sub

End Class
Friend Class utlInvoice
#Region "Class variables"

    ''' <summary>
    ''' Captured once here and read by the setup, tax and statement methods, so all of them work
    ''' from the same settings instance.
    ''' </summary>
    Dim mobjB As clsGXBusinessInformation
    Dim mobjP As clsGXPreferences
    Dim mobjL As utlInvoicePhone
    Dim mrpt As GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Keyed by control name and filled once by SetSizes. A caller can use it to restore a
    ''' control's starting size after changing it.
    ''' </summary>
    Dim mdicSizes As Dictionary(Of String, Drawing.SizeF)

    Dim mlstAddress As List(Of String)
    ''' <summary>
    ''' These three lists run in parallel: index i in each refers to the same number, in the order
    ''' phone, cell, fax, with empty numbers left out.
    ''' </summary>
    Dim mlstPhone As List(Of String)
    Dim mlstPhoneLabel As List(Of String)
    Dim mlstPhoneAndLabel As List(Of String)
    Dim mlstWeb As List(Of String)

#End Region

#Region "Public Properties"

    Public Property Labels() As utlInvoicePhone
        Set(ByVal value As utlInvoicePhone)
            mobjL = value
        End Set
        Get
            Return mobjL
        End Get
    End Property

    Public Property Sizes() As Dictionary(Of String, Drawing.SizeF)
        Set(ByVal value As Dictionary(Of String, Drawing.SizeF))
            mdicSizes = value
        End Set
        Get
            Return mdicSizes
        End Get
    End Property

#End Region

#Region "Public constructors"

    Public Sub New(rpt As GrapeCity.ActiveReports.SectionReport)

        mobjB = mgrGXBusinessInformation.Settings()
        mobjP = mgrGXPreferences.Settings()
        mobjL = New utlInvoicePhone()
        ' Must exist before SetSizes fills it. The Setup calls must run before any stack or getter
        ' method, because those read the lists directly.
        mdicSizes = New Dictionary(Of String, Drawing.SizeF)

        mrpt = rpt

        SetFonts()

        SetSizes()

        SetupAddress()
        SetupPhone()
        SetupWeb()

    End Sub

    Public Sub Reset()

        SetupAddress()
        SetupPhone()
        SetupWeb()

    End Sub

#End Region

#Region "Address, phone, and web setup functions"

    Public Sub SetupAddress()

        mlstAddress = New List(Of String)

        If Not mobjB.Address1.Trim() = String.Empty Then
            mlstAddress.Add(mobjB.Address1.Trim())
        End If

        If Not mobjB.Address2.Trim() = String.Empty Then
            mlstAddress.Add(mobjB.Address2.Trim())
        End If

        ' The city line is always added, even when city, province or postal code are blank. So
        ' mlstAddress has at least one entry and GetInvoiceAddress never returns an empty string.
        mlstAddress.Add(mobjB.City.Trim() & ", " & mobjB.Province.Trim() & " " & mobjB.PostalCode)

    End Sub

    Public Sub SetupPhone()

        mlstPhone = New List(Of String)
        mlstPhoneLabel = New List(Of String)
        mlstPhoneAndLabel = New List(Of String)

        ' The test uses the untrimmed value, so a number made only of spaces or other non-digits
        ' passes. Val of the resulting empty digit string is 0, which prints as "000 000-0000"
        ' with the default format.
        If Not mobjB.PhoneNumber = String.Empty Then
            ' Only the digits are kept before the mask is applied. With the default format, both
            ' "416 555 1234" and "416-555-1234" print as "416 555-1234".
            mlstPhone.Add(Format(Val(DigitsOnly(mobjB.PhoneNumber)), mobjL.PhoneFormat))
            mlstPhoneLabel.Add(mobjL.Phone)
            mlstPhoneAndLabel.Add(mobjL.Phone & Format(Val(DigitsOnly(mobjB.PhoneNumber)), mobjL.PhoneFormat))
        End If

        If Not mobjB.CellPhoneNumber = String.Empty Then
            mlstPhone.Add(Format(Val(DigitsOnly(mobjB.CellPhoneNumber)), mobjL.PhoneFormat))
            mlstPhoneLabel.Add(mobjL.Cell)
            mlstPhoneAndLabel.Add(mobjL.Cell & Format(Val(DigitsOnly(mobjB.CellPhoneNumber)), mobjL.PhoneFormat))
        End If

        If Not mobjB.FaxNumber = String.Empty Then
            mlstPhone.Add(Format(Val(DigitsOnly(mobjB.FaxNumber)), mobjL.PhoneFormat))
            mlstPhoneLabel.Add(mobjL.Fax)
            mlstPhoneAndLabel.Add(mobjL.Fax & Format(Val(DigitsOnly(mobjB.FaxNumber)), mobjL.PhoneFormat))
        End If

    End Sub

    Private Shared Function DigitsOnly(ByVal strNumber As String) As String

        ' Drops every character that is not 0 to 9, including spaces, dashes, brackets and
        ' letters.
        Return System.Text.RegularExpressions.Regex.Replace(strNumber, "[^0-9]", "")

    End Function

    Public Sub SetupWeb()

        mlstWeb = New List(Of String)

        If Not mobjB.EMail.Trim() = String.Empty Then
            mlstWeb.Add(mobjB.EMail.Trim())
        End If

        If Not mobjB.WebAddress.Trim() = String.Empty Then
            mlstWeb.Add(mobjB.WebAddress.Trim())
        End If

    End Sub

    Private Sub SetFonts()

        ' Every Label and TextBox in every section keeps its own size and style; only the font
        ' family is replaced.
        Dim prefs As clsGXPreferences = mgrGXPreferences.Settings()

        'Set all the fonts to the designated font

        For Each rsect As GrapeCity.ActiveReports.SectionReportModel.Section In mrpt.Sections
            For Each rctl As GrapeCity.ActiveReports.SectionReportModel.ARControl In rsect.Controls
                If TypeOf rctl Is GrapeCity.ActiveReports.SectionReportModel.Label Then
                    With DirectCast(rctl, GrapeCity.ActiveReports.SectionReportModel.Label)
                        .Font = New Font(prefs.InvoiceFont, .Font.Size, .Font.Style)
                    End With
                End If
                If TypeOf rctl Is GrapeCity.ActiveReports.SectionReportModel.TextBox Then
                    With DirectCast(rctl, GrapeCity.ActiveReports.SectionReportModel.TextBox)
                        .Font = New Font(prefs.InvoiceFont, .Font.Size, .Font.Style)
                    End With
                End If
            Next
        Next

    End Sub

    Private Sub SetSizes()

        For Each rsect As GrapeCity.ActiveReports.SectionReportModel.Section In mrpt.Sections
            For Each rctl As GrapeCity.ActiveReports.SectionReportModel.ARControl In rsect.Controls
                ' Dictionary.Add throws ArgumentException if two controls share a name, even in
                ' different sections.
                mdicSizes.Add(rctl.Name, rctl.Size)
            Next
        Next

    End Sub

    Public Sub PhoneStack(ctlPhone1 As GrapeCity.ActiveReports.SectionReportModel.TextBox, _
                          lblPhone1 As GrapeCity.ActiveReports.SectionReportModel.Label, _
                          ctlPhone2 As GrapeCity.ActiveReports.SectionReportModel.TextBox, _
                          lblPhone2 As GrapeCity.ActiveReports.SectionReportModel.Label, _
                          ctlPhone3 As GrapeCity.ActiveReports.SectionReportModel.TextBox, _
                          lblPhone3 As GrapeCity.ActiveReports.SectionReportModel.Label)

        ' Slots are filled in list order, so when the main phone number is blank, slot 1 shows the
        ' cell number. Unused slots are only hidden, never made visible again, so calling this a
        ' second time cannot bring them back.
        If mlstPhone.Count > 0 Then
            lblPhone1.Text = mlstPhoneLabel.Item(0)
            ctlPhone1.Text = mlstPhone.Item(0)
        Else
            ctlPhone1.Visible = False
            lblPhone1.Visible = False
        End If

        If mlstPhone.Count > 1 Then
            lblPhone2.Text = mlstPhoneLabel.Item(1)
            ctlPhone2.Text = mlstPhone.Item(1)
        Else
            ctlPhone2.Visible = False
            lblPhone2.Visible = False
        End If

        If mlstPhone.Count > 2 Then
            lblPhone3.Text = mlstPhoneLabel.Item(2)
            ctlPhone3.Text = mlstPhone.Item(2)
        Else
            ctlPhone3.Visible = False
            lblPhone3.Visible = False
        End If

    End Sub

    Public Sub WebStack(ctlWeb1 As GrapeCity.ActiveReports.SectionReportModel.TextBox, _
                        ctlWeb2 As GrapeCity.ActiveReports.SectionReportModel.TextBox)

        If mlstWeb.Count > 0 Then
            ctlWeb1.Text = mlstWeb.Item(0)
        Else
            ctlWeb1.Visible = False
        End If

        If mlstWeb.Count > 1 Then
            ctlWeb2.Text = mlstWeb.Item(1)
        Else
            ctlWeb2.Visible = False
        End If

    End Sub

    Public Sub MatchHeights(ctlReference As GrapeCity.ActiveReports.SectionReportModel.ARControl, _
                            ParamArray ctlTheRest() As GrapeCity.ActiveReports.SectionReportModel.ARControl)

        For Each ctl As GrapeCity.ActiveReports.SectionReportModel.ARControl In ctlTheRest
            ' The height only ever grows, and only when the reference is more than 1.5 times
            ' taller. For example, with a reference of 0.5, a control of 0.3 becomes 0.5 because
            ' 0.45 is less than 0.5, while a control of 0.4 stays as it is because 0.6 is not.
            If ctlReference.Height > (ctl.Height * 1.5F) Then
                ctl.Height = ctlReference.Height
            End If
        Next

    End Sub

    Public Function GetLongest(ParamArray ctlAll() As GrapeCity.ActiveReports.SectionReportModel.ARControl) As Single

        Dim sngLongest As Single = 0.0F

        ' The result is the furthest right edge: each control's Left plus the measured width of
        ' its current text, using mrpt.CurrentPage. Controls other than TextBox and Label are
        ' skipped, and if none are measured the result is 0.
        For Each ctl As GrapeCity.ActiveReports.SectionReportModel.ARControl In ctlAll
            If TypeOf ctl Is GrapeCity.ActiveReports.SectionReportModel.TextBox Then
                sngLongest = Math.Max(sngLongest, ctl.Left + mrpt.CurrentPage.MeasureText(DirectCast(ctl, GrapeCity.ActiveReports.SectionReportModel.TextBox).Text, DirectCast(ctl, GrapeCity.ActiveReports.SectionReportModel.TextBox).Font).Width)
            End If
            If TypeOf ctl Is GrapeCity.ActiveReports.SectionReportModel.Label Then
                sngLongest = Math.Max(sngLongest, ctl.Left + mrpt.CurrentPage.MeasureText(DirectCast(ctl, GrapeCity.ActiveReports.SectionReportModel.Label).Text, DirectCast(ctl, GrapeCity.ActiveReports.SectionReportModel.Label).Font).Width)
            End If
        Next

        Return sngLongest

    End Function

    Public Function GetInvoiceContactLine(Optional strDelimiter As String = "-") As String

        Dim lstContact As New List(Of String)

        ' mlstPhone holds at most three entries and mlstWeb at most two, so this branch runs only
        ' when all five values are present. It then gives two lines of unlabeled numbers and web
        ' entries. Otherwise one line of labeled numbers followed by web entries is joined with "
        ' - ".
        If mlstPhone.Count > 2 And mlstWeb.Count > 1 Then
            Return Join(mlstPhone.ToArray(), " " & strDelimiter & " ") & ControlChars.NewLine & Join(mlstWeb.ToArray(), " " & strDelimiter & " ")
        Else
            lstContact.AddRange(mlstPhoneAndLabel)
            lstContact.AddRange(mlstWeb)
        End If

        If lstContact.Count = 0 Then
            Return String.Empty
        Else
            Return Join(lstContact.ToArray(), " " & strDelimiter & " ")
        End If

    End Function

    Public Function GetInvoiceAddress() As String

        Dim lstContact As New List(Of String)

        lstContact.AddRange(mlstAddress)

        If lstContact.Count = 0 Then
            Return String.Empty
        Else
            Return Join(lstContact.ToArray(), ControlChars.NewLine)
        End If

    End Function

    Public Function GetInvoiceAddressAndContact() As String

        Dim lstContact As New List(Of String)

        lstContact.AddRange(mlstAddress)
        lstContact.AddRange(mlstPhoneAndLabel)
        lstContact.AddRange(mlstWeb)

        If lstContact.Count = 0 Then
            Return String.Empty
        Else
            Return Join(lstContact.ToArray(), ControlChars.NewLine)
        End If

    End Function

    Public Function GetInvoiceTaxRegistrationNumbers(Optional strDelimiter As String = "-") As String

        Dim lstContact As New List(Of String)

        ' GST comes before PST. Each number gets a prefix from message key -1807338295 combined
        ' with that tax's name.
        If Not mobjB.GSTRegistrationNumber = String.Empty Then
            lstContact.Add(utlMsg.GetStringAddColon(-1807338295, mobjB.GSTName) & " " & mobjB.GSTRegistrationNumber)
        End If

        If Not mobjB.PSTRegistrationNumber = String.Empty Then
            lstContact.Add(utlMsg.GetStringAddColon(-1807338295, mobjB.PSTName) & " " & mobjB.PSTRegistrationNumber)
        End If

        If lstContact.Count = 0 Then
            Return String.Empty
        Else
            Return Join(lstContact.ToArray(), " " & strDelimiter & " ")
        End If

    End Function

#End Region

#Region "New settings to support with versustyle"

    Public Sub SetStatementMessageLine1(ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox)

        Dim strMsg As String = Me.mobjP.StatementMessage.PadRight(240)
        strMsg = strMsg.Substring(0, 78).Trim()

        If strMsg = String.Empty Then
            ctl.Visible = False
        Else
            ctl.Text = strMsg
        End If

    End Sub

    Public Sub SetStatementMessageLine2and3(ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox)

        Dim strMsg As String = Me.mobjP.StatementMessage.PadRight(240)
        strMsg = strMsg.Substring(80, 78).Trim() & ControlChars.NewLine & strMsg.Substring(160, 78).Trim()

        If strMsg = ControlChars.NewLine Then
            ctl.Visible = False
        Else
            ctl.Text = strMsg
        End If

    End Sub

    Public Function GetStatementLetterhead() As String

        If Not Me.mobjP.PrintCompanyNameOnStatement Then
            Return String.Empty
        End If

        ' The company name goes above the address lines that GetInvoiceAddress joins with line
        ' breaks, so the result always has at least two lines.
        Return Me.mobjB.CompanyName & ControlChars.NewLine & Me.GetInvoiceAddress()

    End Function

#End Region

End Class
