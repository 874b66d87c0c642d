' Shows one fiscal year's unharvested acres records in a grid and lets the user add, edit and
' delete them through a separate edit dialog. InitializeForm stores the fiscal year, sets
' captions, loads the records into mlstAcresUnharvested, formats the grid and fills it. Grid row 0
' is the header, so grid row r shows list item r-1, and every change must update the list and the
' grid together. Changes stay in memory until the form closes, when the whole list is handed to
' the manager for saving.
Imports GrapeCity.ActiveReports
Friend Class frmCAISCropUnsal
    Inherits frmBase

    Implements IAEForm

    ''' <summary>
    ''' Grid column indexes, in the same order as the tab-separated fields that GetRow builds.
    ''' </summary>
    Private Enum meCols
        iCode
        iCommodity
        iAcres
    End Enum

    Private mlstAcresUnharvested As List(Of clsGXAgriStabilityAcresUnharvested)
    Private mbGridQuiet As Boolean
    Private mobjFiscalYear As clsGXFiscalYears
    ''' <summary>
    ''' The interface overload only shows a message and returns False, so callers must use the
    ''' overload that takes a fiscal year.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        MsgBox("Call the other InitializeForm.")
    End Function

    ''' <summary>
    ''' The fiscal year must be set before GetData runs, and FormatGrid must run before LoadList so
    ''' the columns exist when rows are added.
    ''' </summary>
    Public Function InitializeForm(ByVal objFiscalYear As clsGXFiscalYears) As Boolean
        mobjFiscalYear = objFiscalYear
        AESetupBase(Me)

        FillFrenchCaptions()

        GetData()
        FormatGrid()
        LoadList()

        Return True
    End Function

    Private Sub FillFrenchCaptions()
        Me.Text = utlMsg.GetString(utlMsgBase.frmCaisCropUnsal.Title, "", "", "")
        btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose, "", "", "")
        btnAdd.Text = utlMsg.GetString(utlMsgBase.frmCaisCropUnsal.btnAdd, "", "", "")
        btnEdit.Text = utlMsg.GetString(utlMsgBase.frmCaisCropUnsal.btnEdit, "", "", "")
        btnDelete.Text = utlMsg.GetString(utlMsgBase.frmCaisCropUnsal.btnDelete, "", "", "")
    End Sub

    Private mbActivated As Boolean
    ''' <summary>
    ''' Only the first activation moves focus to the grid, so later reactivations leave focus where
    ''' the user put it.
    ''' </summary>
    Private Sub frmCaisCropUnsal_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If mbActivated = False Then
            cflxMain.Focus()
        End If
        mbActivated = True
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click
        Edit()
    End Sub

    Private Sub cflxMain_DoubleClick(sender As Object, e As System.EventArgs) Handles cflxMain.DoubleClick
        ' A row count of 1 means the grid holds only the header row, so there is nothing to edit.
        If cflxMain.Rows.Count = 1 Then
            Exit Sub
        End If
        Edit()
    End Sub

    Private Sub cflxMain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cflxMain.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                Edit()
        End Select
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click
        Add()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        Delete()
    End Sub

    Private Sub GetData()
        mlstAcresUnharvested = prvGXAgriStabilityAcresUnharvested.GetListByFiscalYearID(mobjFiscalYear.FiscalYearID)
    End Sub

    Private Sub LoadList()
        ' Setting the row count to 1 removes every data row but keeps the header.
        cflxMain.Rows.Count = 1

        For Each obj In mlstAcresUnharvested
            cflxMain.AddItem(GetRow(obj))
        Next

        If cflxMain.Rows.Count > 1 Then
            cflxMain.Select(1, 0)
        End If

        Enable()
    End Sub

    ''' <summary>
    ''' Looks up the commodity by its ID to get the code and description, then joins code,
    ''' description and acres with tabs to fill the three columns.
    ''' </summary>
    Private Function GetRow(ByRef obj As clsGXAgriStabilityAcresUnharvested) As String
        Dim objComm As clsGXAgriStabilityCommodities = mgrGXAgriStabilityCommodities.GetByKey(obj.AgriStabilityCommodityID)
        GetRow = objComm.AgriStabilityCode.ToString & vbTab &
                 objComm.Description & vbTab &
                 obj.Acres.ToString & vbTab
    End Function

    Private Sub Edit()
        ' Grid row 3, for example, maps to list index 2; the header row and rows past the list
        ' have no record.
        If cflxMain.Row < 1 OrElse cflxMain.Row > mlstAcresUnharvested.Count Then
            Exit Sub
        End If

        Dim frm As New frmCAISCropUnsalEdit
        Dim i = mlstAcresUnharvested(cflxMain.Row - 1)

        frm.AgriStabilityAcresUnharvested = i
        frm.FiscalYear = mobjFiscalYear

        ' The dialog edits the record object in place, so on OK only the row text is redrawn by
        ' selecting columns 0 to iAcres and assigning Clip.
        If frm.ShowDialog(i) = Windows.Forms.DialogResult.OK Then
            cflxMain.Select(cflxMain.Row, 0, cflxMain.Row, meCols.iAcres)
            cflxMain.Clip = GetRow(i)
        End If
        frm.Dispose()
    End Sub

    Private Sub Add()
        Dim frm As New frmCAISCropUnsalEdit

        frm.FiscalYear = mobjFiscalYear

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Appending to both the list and the grid keeps the row-to-index mapping intact.
            mlstAcresUnharvested.Add(frm.AgriStabilityAcresUnharvested)
            cflxMain.AddItem(GetRow(frm.AgriStabilityAcresUnharvested))
            cflxMain.Select(cflxMain.Rows.Count - 1, 0)
            Enable()
        End If
        frm.Dispose()
    End Sub

    Private Sub Delete()
        ' With three data rows, deleting row 3 leaves a row count of 3, so iRow is clamped to 2;
        ' deleting the only row clamps it to the header row 0.
        Dim iRow = cflxMain.Row

        mlstAcresUnharvested.RemoveAt(cflxMain.Row - 1)
        cflxMain.RemoveItem(cflxMain.Row)
        LoadList()
        If iRow > cflxMain.Rows.Count - 1 Then
            iRow = cflxMain.Rows.Count - 1
        End If

        cflxMain.Select(iRow, 0)
    End Sub

    Private Sub Enable()
        ' Edit and Delete are enabled only while at least one data row exists.
        If cflxMain.Rows.Count > 1 Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

        btnAdd.Enabled = True
    End Sub

    Private Sub FormatGrid()
        mbGridQuiet = True

        utlFlex.FlxFmt(cflxMain, 3, 1)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iCode, utlMsg.GetString(utlMsgBase.frmCaisCropUnsal.iCode, "", "", ""), 200, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iCommodity, utlMsg.GetString(utlMsgBase.frmCaisCropUnsal.iCommodity, "", "", ""), 350, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iAcres, utlMsg.GetString(utlMsgBase.frmCaisCropUnsal.iAcres, "", "", ""), 68, True)

        mbGridQuiet = False
    End Sub

    ''' <summary>
    ''' Every close saves the full list, including all adds, edits and deletes made while the form
    ''' was open.
    ''' </summary>
    Private Sub BaseForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mgrGXAgriStability.UpdateCAISCropUnsalvageable(mlstAcresUnharvested, mobjFiscalYear)
    End Sub

End Class
