Partial Class rptChequeStubOnly
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
