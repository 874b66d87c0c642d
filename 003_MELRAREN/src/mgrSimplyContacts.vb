' Reads a comma-separated export of customers or vendors and turns each data row into a
' clsGXContacts record. GetList refuses a zero contact type, then GetFileAsList loads the whole
' file and checks that the third header field names the expected list. Each non-empty row from the
' third line on goes to ProcessLine. Rows that ProcessLine rejects or that throw are counted in
' mintFailed, while file-level problems set a code in mintError and make the result Nothing.
' Neither counter is reset by these methods, so both carry over between calls on one instance.
Imports System.IO
Friend Class mgrSimplyContacts
    Implements IAEDataExternal(Of clsGXContacts)

#Region "   Enumerations"
    Private Enum menmFields
        'This is a zero relative file, so we define
        'the numbers according to the actual position in the file.
        intCustomer
        intContact
        intStreet1
        intStreet2
        intCity
        intProvince
        intCountry
        intPostalCode
        intPhone1
        intPhone2
        intFax
        intEmail
        intWebsite
        intCurrency
        intPriceListOrBusinessNumber
    End Enum

#End Region
#Region "   Variables"
    Private mintError As Integer = 0
    Private mintFailed As Integer = 0

#End Region
#Region "   Properties"
    Public ReadOnly Property intFailed() As Integer
        Get
            Return mintFailed
        End Get
    End Property

    Public ReadOnly Property intError() As Integer Implements IAEDataExternal(Of clsGXContacts).intError
        Get
            Return mintError
        End Get
    End Property
#End Region

