''' <summary>
''' Exposes the ActiveReports section report behind an RL-1 slip.
''' </summary>
Public Interface IRL1SlipReport

    ReadOnly Property Report As GrapeCity.ActiveReports.SectionReport

End Interface
