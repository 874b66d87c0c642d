' Contract for a report built on an ActiveReports section document: it exposes its state, document
' and data source, and it can be cloned and run.
Imports GrapeCity.ActiveReports.SectionReport
Imports GrapeCity.ActiveReports.Document

Friend Interface IAEActiveReport

  ReadOnly Property agxState As ReportState
  ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument
  Property agxDataSource As Object
  Function agxClone() As IAEActiveReport
  Sub agxRun()

End Interface
