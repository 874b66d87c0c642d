Imports System.Reflection

''' <summary>
''' The filters AEImport sends to an older data file while converting it. The file itself is read
''' through the Jet provider, which this machine lacks, so the filters are built without a file.
''' </summary>
Public Class ImportFilterTests

    <Fact>
    Public Sub EveryRemittanceTypesFilterClosesItsBrackets()
        Dim typDetails As Type = GetType(AEImport).GetNestedType("iprvRecordDetails", BindingFlags.NonPublic)
        Dim objMethod As MethodInfo = typDetails.GetMethod("GetRemitWhere", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing,
            {GetType(mgrGXStatic.genmPayrollRemittanceType), GetType(Date), GetType(Date), GetType(String), GetType(Boolean)}, Nothing)
        Dim objDetails As Object = Activator.CreateInstance(typDetails, True)

        For Each intType As mgrGXStatic.genmPayrollRemittanceType In [Enum].GetValues(GetType(mgrGXStatic.genmPayrollRemittanceType))
            Dim strWhere As String = CStr(objMethod.Invoke(objDetails, New Object() {intType, #1/1/2024#, #3/31/2024#, "AB", True}))
            Assert.True(strWhere.Count(Function(c) c = "("c) = strWhere.Count(Function(c) c = ")"c), intType.ToString() & ": " & strWhere)
        Next

        ' The records' copy of the filter, which GetRemitDates sends, takes the form settings' type.
        Dim typRecords As Type = GetType(AEImport).GetNestedType("iprvRecords", BindingFlags.NonPublic)
        objMethod = typRecords.GetMethod("GetRemitWhere", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing,
            {GetType(glbConstants.cneRemitType), GetType(Date), GetType(Date), GetType(String), GetType(Boolean)}, Nothing)
        Dim objRecords As Object = Activator.CreateInstance(typRecords, True)
        For Each intType As glbConstants.cneRemitType In [Enum].GetValues(GetType(glbConstants.cneRemitType))
            Dim strWhere As String = CStr(objMethod.Invoke(objRecords, New Object() {intType, #1/1/2024#, #3/31/2024#, "AB", True}))
            Assert.True(strWhere.Count(Function(c) c = "("c) = strWhere.Count(Function(c) c = ")"c), intType.ToString() & ": " & strWhere)
        Next
    End Sub

End Class
