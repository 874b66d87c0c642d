''' <summary>
''' Reads a comma-delimited contact export into clsGXContacts records, serving the IAEDataExternal
''' list interface through GetList. GetFileAsArrayList parses the file with TextFieldParser, turns
''' the header row into DataTable column names through CleanColumnName, and hands each later row to
''' ProcessLine. ProcessLine asks the enum-based GetValue for each target field. That overload maps
''' the field to candidate header names from menmGoogleFields and menmMicrosoftFields, so a file in
''' either layout works, and the string-array GetValue or GetGooglePhone picks the first non-empty
''' match. Failures return Nothing and leave a code in mintError, which callers read through
''' intError.
''' </summary>
Class mgrEmailCsvContacts
    Implements IAEDataExternal(Of clsGXContacts)

    ''' <summary>
    ''' Holds the last failure code from GetFileAsArrayList; GetList only returns Nothing, so the
    ''' reason is read here through intError.
    ''' </summary>
    Private mintError As Integer = 0
    Private mintFailed As Integer = 0

    ''' <summary>
    ''' Member names equal header text after CleanColumnName, so their ToString values act as column
    ''' keys; only some members are ever looked up.
    ''' </summary>
    Private Enum menmGoogleFields
        Name
        GivenName
        AdditionalName
        FamilyName
        YomiName
        GivenNameYomi
        AdditionalNameYomi
        FamilyNameYomi
        NamePrefix
        NameSuffix
        Initials
        Nickname
        ShortName
        MaidenName
        Birthday
        Gender
        Location
        BillingInformation
        DirectoryServer
        Mileage
        Occupation
        Hobby
        Sensitivity
        Priority
        Subject
        Notes
        GroupMembership
        Email1Type
        Email1Value
        Email2Type
        Email2Value
        Organization1Type
        Organization1Name
        Organization1YomiName
        Organization1Title
        Organization1Department
        Organization1Symbol
        Organization1Location
        Organization1JobDescription
        Phone1Type
        Phone1Value
        Phone2Type
        Phone2Value
        Phone3Type
        Phone3Value
        Phone4Type
        Phone4Value
        Address1Type
        Address1Formatted
        Address1Street
        Address1City
        Address1POBox
        Address1Region
        Address1PostalCode
        Address1Country
        Address1ExtendedAddress
        Website1Type
        Website1Value
    End Enum

    ''' <summary>
    ''' Plays the same role for the other export layout; a header such as "Mobile Phone" cleans to
    ''' MobilePhone and matches here.
    ''' </summary>
    Private Enum menmMicrosoftFields
        Title
        FirstName
        MiddleName
        LastName
        Suffix
        GivenNameYomi
        FamilyNameYomi
        HomeStreet
        HomeCity
        HomeState
        HomePostalCode
        HomeCountry
        Company
        Department
        JobTitle
        OfficeLocation
        BusinessStreet
        BusinessCity
        BusinessState
        BusinessPostalCode
        BusinessCountry
        OtherStreet
        OtherCity
        OtherState
        OtherPostalCode
        OtherCountry
        AssistantsPhone
        BusinessFax
        BusinessPhone
        BusinessPhone2
        Callback
        CarPhone
        CompanyMainPhone
        HomeFax
        HomePhone
        HomePhone2
        ISDN
        MobilePhone
        OtherFax
        OtherPhone
        Pager
        PrimaryPhone
        RadioPhone
        TTYTDDPhone
        Telex
        Anniversary
        Birthday
        EmailAddress
        EmailType
        Email2Address
        Email2Type
        Email3Address
        Email3Type
        Notes
        Spouse
        WebPage
    End Enum

    ''' <summary>
    ''' intContactType is ignored; every call reads the whole file the same way.
    ''' </summary>
    Public Function GetList(strFileName As String, Optional intContactType As mgrGXStatic.genmContactType = 0) As System.Collections.Generic.List(Of clsGXContacts) Implements IAEDataExternal(Of clsGXContacts).GetList
        Return GetFileAsArrayList(strFileName)
    End Function

    Public ReadOnly Property intError As Integer Implements IAEDataExternal(Of clsGXContacts).intError
        Get
            Return mintError
        End Get
    End Property

    Public ReadOnly Property intFailed As Integer
        Get
            Return mintFailed
        End Get
    End Property

    Private Function CleanColumnName(strColumName As String) As String
        ' Removes spaces, hyphens, slashes and apostrophes so header text lines up with enum
        ' names, e.g. "E-mail 1 - Value" becomes Email1Value. Case is left alone; DataTable
        ' lookups by column name ignore case.
        Return strColumName.Replace(" ", "").Replace("-", "").Replace("/", "").Replace("'", "")
    End Function
    Private Function GetFileAsArrayList(strFileName As String) As System.Collections.Generic.List(Of clsGXContacts)
        ' Arraylist with csv content'.
        Dim intColumnCount As Integer
        Dim objParser As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing
        Try
            ' Opening fails for a path that cannot be read, such as a missing file; this gets the
            ' same code as a parse failure.
            objParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(strFileName)
        Catch ex As Exception
            mintError = -1707513763 ' Cannot read (-1707513763)
            Return Nothing
        End Try
        Dim dt As DataTable = Nothing
        Dim dc As DataColumn
        Dim dr As DataRow
        Dim objContact As clsGXContacts
        Dim intIndex As Integer
        Dim lstResult As System.Collections.Generic.List(Of clsGXContacts) = New System.Collections.Generic.List(Of clsGXContacts)

        objParser.TextFieldType = FileIO.FieldType.Delimited
        objParser.SetDelimiters(",")
        ' Quoted fields may hold commas and line breaks, so a multi-line street arrives as one
        ' field, which ProcessLine splits on line feeds.
        objParser.HasFieldsEnclosedInQuotes = True

        While Not objParser.EndOfData
            Try
                Dim objFields As String() = objParser.ReadFields

                If objFields IsNot Nothing Then
                    'first line
                    If dt Is Nothing Then
                        dt = New DataTable("Table")
                        ' Upper bound, not count: 10 header fields give 9, and both loops run 0 to
                        ' 9. Data rows are read at this width, so extra fields are ignored and a
                        ' shorter row throws, failing the whole read in the catch below.
                        intColumnCount = objFields.GetUpperBound(0)
                        For intIndex = 0 To intColumnCount
                            dc = New DataColumn()
                            dc.DataType = System.Type.GetType("System.String")
                            ' Column names must be unique ignoring case; a repeated cleaned header
                            ' makes Columns.Add throw and ends the read.
                            dc.ColumnName = CleanColumnName(objFields(intIndex).ToString())
                            dc.ReadOnly = True
                            dc.Unique = False
                            ' Add the Column to the DataColumnCollection.
                            dt.Columns.Add(dc)
                        Next
                    Else
                        'content
                        dr = dt.NewRow()
                        For intIndex = 0 To intColumnCount
                            dr(intIndex) = objFields(intIndex).ToString
                        Next
                        dt.Rows.Add(dr)

                        ' ProcessLine returns Nothing for a row that fails validation; such rows
                        ' are dropped without touching mintError, so only an import with no usable
                        ' row is flagged.
                        objContact = ProcessLine(dr)
                        If objContact IsNot Nothing Then
                            lstResult.Add(objContact)
                        End If

                    End If
                End If
            Catch ex As Exception
                ' An exception on any row discards contacts gathered so far; the caller gets
                ' Nothing, not a partial list.
                mintError = -1707513763 ' Cannot read (-1707513763)
                objParser.Dispose()
                Return Nothing
            End Try
        End While
        objParser.Dispose()

        ' Also reached for a header-only file, because no data row produced a contact.
        If lstResult.Count = 0 Then
            mintError = -1934570152 ' no valid records (-1934570152)
            Return Nothing
        Else
            Return lstResult
        End If
    End Function

    ''' <summary>
    ''' Builds one contact from a data row, or returns Nothing when it fails validation. Text passes
    ''' through the shared Clean helper with the lengths given, e.g. 30 for names and 60 for the
    ''' company.
    ''' </summary>
    Private Function ProcessLine(objRow As DataRow) As clsGXContacts
        Dim objContact As New clsGXContacts
        With objContact
            ' Each row gets a fresh GUID, so importing the same file twice yields distinct
            ' contacts.
            .ContactID = Guid.NewGuid.ToString
            .FirstName = mgrQuickbooksCmn.Clean(GetValue(clsGXContacts.menmFields.FirstName, objRow), 30)
            .LastName = mgrQuickbooksCmn.Clean(GetValue(clsGXContacts.menmFields.LastName, objRow), 30)
            .CompanyName = mgrQuickbooksCmn.Clean(GetValue(clsGXContacts.menmFields.CompanyName, objRow), 60)

            ' When only one name part is filled it is treated as a company: FirstName "" and
            ' LastName "Acme Farms" give CompanyName "Acme Farms" and empty names, replacing any
            ' company read from the row. With both or neither filled, nothing moves.
            Select Case True
                Case .FirstName = String.Empty And .LastName <> String.Empty
                    .CompanyName = .LastName
                    .LastName = String.Empty
                Case .FirstName <> String.Empty And .LastName = String.Empty
                    .CompanyName = .FirstName
                    .FirstName = String.Empty
            End Select
            ' The display name prefers the company; otherwise it is first and last name joined,
            ' e.g. "Ann Lee".
            If .CompanyName = String.Empty Then
                .ChequeDisplayName = mgrQuickbooksCmn.Clean(.FirstName & " " & .LastName, 100)
            Else
                .ChequeDisplayName = mgrQuickbooksCmn.Clean(.CompanyName, 100)
            End If


            ' A street of three lines "12 Main St", "Unit 4", "Rear" gives Address1 "12 Main St"
            ' and Address2 "Unit 4 Rear". Each piece is limited to 50 separately, so the joined
            ' Address2 can be longer.
            Dim strAddress1() As String = Split(GetValue(clsGXContacts.menmFields.Address1, objRow), Chr(10))
            Dim blnIsFirst As Boolean = True
            For Each strValue As String In strAddress1
                If blnIsFirst Then
                    .Address1 = mgrQuickbooksCmn.Clean(strValue, 50)
                    blnIsFirst = False
                Else
                    If .Address2 = String.Empty Then
                        .Address2 = mgrQuickbooksCmn.Clean(strValue, 50)
                    Else
                        .Address2 &= " " & mgrQuickbooksCmn.Clean(strValue, 50)
                    End If
                End If
            Next

            .City = mgrQuickbooksCmn.Clean(GetValue(clsGXContacts.menmFields.City, objRow), 50)
            .Province = mgrQuickbooksCmn.CleanProvince(GetValue(clsGXContacts.menmFields.Province, objRow))
            .PostalCode = mgrQuickbooksCmn.Clean(GetValue(clsGXContacts.menmFields.PostalCode, objRow), 16)

            .PhoneNumber = mgrQuickbooksCmn.CleanPhone(GetValue(clsGXContacts.menmFields.PhoneNumber, objRow), -1)
            .CellPhoneNumber = mgrQuickbooksCmn.CleanPhone(GetValue(clsGXContacts.menmFields.CellPhoneNumber, objRow), -1)
            .FaxNumber = mgrQuickbooksCmn.CleanPhone(GetValue(clsGXContacts.menmFields.FaxNumber, objRow), -1)
            .EMail = mgrQuickbooksCmn.Clean(GetValue(clsGXContacts.menmFields.EMail, objRow), 255)

            .Notes = mgrQuickbooksCmn.Clean(GetValue(clsGXContacts.menmFields.Notes, objRow), 1000)

            ' Imported contacts start active as supplier and customer, not personal, in the
            ' database language.
            .IsActiveSupplier = True
            .IsActiveCustomer = True
            .IsActivePersonal = False
            .Language = glbCulture.DbLanguage
        End With

        ' A contact failing IsValidForInsert is still kept when glbError.ErrorCode holds either
        ' listed code; otherwise the row is dropped.
        If objContact.IsValidForInsert OrElse (glbError.ErrorCode = -758066359 Or glbError.ErrorCode = 1120009984) Then
            Return objContact
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Maps a target field to ordered candidate columns, one per layout, and trims the result.
    ''' FirstName joins given and middle parts with a space: "Ann" and "" give "Ann " and then
    ''' "Ann".
    ''' </summary>
    Private Function GetValue(intField As clsGXContacts.menmFields, objRow As DataRow) As String
        Dim strResult As String = String.Empty

        Select Case intField
            Case clsGXContacts.menmFields.FirstName
                strResult = GetValue({menmGoogleFields.GivenName.ToString, menmMicrosoftFields.FirstName.ToString}, objRow) & " " & GetValue({menmGoogleFields.AdditionalName.ToString, menmMicrosoftFields.MiddleName.ToString}, objRow)

            Case clsGXContacts.menmFields.LastName
                strResult = GetValue({menmGoogleFields.FamilyName.ToString, menmMicrosoftFields.LastName.ToString}, objRow)

            Case clsGXContacts.menmFields.CompanyName
                strResult = GetValue({menmGoogleFields.Organization1Name.ToString, menmMicrosoftFields.Company.ToString}, objRow)

            Case clsGXContacts.menmFields.Address1
                strResult = GetValue({menmGoogleFields.Address1Street.ToString, menmMicrosoftFields.HomeStreet.ToString}, objRow)

            Case clsGXContacts.menmFields.City
                strResult = GetValue({menmGoogleFields.Address1City.ToString, menmMicrosoftFields.HomeCity.ToString}, objRow)

            Case clsGXContacts.menmFields.Province
                strResult = GetValue({menmGoogleFields.Address1Region.ToString, menmMicrosoftFields.HomeState.ToString}, objRow)

            Case clsGXContacts.menmFields.PostalCode
                strResult = GetValue({menmGoogleFields.Address1PostalCode.ToString, menmMicrosoftFields.HomePostalCode.ToString}, objRow)

            Case clsGXContacts.menmFields.PhoneNumber
                ' These phone columns are tried first, in the order listed; only when all are
                ' empty are the typed phone slots searched by tag.
                strResult = GetValue({menmMicrosoftFields.HomePhone.ToString, menmMicrosoftFields.HomePhone2.ToString, menmMicrosoftFields.BusinessPhone.ToString, menmMicrosoftFields.BusinessPhone2.ToString, menmMicrosoftFields.PrimaryPhone.ToString}, objRow)
                If strResult = String.Empty Then
                    ' Tags are compared exactly, so the list spells out every accepted label,
                    ' including labels in another language.
                    strResult = GetGooglePhone("Work,Home,Main,Bureau,Domicile,Principal", objRow)
                End If

            Case clsGXContacts.menmFields.CellPhoneNumber
                strResult = GetValue({menmMicrosoftFields.MobilePhone.ToString}, objRow)
                If strResult = String.Empty Then
                    strResult = GetGooglePhone("Mobile", objRow)
                End If

            Case clsGXContacts.menmFields.FaxNumber
                strResult = GetValue({menmMicrosoftFields.HomeFax.ToString, menmMicrosoftFields.BusinessFax.ToString}, objRow)
                If strResult = String.Empty Then
                    strResult = GetGooglePhone("Work Fax,Home Fax,Fax (professionnel),Fax (personnel)", objRow)
                End If

            Case clsGXContacts.menmFields.EMail
                strResult = GetValue({menmGoogleFields.Email1Value.ToString, menmMicrosoftFields.EmailAddress.ToString}, objRow)

            Case clsGXContacts.menmFields.Notes
                strResult = GetValue({menmGoogleFields.Notes.ToString, menmMicrosoftFields.Notes.ToString}, objRow)

            Case Else
                MsgBox("Field not coded.")
        End Select

        Return strResult.Trim
    End Function

    ''' <summary>
    ''' Returns text from the first candidate column that exists in this file and is non-empty;
    ''' absent columns are skipped, so names from the other layout do no harm. With no match the
    ''' result is an empty string.
    ''' </summary>
    Private Function GetValue(strColumns() As String, objRow As DataRow) As String
        Dim strResult As String = String.Empty
        For Each strColumn As String In strColumns
            If objRow.Table.Columns.Contains(strColumn) Then
                If objRow.Item(strColumn).ToString <> String.Empty Then
                    strResult = objRow.Item(strColumn).ToString
                    Exit For
                End If
            End If
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Checks Phone1 to Phone4 in order and returns the value of the first slot whose trimmed type
    ''' is in the tag list: for "Mobile", Phone1Type "Work" and Phone2Type "Mobile" give
    ''' Phone2Value. Matching is case-sensitive, and a matching slot with an empty value ends the
    ''' search with an empty result.
    ''' </summary>
    Private Function GetGooglePhone(strTags As String, objRow As DataRow) As String
        Dim strResult As String = String.Empty
        Dim slPhoneTags As New System.Collections.Generic.List(Of String)(strTags.Split(","c))

        If slPhoneTags.Contains(GetValue({menmGoogleFields.Phone1Type.ToString}, objRow).Trim) Then
            strResult = GetValue({menmGoogleFields.Phone1Value.ToString}, objRow)
        ElseIf slPhoneTags.Contains(GetValue({menmGoogleFields.Phone2Type.ToString}, objRow).Trim) Then
            strResult = GetValue({menmGoogleFields.Phone2Value.ToString}, objRow)
        ElseIf slPhoneTags.Contains(GetValue({menmGoogleFields.Phone3Type.ToString}, objRow).Trim) Then
            strResult = GetValue({menmGoogleFields.Phone3Value.ToString}, objRow)
        ElseIf slPhoneTags.Contains(GetValue({menmGoogleFields.Phone4Type.ToString}, objRow).Trim) Then
            strResult = GetValue({menmGoogleFields.Phone4Value.ToString}, objRow)
        End If

        Return strResult
    End Function
End Class
