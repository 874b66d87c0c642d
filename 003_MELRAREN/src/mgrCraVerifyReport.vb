''' <summary>
''' Writes three verification CSV files to the desktop: deduction rates, HSF rows and WCB rows, all
''' fetched through mgrCraExport. Run sorts the deductions, labels blank provinces as "FD", and
''' names each file with the effective date of the first deduction. GenerateCsv uses reflection to
''' turn any list into CSV, keeping only the listed properties in the listed order. CsvField quotes
''' each value.
''' </summary>
Class mgrCraVerifyReport
    Public Shared Sub Run()
        ' Fixes the order of deduction types within a province; a type not in this list gets
        ' IndexOf -1 and sorts first.
        Dim includes = New List(Of DeductionType) From {
            DeductionType.FederalTax,
            DeductionType.AdditionalTaxFederal,
            DeductionType.AdditionalTaxQuebec,
            DeductionType.ProvincialTax,
            DeductionType.ProvincialTaxQuebec,
            DeductionType.Cpp,
            DeductionType.Qpp,
            DeductionType.Ei,
            DeductionType.ProvincialParentalInsurancePlan,
            DeductionType.CustomDeduction
        }

        ' Sorting runs before blank provinces are relabeled, so those rows keep their sorted
        ' position even though they show "FD".
        Dim deds = mgrCraExport.GetDeductions().OrderBy(Function(x) x.Province).ThenBy(Function(x) includes.IndexOf(x.Type)).ThenBy(Function(x) x.Name).ThenBy(Function(x) x.Max).ToList()

        For Each x In deds.Where(Function(n) String.IsNullOrWhiteSpace(n.Province))
            x.Province = "FD"
        Next

        Dim hsf = mgrCraExport.GetHsf()
        Dim wcb = mgrCraExport.GetWcb().OrderBy(Function(x) x.Province).ToList()

        ' Only the first 10 characters of the start date are parsed, and that date forms the
        ' yyyyMMdd file-name suffix.
        Dim effectiveDate = DateTime.Parse(deds.FirstOrDefault().EffectiveStartDate.Substring(0, 10))
        IO.File.WriteAllText(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), $"PayrollDeductionRatesVerify{effectiveDate:yyyyMMdd}.csv"), GenerateCsv(deds, New List(Of String) From {"Province", "Type", "Name", "Rate", "Max", "Amount", "MaxInsurableEarnings", "Constant", "Exemption"}))
        IO.File.WriteAllText(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), $"PayrollHsfVerify{effectiveDate:yyyyMMdd}.csv"), GenerateCsv(hsf, New List(Of String) From {"MinRate", "MaxRate", "BaseRate", "VariableRate", "PayrollTotalMin", "PayrollTotalMax"}))
        IO.File.WriteAllText(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), $"PayrollWcbVerify{effectiveDate:yyyyMMdd}.csv"), GenerateCsv(wcb, New List(Of String) From {"Province", "Max", "NameEnglish", "NameFrench"}))
    End Sub

    Private Shared Function GenerateCsv(Of T)(objs As List(Of T), include As List(Of String)) As String
        ' Include names that match no property are dropped without error.
        Dim props = GetType(T).GetProperties().ToList().Where(Function(x) include.Contains(x.Name)).OrderBy(Function(x) include.IndexOf(x.Name)).ToArray()

        Dim head = ""
        For Each prop In props
            head += $"{prop.Name},"
        Next
        head = head.TrimEnd(","c)

        Dim bodyValues As New List(Of String)
        For Each obj In objs
            Dim bodyArr As New List(Of String)

            For Each prop In props
                Dim val = prop.GetValue(obj)
                Dim valStr = ""
                ' A Nothing value becomes an empty field.
                If (val IsNot Nothing) Then
                    Select Case prop.PropertyType
                        Case GetType(DateTime)
                            valStr = DirectCast(val, DateTime).ToString("yyyy-MM-dd")
                        Case GetType(Double)
                            ' Rounds to two decimals in the current culture, e.g. 0.0595 becomes
                            ' "0.06".
                            valStr = DirectCast(val, Double).ToString("0.00")
                        Case Else
                            valStr = val.ToString()
                    End Select
                End If

                bodyArr.Add(CsvField(valStr))
            Next

            Dim line = $"{String.Join(",", bodyArr)}"

            bodyValues.Add(line)
        Next

        ' An empty list yields the header followed by one newline.
        Return head & vbNewLine & String.Join(vbNewLine, bodyValues)
    End Function

    Private Shared Function CsvField(value As String) As String
        ' A value containing a comma, quote, CR or LF is wrapped in quotes with inner quotes
        ' doubled, e.g. a"b becomes "a""b".
        If value.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return value
        Return """" & value.Replace("""", """""") & """"
    End Function
End Class
