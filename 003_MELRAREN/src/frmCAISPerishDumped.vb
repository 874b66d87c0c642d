''' <summary>
''' Shows a read-only grid of dumped crop records, one row per record in the list assigned through
''' CAISReportPerishDumped. The caller must assign the list before the form loads. The Load handler
''' formats the four columns and then copies each record's description, units, quantity and dumped
''' date into them below a header row. Hovering over the description or units column shows that
''' cell's text as a tooltip so long values can be read. The Close button closes the form.
''' </summary>
Friend Class frmCAISPerishDumped

    Inherits frmBase

    Private mbLoaded As Boolean

    Private mlstCAISReportPerishDumped As List(Of clsGXAgristabilityReportCropDumped)

    ''' <summary>
    ''' Each value is a zero-based grid column index, so FormatGrid, LoadGrid and the hover check
    ''' all depend on this order.
    ''' </summary>
    Private Enum meCols
        iDescription
        iUnits
        iQuantity
        iDateDumped
    End Enum

    Public WriteOnly Property CAISReportPerishDumped As List(Of clsGXAgristabilityReportCropDumped)
        Set(ByVal vVal As List(Of clsGXAgristabilityReportCropDumped))
            mlstCAISReportPerishDumped = vVal
        End Set
    End Property

    Private Sub frmCaisPerishDumped_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' FormatGrid has to run before LoadGrid, because it creates the columns that LoadGrid
        ' writes into.
        AESetupBase(Me)
        FillFrenchCaptions()
        SetupToolTip()
        FormatGrid()
        LoadGrid()
        AESetupResize()

        mbLoaded = True

    End Sub

    Private Sub FillFrenchCaptions()

        Text = utlMsg.GetString(-35775113, "", "", "")

        btnClose.Text = utlMsg.GetString(1700132781, "", "", "")

    End Sub

    Private Sub SetupToolTip()

        tip1.InitialDelay = 1000
        tip1.ReshowDelay = 500
        tip1.ShowAlways = False

        ' The tooltip starts empty; the hover handler sets its text only for the text columns.
        tip1.SetToolTip(cflxMain, "")

    End Sub

    Private Sub cflxMain_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxMain.MouseHover

        Try
            ' Any exception from reading the hovered cell is caught and ignored, which leaves the
            ' tooltip as it was.
            If cflxMain.MouseCol = meCols.iDescription Or cflxMain.MouseCol = meCols.iUnits Then

                tip1.SetToolTip(cflxMain, CStr(cflxMain.Item(cflxMain.MouseRow, cflxMain.MouseCol)))

            Else

                tip1.SetToolTip(cflxMain, "")

            End If

        Catch
        End Try

    End Sub

    Private Sub FormatGrid()

        ' The column count of four matches the four meCols values.
        utlFlex.FlxFmtEditable(Me.cflxMain, 4, 1)
        utlFlex.FlxFmtCol(Me.cflxMain, utlFlex.meStyle.iStringReadOnly, CInt(meCols.iDescription), utlMsg.GetString(325430988, "", "", ""), 322, True)
        utlFlex.FlxFmtCol(Me.cflxMain, utlFlex.meStyle.iStringReadOnly, CInt(meCols.iUnits), utlMsg.GetString(-1374941741, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(Me.cflxMain, utlFlex.meStyle.iQuantityReadOnly, CInt(meCols.iQuantity), utlMsg.GetString(-185188883, "", "", ""), 100, True)
        utlFlex.FlxFmtCol(Me.cflxMain, utlFlex.meStyle.iDateReadOnly, CInt(meCols.iDateDumped), utlMsg.GetString(-26160557, "", "", ""), 100, True)

    End Sub

    Private Sub LoadGrid()

        'size the grid 
        Me.cflxMain.Rows.Count = mlstCAISReportPerishDumped.Count + 1

        'load from the dumped list 
        Dim oCropDumped As clsGXAgristabilityReportCropDumped
        ' Row 0 holds the column captions, so records start at row 1. With three records the grid
        ' gets four rows and the records fill rows 1 to 3. An empty list leaves only the header,
        ' and an unassigned list fails at Count.
        Dim iRow As Integer = 1
        For Each oCropDumped In mlstCAISReportPerishDumped

            cflxMain(iRow, meCols.iDescription) = oCropDumped.Description
            cflxMain(iRow, meCols.iUnits) = oCropDumped.Units
            cflxMain(iRow, meCols.iQuantity) = oCropDumped.Quantity
            cflxMain(iRow, meCols.iDateDumped) = oCropDumped.DumpedDate
            iRow = iRow + 1

        Next

        'fix the grid 
        utlFlex.FlxFmtFixedNoSize(Me.cflxMain)

    End Sub

    Private Sub btnclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'unload the form 
        Me.Close()
    End Sub

End Class
