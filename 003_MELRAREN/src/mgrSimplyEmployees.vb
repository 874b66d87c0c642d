' Reads a comma-separated employee export and turns each data row into a clsGXEmployees record.
' GetList first requires at least one pay type from mgrGXPayTypes, then checks that the third
' header field reads "Employees". It then passes each non-empty line from the third on to
' ProcessLine, which builds the record through the mgrSimplyCmn helpers. Rows that throw are
' counted in mintFailed, while file-level failures set mintError and return Nothing.
Imports System.IO
Friend Class mgrSimplyEmployees
    Implements IAEDataExternal(Of clsGXEmployees)

#Region "   Enumerations"
    Private Enum menmFields
        'This is a zero relative file, so we define
        'the numbers according to the actual position in the file.
        intEmployee
        intStreet1
        intStreet2
        intCity
        intProvince
        intPostalCode
        intPhone1
        intPhone2
        intSIN
        intBirthDate
        intHireDate
        intTaxTable
        intPayPeriodsPerYear
    End Enum

#End Region
#Region "   Variables"
    Private mintError As Integer = 0
    Private mintFailed As Integer = 0

    'Mini GUID. Doesn't have to be 100% unique
    Private mintId As Integer

#End Region
#Region "   Properties"
    Public ReadOnly Property intFailed() As Integer
        Get
            Return mintFailed
        End Get
    End Property

    Public ReadOnly Property intError() As Integer Implements IAEDataExternal(Of clsGXEmployees).intError
        Get
            Return mintError
        End Get
    End Property
#End Region

#Region "   Functions"
    Public Function GetList(ByVal strFileName As String, Optional ByVal intContactType As mgrGXStatic.genmContactType = CType(0, mgrGXStatic.genmContactType)) As List(Of clsGXEmployees) Implements IAEDataExternal(Of clsGXEmployees).GetList
        Dim srdText As StreamReader = Nothing
        Dim strLines As String()
        Dim intIndex As Integer
        Dim objEmployee As clsGXEmployees
        Dim objList As List(Of clsGXEmployees) = New List(Of clsGXEmployees)

        ' Checked before the file is opened, so with no pay types the file is never read.
        If mgrGXPayTypes.GetArrayListAll.Count = 0 Then
            mintError = -1393031441
            Return Nothing
        End If

        Try
            mintId = 1

            srdText = New StreamReader(strFileName, System.Text.Encoding.Default)
            strLines = Split(srdText.ReadToEnd(), vbCrLf)

            'The following check is done so that we make sure the file corresponds
            'to the chosen contact type.
            If strLines(0).Split(","c)(2) <> "Employees" Then
                mintError = -1020942313
                Return Nothing
            End If

            ' Index 1 is skipped as in the contacts import, so data starts at index 2.
            For intIndex = 2 To UBound(strLines)
                If strLines(intIndex) <> String.Empty Then
                    ' ProcessLine never returns Nothing. A bad row throws instead, which is caught
                    ' here so that the row is counted as rejected and the import goes on.
                    Try
                        objEmployee = ProcessLine(strLines(intIndex))
                    Catch
                        objEmployee = Nothing
                    End Try

                    If objEmployee Is Nothing Then
                        mintFailed += 1
                    Else
                        objList.Add(objEmployee)
                    End If
                End If
            Next

            ' No accepted rows, whether the file had none or all of them failed, is reported as an
            ' error.
            If objList.Count = 0 Then
                mintError = 136734025
                Return Nothing
            End If

            Return objList

        Catch ex As Exception
            ' Reached for a missing or unreadable file or a short header, and rows already parsed
            ' are discarded.
            mintError = -1436424044
            Return Nothing

        Finally
            If srdText IsNot Nothing Then srdText.Close()
            srdText = Nothing
        End Try

    End Function

    Private Function ProcessLine(ByVal strLine As String) As clsGXEmployees
        Dim strFirstName As String = String.Empty
        Dim strLastName As String = String.Empty
        Dim strData() As String
        Dim objEmployee As clsGXEmployees

        ' Fields are read at menmFields positions 0 to 12, so a row with fewer than 13 fields
        ' throws.
        strData = utlCmn.SplitSpecial(strLine, ",", """")
        objEmployee = New clsGXEmployees()

        With objEmployee
            ' Accepts both "Last,First" and space-separated "First ... Last" names.
            mgrSimplyCmn.ProcessName(strData(menmFields.intEmployee), strFirstName, strLastName)
            .LastName = mgrSimplyCmn.Clean(strLastName, 30)
            .FirstName = mgrSimplyCmn.Clean(strFirstName, 30)
            ' Every imported employee gets the same EmployeeNumber "0".
            .EmployeeNumber = "0"
            'Force a GUID as ID
            .EmployeeID = Guid.NewGuid.ToString
            .Address1 = mgrSimplyCmn.Clean(strData(menmFields.intStreet1), 50)
            .Address2 = mgrSimplyCmn.Clean(strData(menmFields.intStreet2), 50)
            .City = mgrSimplyCmn.Clean(strData(menmFields.intCity), 50)
            ' A blank province, or one the lookup cannot match, falls back to the business
            ' province. The tax table column below uses the same rule.
            .Province = mgrSimplyCmn.CleanProvince(strData(menmFields.intProvince))
            .PostalCode = mgrSimplyCmn.Clean(strData(menmFields.intPostalCode), 16)
            ' Phones keep up to 13 digits here, against 10 in the contacts import.
            .PhoneNumber = mgrSimplyCmn.CleanPhone(strData(menmFields.intPhone1), 13)
            .FaxNumber = mgrSimplyCmn.CleanPhone(strData(menmFields.intPhone2), 13)
            ' Only trimmed and cut to 9 characters, with no spaces or dashes removed.
            .SIN = mgrSimplyCmn.Clean(strData(menmFields.intSIN), 9)
            ' Dates must be month/day/year. The text is cut to 10 characters first, and an
            ' unparsable date throws and rejects the row.
            .DateOfBirth = mgrSimplyCmn.CleanDate(strData(menmFields.intBirthDate), 10)
            .DateHired = mgrSimplyCmn.CleanDate(strData(menmFields.intHireDate), 10)
            .TaxTable = mgrSimplyCmn.CleanProvince(strData(menmFields.intTaxTable))

            ' The pay periods column is stored as text, not converted to a number.
            .PayCycle = mgrSimplyCmn.Clean(strData(menmFields.intPayPeriodsPerYear), 10)
            .Tag = "GEN"
            .Status = "A"
            .RetainVacationPay = "N"
        End With

        Return objEmployee

    End Function

#End Region
End Class
