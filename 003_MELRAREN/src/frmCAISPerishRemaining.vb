''' <summary>
''' Shows a read-only three-column grid of remaining perishable items, one row per record in the
''' list assigned through CAISReportPerishRemaining. The list must be set before the form loads. The
''' Load handler formats the description, units and quantity columns, then fills them in list order
''' below a header row. Unlike the dumped-crops form, this form sets no tooltip.
''' </summary>
Friend Class frmCAISPerishRemaining

    Inherits frmBase

    Private mbLoaded As Boolean

    Private mlstCAISReportPerishRemaining As List(Of clsGXAgristabilityReportPerishSale)

    ''' <summary>
    ''' Each value is the zero-based column index used by FormatGrid and LoadGrid.
    ''' </summary>
    Private Enum meCols
        iDescription
        iUnits
        iQuantity
    End Enum

    Public WriteOnly Property CAISReportPerishRemaining As List(Of clsGXAgristabilityReportPerishSale)
        Set(ByVal vVal As List(Of clsGXAgristabilityReportPerishSale))
            mlstCAISReportPerishRemaining = vVal
        End Set
    End Property

    Private Sub frmCaisPerishRemaining_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)
        FillFrenchCaptions()
        FormatGrid()
        LoadGrid()
        AESetupResize()

        mbLoaded = True

    End Sub

    Private Sub FillFrenchCaptions()

        Text = utlMsg.GetString(1314266392, "", "", "")

        btnClose.Text = utlMsg.GetString(1826152478, "", "", "")


    End Sub

    Private Sub FormatGrid()

        ' The column count of three matches the three meCols values.
        utlFlex.FlxFmtEditable(Me.cflxMain, 3, 2)
        utlFlex.FlxFmtCol(Me.cflxMain, utlFlex.meStyle.iStringReadOnly, CInt(meCols.iDescription), utlMsg.GetString(-1479079391, "", "", ""), 300, True)
        utlFlex.FlxFmtCol(Me.cflxMain, utlFlex.meStyle.iStringReadOnly, CInt(meCols.iUnits), utlMsg.GetString(284058892, "", "", ""), 70, True)
        utlFlex.FlxFmtCol(Me.cflxMain, utlFlex.meStyle.iQuantityReadOnly, CInt(meCols.iQuantity), utlMsg.GetString(-31277084, "", "", ""), 90, True)

    End Sub

    Private Sub LoadGrid()

        'size the grid 
        Me.cflxMain.BeginUpdate()
        ' The grid gets a header row plus one row per item, so five items give six rows.
        ' BeginUpdate above suspends redraw while the rows are sized and filled, and EndUpdate at
        ' the end resumes it.
        Me.cflxMain.Rows.Count = mlstCAISReportPerishRemaining.Count + 1

        'load from the remaining list 
        Dim oGXAGristabilityReportPerishSale As clsGXAgristabilityReportPerishSale
        ' Row 0 is the header, so the first item goes to row 1.
        Dim iRow As Integer = 1
        For Each oGXAGristabilityReportPerishSale In mlstCAISReportPerishRemaining

            cflxMain(iRow, meCols.iDescription) = oGXAGristabilityReportPerishSale.Description
            cflxMain(iRow, meCols.iUnits) = oGXAGristabilityReportPerishSale.Units
            cflxMain(iRow, meCols.iQuantity) = oGXAGristabilityReportPerishSale.Quantity
            iRow = iRow + 1

        Next

        Me.cflxMain.EndUpdate()

    End Sub

End Class
