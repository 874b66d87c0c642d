' Builds the current conversion settings: a fixed data file name and tool version, and language fr
' when the business's GST tax name is TPS in any letter case, otherwise en.
Option Explicit On
Option Strict On

Friend Class mgrConvertSettings


    Public Shared Function Current() As clsConvertSettings

        Dim strTaxName As String
        Dim objConvertSettings As clsConvertSettings

        strTaxName = mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.GST)
        objConvertSettings = New clsConvertSettings

        objConvertSettings.DataFileName = "Test"
        objConvertSettings.Language = CStr(IIf(LCase(strTaxName) = "tps", "fr", "en"))
        objConvertSettings.ToolVersion = "1"

        Return objConvertSettings

    End Function

End Class
