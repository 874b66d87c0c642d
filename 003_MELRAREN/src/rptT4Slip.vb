' Designer-generated part of a section report, holding a picture control, a clsLinqT4 object and
' named decimal box values.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class rptT4Slip
    Inherits GrapeCity.ActiveReports.SectionReport

    Dim picT4flat As GrapeCity.ActiveReports.SectionReportModel.Picture
    Dim mobjT4 As clsLinqT4
    Dim mlstOtherBoxes As IEnumerable(Of (boxname As String, boxvalue As Decimal))
End Class
