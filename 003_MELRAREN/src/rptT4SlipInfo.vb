' Declares a friend class with no members of its own, importing the ActiveReports namespace.
Imports GrapeCity.ActiveReports
Friend Class rptT4SlipInfo

End Class
