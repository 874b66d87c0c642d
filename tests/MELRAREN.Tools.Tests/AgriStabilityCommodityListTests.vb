Imports System.Text.RegularExpressions

''' <summary>
''' The built-in AgriStability commodity lists that the commodity picker offers
''' (mgrGXAgriStabilityCommodities.GetListBuiltIn): each entry's French label names the commodity
''' of its English name.
''' </summary>
Public Class AgriStabilityCommodityListTests

    Private Shared Function GetNumbers(ByVal strLabel As String) As String
        ' "1 000" in French is 1000; only the numbers are compared.
        Return String.Join(" ", Regex.Matches(Regex.Replace(strLabel, "(\d)[ \u00A0](\d{3})", "$1$2"), "\d+").Cast(Of Match).Select(Function(x) x.Value))
    End Function

    <Fact>
    Public Sub FrenchLivestockLabelsCarryTheWeightBandsOfTheEnglishNames()
        Try
            For Each strProvince As String In {"AB", "MB", "ON", "PE", "QC"}
                Assert.True(glbCulture.SetLanguage("en"), glbError.ErrorMessage)
                Dim lstEnglish = mgrGXAgriStabilityCommodities.GetListBuiltIn(strProvince, mgrGXStatic.genmAgriStabilityCommodityType.Livestock)
                Assert.True(glbCulture.SetLanguage("fr"), glbError.ErrorMessage)
                Dim lstFrench = mgrGXAgriStabilityCommodities.GetListBuiltIn(strProvince, mgrGXStatic.genmAgriStabilityCommodityType.Livestock)
                Assert.Equal(lstEnglish.Count, lstFrench.Count)
                For i As Integer = 0 To lstEnglish.Count - 1
                    Assert.True(GetNumbers(lstEnglish(i).Description) = GetNumbers(lstFrench(i).Description), lstEnglish(i).Description & " | " & lstFrench(i).Description)
                Next
            Next
        Finally
            glbCulture.SetLanguage("en")
        End Try
    End Sub

End Class
