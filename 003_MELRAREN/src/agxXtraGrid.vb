' Grid control that registers the agxXtraGridRptView view alongside the base views, so that view
' type can be chosen for this grid.
Option Strict On
Option Explicit On

Imports DevExpress.XtraGrid

<System.ComponentModel.ToolboxItem(True)> _
Public Class agxXtraGrid
    Inherits DevExpress.XtraGrid.GridControl

    Public Sub New()
    End Sub

    Protected Overrides Sub RegisterAvailableViewsCore(ByVal collection As DevExpress.XtraGrid.Registrator.InfoCollection)
        MyBase.RegisterAvailableViewsCore(collection)
        collection.Add(New agxXtraGridRptView.Registrator)
    End Sub
End Class
