''' <summary>
''' Reads a tab-separated payroll export in which EMP rows describe employees and QBP EMPLOYEE rows
''' add payroll details, and returns one clsGXEmployees per EMP row. GetList first requires at least
''' one pay type from mgrGXPayTypes, then scans every line. ProcessLine builds an employee from an
''' EMP row and keeps its raw name column in TempKey. ProcessLine2 copies dates, tax and vacation
''' values from a QBP EMPLOYEE row onto the employee whose TempKey matches. Matching searches only
''' employees already built, so an EMP row must come before its QBP EMPLOYEE row. Failures return
''' Nothing with a code in intError.
''' </summary>
Friend Class mgrQuickbooksEmployees
    Implements IAEDataExternal(Of clsGXEmployees)

    Private mintError As Integer = 0
    Private mintFailed As Integer = 0

    Private mintId As Integer

    Public ReadOnly Property intError As Integer Implements IAEDataExternal(Of clsGXEmployees).intError
        Get
            Return mintError
        End Get
    End Property

    Public ReadOnly Property intFailed As Integer
        Get
            Return mintFailed
        End Get
    End Property

    Public Function GetList(ByVal strFileName As String, Optional ByVal intContactType As mgrGXStatic.genmContactType = 0) As System.Collections.Generic.List(Of clsGXEmployees) Implements IAEDataExternal(Of clsGXEmployees).GetList
        ' *********************************************************************************
        '   Procedure:              GetList
        '   Description:            Entry point - gets a generic list of objects.
        '   Parameters:             filename-file instead of db
        '   Returns:                Generic List
        ' *********************************************************************************
        Dim objReader As System.IO.StreamReader
        Dim strLines() As String
        Dim intLine As Integer
        Dim objEmployee As clsGXEmployees
        Dim arlItems As System.Collections.Generic.List(Of clsGXEmployees)
        Dim strFields() As String

        arlItems = New System.Collections.Generic.List(Of clsGXEmployees)
        ' Cleared on each call so intError reflects only this run.
        mintError = 0

        'Make sure that there is at least one pay type available in the Pay Auto Setup.
        If mgrGXPayTypes.GetArrayListAll.Count = 0 Then
            ' Checked before the file is opened, so without any pay type the file is never read.
            mintError = -1393031441
            Return Nothing
        End If

        objReader = Nothing
        Try
            mintId = 1  'Set the ID counter for employee imports to 1 to ensure that
            'temporary ID's will match up on subsequent runs of the utility.

            objReader = New System.IO.StreamReader(strFileName, System.Text.Encoding.Default)

            ' Lines are split on CRLF, and every line is examined, since this format has no header
            ' row.
            strLines = Split(objReader.ReadToEnd, vbCrLf)
            For intLine = 0 To UBound(strLines)

                'Load Employee Records.

                If InStr(strLines(intLine), "EMP" & vbTab, CompareMethod.Binary) = 1 Then

                    ' Each line starting with "EMP" and a tab becomes a new employee. ProcessLine
                    ' reads columns up to index 23 without a length check, so a shorter EMP row
                    ' throws and ends the whole import in the Catch below.
                    objEmployee = Me.ProcessLine(strLines(intLine))
                    If objEmployee Is Nothing Then
                        mintFailed += 1  'Count every failure to insert
                    Else
                        Call arlItems.Add(objEmployee)
                    End If

                End If

                ' A line counts only when it begins with the exact text "QBP EMPLOYEE" followed by
                ' a tab. InStr compares case-sensitively and returns 1 for a match at the start.
                If InStr(strLines(intLine), "QBP EMPLOYEE" & vbTab, CompareMethod.Binary) = 1 Then

                    'Match the employee.
                    strFields = strLines(intLine).Split(Microsoft.VisualBasic.vbTab)
                    For Each objEmployee In arlItems
                        ' Matches on the raw name column (index 1) of both row kinds, exact and
                        ' case-sensitive. Only the first employee with that name is updated, and a
                        ' row matching no earlier employee is ignored without counting as failed.
                        If objEmployee.TempKey = strFields(menmFields2.intName) Then
                            ' ProcessLine2 changes the employee object already held in arlItems,
                            ' so it does not need to be added again.
                            Me.ProcessLine2(objEmployee, strLines(intLine))
                            Exit For
                        End If
                    Next

                End If

            Next

            'No employees found.
            If arlItems.Count = 0 Then
                ' A file with no EMP rows yields this code even if it has QBP EMPLOYEE rows.
                mintError = 136734025
                Return Nothing
            End If

            'Returns only the employee list.  This is modified in sub-procedure ProcessLine2 in 2006 version.
            Return arlItems

        Catch ex As System.Exception
            ' Any exception, for example a missing file, a short row or a bad number in
            ' CleanDecimal or CleanDate, abandons every employee read so far.
            mintError = -1436424044
            Return Nothing
        Finally
            If objReader IsNot Nothing Then objReader.Close()
            objReader = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds an employee from one EMP row. Names and address parts are read raw for the address
    ''' cleanup, while stored fields go through the mgrQuickbooksCmn cleaners with their length
    ''' limits.
    ''' </summary>
    Private Function ProcessLine(ByVal strLine As String) As clsGXEmployees

        Dim strFields() As String
        Dim objEmployee As New clsGXEmployees
        Dim strName As String
        Dim strFirstName As String
        Dim strLastName As String
        Dim strAddressTemp As String
        Dim strAddressFields() As String

        strFields = strLine.Split(Microsoft.VisualBasic.vbTab)
        With objEmployee
            .EmployeeID = System.Guid.NewGuid.ToString
            ' TempKey keeps the name column uncleaned so it compares equal to the same column in
            ' the QBP EMPLOYEE row.
            .TempKey = strFields(menmFields1.intName)

            strName = strFields(menmFields1.intName)
            strFirstName = strFields(menmFields1.intFirstname)
            strLastName = strFields(menmFields1.intLastname)

            .EmployeeNumber = mgrQuickbooksCmn.Clean(strFields(menmFields1.intEmpno), 10)
            .LastName = mgrQuickbooksCmn.Clean(strFields(menmFields1.intLastname), 30)
            .FirstName = mgrQuickbooksCmn.Clean(strFields(menmFields1.intFirstname), 30)
            .City = mgrQuickbooksCmn.Clean(strFields(menmFields1.intCity), 50)
            ' Unlike the other text fields, the province is mapped through CleanProvince, so an
            ' empty or unknown value becomes the business's province.
            .Province = mgrQuickbooksCmn.CleanProvince(strFields(menmFields1.intProvince))
            .PostalCode = mgrQuickbooksCmn.Clean(strFields(menmFields1.intPostcode), 16)
            ' Both phone columns keep digits only, capped at 10.
            .PhoneNumber = mgrQuickbooksCmn.CleanPhone(strFields(menmFields1.intPhone1), 10)
            .FaxNumber = mgrQuickbooksCmn.CleanPhone(strFields(menmFields1.intPhone2), 10)
            ' Spaces are removed before capping at 9 characters, so "123 456 789" is stored as
            ' "123456789".
            .SIN = mgrQuickbooksCmn.CleanSin(strFields(menmFields1.intSin), 9)

            'Concatenate alternate address fields into one.
            strAddressTemp = strFields(menmFields1.intAddr1).Trim & vbTab
            ' Five address columns are joined with tabs so the name, city, province and postal
            ' code removals work across all of them, and the later split returns exactly five
            ' parts.
            strAddressTemp = strAddressTemp & strFields(menmFields1.intAddr2).Trim & vbTab
            strAddressTemp = strAddressTemp & strFields(menmFields1.intAddr3).Trim & vbTab
            strAddressTemp = strAddressTemp & strFields(menmFields1.intAddr4).Trim & vbTab
            strAddressTemp = strAddressTemp & strFields(menmFields1.intAddr5).Trim

            '**** OMIT any part of the address that equals a previous part. ****
            If strName <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(strName) & "(?!\w)", String.Empty)
            ' After the name column is removed, the first and last names are removed as separate
            ' whole words. For example, a line "Jane Doe" ends as " " and is dropped.
            If strFirstName <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(strFirstName) & "(?!\w)", String.Empty)
            If strLastName <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(strLastName) & "(?!\w)", String.Empty)
            If .City <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.City) & "(?!\w)", String.Empty)
            If .Province <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.Province) & "(?!\w)", String.Empty)
            If .PostalCode <> String.Empty Then strAddressTemp = System.Text.RegularExpressions.Regex.Replace(strAddressTemp, "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(.PostalCode) & "(?!\w)", String.Empty)
            ' Punctuation is stripped after the removals, so remnants such as ", ." become blank.
            strAddressTemp = strAddressTemp.Replace(",", String.Empty)
            strAddressTemp = strAddressTemp.Replace(".", String.Empty)

            strAddressFields = strAddressTemp.Split(Microsoft.VisualBasic.vbTab)

            ' The first two non-empty parts fill Address1 and Address2 in column order; later
            ' non-empty parts are dropped.
            If strAddressFields(0).Trim <> String.Empty Then .Address1 = strAddressFields(0).Trim
            If strAddressFields(1).Trim <> String.Empty Then
                If .Address1 = String.Empty Then
                    .Address1 = strAddressFields(1).Trim
                Else
                    If .Address2 = String.Empty Then .Address2 = strAddressFields(1).Trim
                End If
            End If
            If strAddressFields(2).Trim <> String.Empty Then
                If .Address1 = String.Empty Then
                    .Address1 = strAddressFields(2).Trim
                Else
                    If .Address2 = String.Empty Then .Address2 = strAddressFields(2).Trim
                End If
            End If
            If strAddressFields(3).Trim <> String.Empty Then
                If .Address1 = String.Empty Then
                    .Address1 = strAddressFields(3).Trim
                Else
                    If .Address2 = String.Empty Then .Address2 = strAddressFields(3).Trim
                End If
            End If
            If strAddressFields(4).Trim <> String.Empty Then
                If .Address1 = String.Empty Then
                    .Address1 = strAddressFields(4).Trim
                Else
                    If .Address2 = String.Empty Then .Address2 = strAddressFields(4).Trim
                End If
            End If

            ' Every imported employee starts with Tag "GEN" and Status "A". ProcessLine2 changes
            ' Status to "T" when a release date is present.
            .Tag = "GEN"
            .Status = "A"


        End With

        Return objEmployee

    End Function

    ''' <summary>
    ''' Fills the payroll fields of an employee already built from its EMP row. A QBP EMPLOYEE row
    ''' shorter than 31 columns throws and ends the import in the Catch in GetList.
    ''' </summary>
    Private Sub ProcessLine2(ByRef objEmployee As clsGXEmployees, ByVal strLine As String)

        Dim strFields() As String

        strFields = strLine.Split(Microsoft.VisualBasic.vbTab)
        With objEmployee
            ' Dates are read as year-month-day from their first 10 characters, and empty columns
            ' give glbConstants.cndtEmptyDate.
            .DateOfBirth = mgrQuickbooksCmn.CleanDate(strFields(menmFields2.intDob), 10)
            ' The tax table is the first two characters of this row's province column, with no
            ' lookup.
            .TaxTable = mgrQuickbooksCmn.Clean(strFields(menmFields2.intProvince), 2)
            ' Pay frequency words become periods per year, so "Biweekly" gives "26".
            .PayCycle = mgrQuickbooksCmn.CleanPayPeriod(strFields(menmFields2.intPayperiod))
            .DateHired = mgrQuickbooksCmn.CleanDate(strFields(menmFields2.intHiredate), 10)
            .DateTerminated = mgrQuickbooksCmn.CleanDate(strFields(menmFields2.intReleasedate), 10)
            ' Any non-empty release date marks the employee terminated.
            If .DateTerminated <> glbConstants.cndtEmptyDate Then .Status = "T"
            ' Only the first character of the carry-vacation column is kept.
            .RetainVacationPay = mgrQuickbooksCmn.Clean(strFields(menmFields2.intCarryvac), 1)
            ' Accrued vacation and the federal TD1 claim are parsed as decimals, with commas
            ' removed; an empty column gives 0.
            .AccruedVacationPay = mgrQuickbooksCmn.CleanDecimal(strFields(menmFields2.intVaccrd))
            .TD1ClaimFederal = mgrQuickbooksCmn.CleanDecimal(strFields(menmFields2.intTd1Claim))
        End With

    End Sub

    ''' <summary>
    ''' Zero-based columns of an EMP row. Column 0 holds the EMP label, and only the name, address,
    ''' phone, SIN and employee number columns are read.
    ''' </summary>
    Private Enum menmFields1 As Integer
        intEmpLabel = 0
        intName = 1
        intRefnum = 2
        intTimestamp = 3
        intInit = 4
        intAddr1 = 5
        intAddr2 = 6
        intAddr3 = 7
        intAddr4 = 8
        intAddr5 = 9
        intCity = 10
        intProvince = 11
        intCountry = 12
        intPostcode = 13
        intSin = 14
        intEmpno = 15
        intPhone1 = 16
        intPhone2 = 17
        intEmail = 18
        intNote = 19
        intNotepad = 20
        intFirstname = 21
        intMidinit = 22
        intLastname = 23
        intSalutation = 24
        intCustfld1 = 25
        intCustfld2 = 26
        intCustfld3 = 27
        intCustfld4 = 28
        intCustfld5 = 29
        intCustfld6 = 30
        intCustfld7 = 31
        intCustfld8 = 32
        intCustfld9 = 33
        intCustfld10 = 34
        intCustfld11 = 35
        intCustfld12 = 36
        intCustfld13 = 37
        intCustfld14 = 38
        intCustfld15 = 39
        intHidden = 40
        intDelcount = 41

    End Enum

    ''' <summary>
    ''' Zero-based columns of a QBP EMPLOYEE row. Column 1 is the name used for matching.
    ''' </summary>
    Private Enum menmFields2 As Integer
        intQbpEmployeeLabel = 0
        intName = 1
        intRefnum = 2
        intTimestamp = 3
        intPayperiod = 4
        intClas = 5
        intProvince = 6
        intNumcustom = 7
        intNumhourly = 8
        intSickaccrl = 9
        intSickrate = 10
        intSickaccrd = 11
        intSickused = 12
        intVacaccrl = 13
        intVacrate = 14
        intVaccrd = 15
        intDob = 16
        intHiredate = 17
        intReleasedate = 18
        intTd1Claim = 19
        intQueallow = 20
        intFedextra = 21
        intEifactor = 22
        intFedtax = 23
        intCpp = 24
        intQpp = 25
        intEi = 26
        intQuetax = 27
        intTimecard = 28
        intCarrysick = 29
        intCarryvac = 30
        intSickperpay = 31
        intVacperpay = 32
        intDeceased = 33
        intPpip = 34
        intQueextra = 35
        intRoecode = 36
        intGender = 37
        intOccupation = 38
        intQhsf = 39
        intCnt = 40

    End Enum


End Class
