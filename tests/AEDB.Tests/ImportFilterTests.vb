Imports System.Reflection

''' <summary>
''' The filters AEImport sends to an older data file while converting it. The file itself is read
''' through the Jet provider, which this machine lacks, so the filters are built without a file.
''' </summary>
Public Class ImportFilterTests

    <Fact>
    Public Sub EveryRemittanceTypesFilterClosesItsBrackets()
        ' The details' filter takes the payroll remittance type; the records' copy, which
        ' GetRemitDates sends, takes the form settings' type.
        For Each objCopy In {Tuple.Create("iprvRecordDetails", GetType(mgrGXStatic.genmPayrollRemittanceType)), Tuple.Create("iprvRecords", GetType(glbConstants.cneRemitType))}
            Dim typFilter As Type = GetType(AEImport).GetNestedType(objCopy.Item1, BindingFlags.NonPublic)
            Dim objMethod As MethodInfo = typFilter.GetMethod("GetRemitWhere", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing,
                {objCopy.Item2, GetType(Date), GetType(Date), GetType(String), GetType(Boolean)}, Nothing)
            Dim objFilter As Object = Activator.CreateInstance(typFilter, True)

            For Each intType In [Enum].GetValues(objCopy.Item2)
                Dim strWhere As String = CStr(objMethod.Invoke(objFilter, New Object() {intType, #1/1/2024#, #3/31/2024#, "AB", True}))
                Assert.True(strWhere.Count(Function(c) c = "("c) = strWhere.Count(Function(c) c = ")"c), objCopy.Item1 & " " & intType.ToString() & ": " & strWhere)
            Next
        Next
    End Sub

End Class
