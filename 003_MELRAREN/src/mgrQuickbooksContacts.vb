''' <summary>
''' Reads a tab-separated contact export and builds one clsGXContacts per data row for a customer or
''' supplier import. GetList rejects a zero contact type. GetFileAsArrayList reads the whole file,
''' checks the first header column and passes each non-blank row to ProcessLine, which returns
''' Nothing for rows it rejects; these are counted in mintFailed. On a bad header, no usable rows or
''' any exception, the result is Nothing and intError holds a code that depends on the contact type.
''' The header word also selects the French column layout used by ProcessLine.
''' </summary>
Friend Class mgrQuickbooksContacts
    Implements IAEDataExternal(Of clsGXContacts)

    ''' <summary>
    ''' Set on each failure path of GetFileAsArrayList and 0 until then.
    ''' </summary>
    Private mintError As Integer = 0
    ''' <summary>
    ''' Counts rows ProcessLine rejected. It only grows, so it totals every call on this instance.
    ''' </summary>
    Private mintFailed As Integer = 0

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

    Public Function GetList(ByVal strFileName As String, Optional ByVal intContactType As mgrGXStatic.genmContactType = 0) As System.Collections.Generic.List(Of clsGXContacts) Implements IAEDataExternal(Of clsGXContacts).GetList
        ' *********************************************************************************
        '   Procedure:              GetList
        '   Description:            Entry point - gets a generic list of objects.
        '   Parameters:             filename-file instead of db
        '   Returns:                Generic List
        ' *********************************************************************************

        GetList = Nothing
        ' A contact type of 0, the default, returns Nothing without setting intError.
        If intContactType = Nothing Then Exit Function
        GetList = Me.GetFileAsArrayList(strFileName, intContactType)

    End Function

    Private Function GetFileAsArrayList(ByVal strFileName As String, ByVal intContactType As mgrGXStatic.genmContactType) As System.Collections.Generic.List(Of clsGXContacts)

        Dim objReader As System.IO.StreamReader
        Dim strLines() As String
        Dim intLine As Integer
        Dim objContact As clsGXContacts
        Dim arlItems As System.Collections.Generic.List(Of clsGXContacts)
        Dim strFields() As String

        arlItems = New System.Collections.Generic.List(Of clsGXContacts)

        objReader = Nothing
        Try

            objReader = New System.IO.StreamReader(strFileName, System.Text.Encoding.Default)
            ' Rows must end in CRLF. A file using bare LF arrives as a single header row with no
            ' data rows, which ends in the no-rows error.
            strLines = Split(objReader.ReadToEnd, vbCrLf)

            'Check for valid contact import file by ensuring the first field is "Salutation".  
            strFields = strLines(0).Split(Microsoft.VisualBasic.vbTab)
            If intContactType = mgrGXStatic.genmContactType.Customer Then
                ' Both branches accept the same two header words, "Salutation" and "Appel"; only
                ' the error code differs by contact type. Split always gives at least one element,
                ' so strFields(0) exists even for an empty file.
                If strFields(0) <> "Salutation" And strFields(0) <> "Appel" Then
                    mintError = 347186562
                    Exit Function
                End If
            Else
                If strFields(0) <> "Salutation" And strFields(0) <> "Appel" Then
                    mintError = -327309326
                    Exit Function
                End If
            End If

            ' Starts at 1 to skip the header. Blank rows, such as the empty piece after a trailing
            ' CRLF, are skipped without counting as failures.
            For intLine = 1 To UBound(strLines)
                If strLines(intLine) <> String.Empty Then
                    ' A header of "Appel" marks the French layout, which ProcessLine uses to
                    ' choose the first-name column.
                    objContact = Me.ProcessLine(strLines(intLine), intContactType, strFields(0) = "Appel")
                    If objContact Is Nothing Then
                        mintFailed += 1  'Count every failure to insert
                    Else
                        Call arlItems.Add(objContact)
                    End If
                End If
            Next

            ' GetFileAsArrayList was never assigned on this path, so the caller receives Nothing.
            If arlItems.Count = 0 Then
                If intContactType = mgrGXStatic.genmContactType.Customer Then
                    mintError = -938143021
                Else
                    mintError = -66932253
                End If
                Exit Function
            End If

            GetFileAsArrayList = arlItems

        Catch ex As System.Exception
            ' Any exception while reading or parsing, such as a missing file, discards the rows
            ' parsed so far.
            If intContactType = mgrGXStatic.genmContactType.Customer Then
                mintError = -193248636
            Else
                mintError = -854834860
            End If
            Exit Function
        Finally
            ' Runs on every exit, including the Exit Function paths above, so the reader is closed
            ' each time.
            If objReader IsNot Nothing Then objReader.Close()
            objReader = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing for a row that is too short or fails validation. Otherwise it returns a new
    ''' contact with a fresh GUID.
    ''' </summary>
    Private Function ProcessLine(ByVal strLine As String, ByVal intContactType As mgrGXStatic.genmContactType, ByVal isFrench As Boolean) As clsGXContacts

        Dim strFields() As String
        Dim objContact As New clsGXContacts
        Dim strAddressTemp As String
        Dim strAddressFields() As String
        Dim strMiddleInitial As String

        strFields = strLine.Split(Microsoft.VisualBasic.vbTab)
        ' Columns up to intAddress4 (index 14) are read below, so a row needs at least 15 fields.
        ' Shorter rows count as failed.
        If strFields.Length <= menmFields.intAddress4 Then Return Nothing

        With objContact
            .ContactID = System.Guid.NewGuid.ToString
            .LastName = mgrQuickbooksCmn.Clean(strFields(menmFields.intLastName), 30)
            .CompanyName = mgrQuickbooksCmn.Clean(strFields(menmFields.intCompanyName), 30)
            ' In the French layout the first name is read from column 0, the column the enum calls
            ' intSalutation, instead of column 1.
            .FirstName = mgrQuickbooksCmn.Clean(strFields(If(isFrench, menmFields.intSalutation, menmFields.intFirstName)), 30)
            strMiddleInitial = mgrQuickbooksCmn.Clean(strFields(menmFields.intMiddleInitial), 30)
            ' Cheques show the company name when there is one. Otherwise they show the first and
            ' last names joined by a space, capped at 100 characters.
            If .CompanyName = String.Empty Then
                .ChequeDisplayName = mgrQuickbooksCmn.Clean(.FirstName & " " & .LastName, 100)
            Else
                .ChequeDisplayName = mgrQuickbooksCmn.Clean(.CompanyName, 100)
            End If


            .City = mgrQuickbooksCmn.Clean(strFields(menmFields.intCity), 50)
            ' The province is copied as given and truncated to 50 characters, without the
            ' CleanProvince lookup.
            .Province = mgrQuickbooksCmn.Clean(strFields(menmFields.intState), 50)
            .PostalCode = mgrQuickbooksCmn.Clean(strFields(menmFields.intZip), 16)
            .ContactName = mgrQuickbooksCmn.Clean(strFields(menmFields.intContact), 30)

            'Concatenate alternate address fields into one.
            strAddressTemp = strFields(menmFields.intAddress1).Trim & vbTab
            ' The four address columns are joined with tabs so the removals below run on one
            ' string, and the split afterwards restores exactly four parts. No removed value can
            ' contain a tab, because each came from a tab-split column.
            strAddressTemp = strAddressTemp & strFields(menmFields.intAddress2).Trim & vbTab
            strAddressTemp = strAddressTemp & strFields(menmFields.intAddress3).Trim & vbTab
            strAddressTemp = strAddressTemp & strFields(menmFields.intAddress4).Trim

            '**** OMIT any part of the address that equals a previous part. ****
            If .CompanyName <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.CompanyName) & "(?!\w)", String.Empty)
            ' Only whole words are removed, case-sensitively: LastName "Ann" leaves "Annapolis St".
            If .FirstName <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.FirstName) & "(?!\w)", String.Empty)
            If strMiddleInitial <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(strMiddleInitial) & "(?!\w)", String.Empty)
            If .LastName <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.LastName) & "(?!\w)", String.Empty)
            ' For example, address columns "Acme Ltd", "12 Main St", "Regina SK" and "" with
            ' company "Acme Ltd", city "Regina" and province "SK" reduce to "", "12 Main St", " "
            ' and "". Only "12 Main St" survives, as Address1.
            If .City <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.City) & "(?!\w)", String.Empty)
            If .Province <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.Province) & "(?!\w)", String.Empty)
            If .PostalCode <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.PostalCode) & "(?!\w)", String.Empty)
            ' Commas and periods are removed after the name removals, so leftovers such as ", ."
            ' from "Regina, SK." become blank and are dropped by the Trim checks below.
            strAddressTemp = strAddressTemp.Replace(",", String.Empty)
            strAddressTemp = strAddressTemp.Replace(".", String.Empty)

            strAddressFields = strAddressTemp.Split(Microsoft.VisualBasic.vbTab)

            ' The first two non-empty parts, in column order, fill Address1 and Address2. Any
            ' third or fourth non-empty part is dropped.
            If strAddressFields(0).Trim <> String.Empty Then .Address1 = strAddressFields(0).Trim
            If strAddressFields(1).Trim <> String.Empty Then
                If .Address1 = String.Empty Then
                    .Address1 = strAddressFields(1).Trim
                ElseIf .Address2 = String.Empty Then
                    .Address2 = strAddressFields(1).Trim
                End If
            End If
            If strAddressFields(2).Trim <> String.Empty Then
                If .Address1 = String.Empty Then
                    .Address1 = strAddressFields(2).Trim
                ElseIf .Address2 = String.Empty Then
                    .Address2 = strAddressFields(2).Trim
                End If
            End If
            If strAddressFields(3).Trim <> String.Empty Then
                If .Address1 = String.Empty Then
                    .Address1 = strAddressFields(3).Trim
                ElseIf .Address2 = String.Empty Then
                    .Address2 = strAddressFields(3).Trim
                End If
            End If

            ' Only Customer and Supplier set an active flag; any other contact type sets neither.
            Select Case intContactType
                Case mgrGXStatic.genmContactType.Customer
                    .IsActiveCustomer = True
                Case mgrGXStatic.genmContactType.Supplier
                    .IsActiveSupplier = True

            End Select

            .Language = glbCulture.DbLanguage

        End With

        'Make sure that the object is valid.


        If objContact.IsValidForInsert = False Then
            ' An invalid contact is still returned when glbError.ErrorCode holds 1120009984 after
            ' the check. Any other code rejects the row.
            If glbError.ErrorCode = 1120009984 Then
            Else
                Return Nothing
            End If
        End If

        Return objContact

    End Function

    ''' <summary>
    ''' Zero-based column positions in each tab-separated row. The country, alternate contact and
    ''' shipping columns are not read here.
    ''' </summary>
    Private Enum menmFields
        intSalutation = 0
        intFirstName = 1
        intMiddleInitial = 2
        intLastName = 3
        intCompanyName = 4
        intCity = 5
        intState = 6
        intZip = 7
        intCountry = 8
        intContact = 9
        intAltContact = 10
        intAddress1 = 11
        intAddress2 = 12
        intAddress3 = 13
        intAddress4 = 14
        intShippingAddress1 = 15
        intShippingAddress2 = 16
        intShippingAddress3 = 17
        intShippingAddress4 = 18
        intShippingCity = 19
        intShippingState = 20
        intShippingZip = 21
        intShippingCountry = 22

    End Enum

End Class