#Region "   Functions"
    Public Function GetList(ByVal strFileName As String, Optional ByVal intContactType As mgrGXStatic.genmContactType = CType(0, mgrGXStatic.genmContactType)) As List(Of clsGXContacts) Implements IAEDataExternal(Of clsGXContacts).GetList
        ' A zero contact type returns Nothing without setting mintError.
        If intContactType = 0 Then Return Nothing
        Return GetFileAsList(strFileName, intContactType)
    End Function

    Private Function GetFileAsList(ByVal strFileName As String, ByVal intContactType As mgrGXStatic.genmContactType) As List(Of clsGXContacts)
        Dim srdText As StreamReader = Nothing
        Dim strLines As String()
        Dim strFields As String()
        Dim intIndex As Integer
        Dim objContact As clsGXContacts
        Dim objList As List(Of clsGXContacts) = New List(Of clsGXContacts)

        Try
            srdText = New StreamReader(strFileName, System.Text.Encoding.Default)
            ' Lines are split on CRLF only. Blank lines, including the one left after a final line
            ' break, are skipped below without counting as failures.
            strLines = Split(srdText.ReadToEnd(), vbCrLf)

            ' The header is split on plain commas, not quote-aware. A header with fewer than three
            ' fields throws and lands in the outer Catch.
            strFields = strLines(0).Split(","c)

            'The following check is done so that we make sure the file corresponds
            'to the chosen contact type.
            If intContactType = mgrGXStatic.genmContactType.Customer Then
                If strFields(2) <> "Customers" Then
                    mintError = 347186562
                    Return Nothing
                End If
            Else
                If strFields(2) <> "Vendors" Then
                    mintError = -327309326
                    Return Nothing
                End If
            End If

            ' Index 0 is the header checked above and index 1 is skipped, so data rows start at
            ' index 2.
            For intIndex = 2 To UBound(strLines)
                If strLines(intIndex) <> String.Empty Then
                    ' A row that throws, such as one with too few fields, is counted as rejected and
                    ' the import goes on.
                    Try
                        objContact = ProcessLine(strLines(intIndex), intContactType)
                    Catch
                        objContact = Nothing
                    End Try

                    If objContact Is Nothing Then
                        mintFailed += 1
                    Else
                        objList.Add(objContact)
                    End If
                End If
            Next

            ' A file with no rows, or whose rows were all rejected, is reported as an error even
            ' though mintFailed already counts the rejects.
            If objList.Count = 0 Then
                If intContactType = mgrGXStatic.genmContactType.Customer Then
                    mintError = -938143021
                Else
                    mintError = -66932253
                End If
                Return Nothing
            End If

            Return objList

        Catch ex As Exception
            ' Any other exception ends the whole import, and rows already processed are
            ' discarded.
            If intContactType = mgrGXStatic.genmContactType.Customer Then
                mintError = -193248636
            Else
                mintError = -854834860
            End If
            Return Nothing

        Finally
            ' Runs on the early Returns inside the Try as well, so an opened reader is closed on
            ' every exit.
            If srdText IsNot Nothing Then srdText.Close()
            srdText = Nothing
        End Try
    End Function

    Private Function ProcessLine(ByVal strLine As String, ByVal intContactType As mgrGXStatic.genmContactType) As clsGXContacts
        Dim strFirstName As String = String.Empty
        Dim strLastName As String = String.Empty
        Dim strData() As String
        Dim objContact As clsGXContacts

        ' Fields are read at the menmFields positions 0 to 14, so a row with fewer than 15 fields
        ' throws and GetFileAsList counts it as failed.
        strData = utlCmn.SplitSpecial(strLine, ",", """")
        objContact = New clsGXContacts()

        With objContact
            'Use a GUID for the contact ID
            .ContactID = Guid.NewGuid.ToString

            'Need to know first and last names
            mgrSimplyCmn.ProcessCardName(strData(menmFields.intCustomer), strFirstName, strLastName)

            ' ProcessCardName leaves both names empty unless the card name holds a comma, so a
            ' card name without a comma is taken as a company name.
            If strFirstName = String.Empty And strLastName = String.Empty Then
                'Blank name; use the card name as the company name
                .CompanyName = mgrSimplyCmn.Clean(strData(menmFields.intCustomer), 60)
                ' CompanyName is already at most 60 characters, so the 100 limit here never
                ' shortens it.
                .ChequeDisplayName = mgrSimplyCmn.Clean(.CompanyName, 100)
            Else
                .LastName = mgrSimplyCmn.Clean(strLastName, 30)
                .FirstName = mgrSimplyCmn.Clean(strFirstName, 30)
                ' The raw halves are joined before trimming: "Smith, John" gives a first half of "
                ' John", so " John Smith" is cleaned to "John Smith".
                .ChequeDisplayName = mgrSimplyCmn.Clean(strFirstName & " " & strLastName, 100)
            End If

            .Address1 = mgrSimplyCmn.Clean(strData(menmFields.intStreet1), 50)
            .Address2 = mgrSimplyCmn.Clean(strData(menmFields.intStreet2), 50)
            .City = mgrSimplyCmn.Clean(strData(menmFields.intCity), 50)
            ' Stored as cleaned text, without the CleanProvince lookup used by the employee
            ' import.
            .Province = mgrSimplyCmn.Clean(strData(menmFields.intProvince), 50)
            .PostalCode = mgrSimplyCmn.Clean(strData(menmFields.intPostalCode), 16)
            .PhoneNumber = mgrSimplyCmn.CleanPhone(strData(menmFields.intPhone1), 10)
            .FaxNumber = mgrSimplyCmn.CleanPhone(strData(menmFields.intFax), 10)
            .EMail = mgrSimplyCmn.Clean(strData(menmFields.intEmail), 250)
            .ContactName = mgrSimplyCmn.Clean(strData(menmFields.intContact), 50)
            .CellPhoneNumber = mgrSimplyCmn.CleanPhone(strData(menmFields.intPhone2), 10)

            ' Country, website, currency and the last field are kept only as notes, each non-blank
            ' one on its own line. The 240 limit applies per field, not to the whole note.
            .Notes = mgrSimplyCmn.AppendNotes(.Notes, strData(menmFields.intCountry), 240)
            .Notes = mgrSimplyCmn.AppendNotes(.Notes, strData(menmFields.intWebsite), 240)
            .Notes = mgrSimplyCmn.AppendNotes(.Notes, strData(menmFields.intCurrency), 240)
            .Notes = mgrSimplyCmn.AppendNotes(.Notes, strData(menmFields.intPriceListOrBusinessNumber), 240)

            ' Only Customer and Supplier set an active flag, and any other type sets neither.
            Select Case intContactType
                Case mgrGXStatic.genmContactType.Customer
                    .IsActiveCustomer = True
                Case mgrGXStatic.genmContactType.Supplier
                    .IsActiveSupplier = True
            End Select

            .Language = glbCulture.DbLanguage
        End With

        ' A contact failing IsValidForInsert is still kept when glbError.ErrorCode holds
        ' 1120009984. Otherwise Nothing makes GetFileAsList count the row as failed.
        If objContact.IsValidForInsert OrElse glbError.ErrorCode = 1120009984 Then Return objContact

        Return Nothing

    End Function
#End Region
End Class
