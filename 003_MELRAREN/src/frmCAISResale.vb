''' <summary>
''' PEI AgriStability: picks the inventory accounts whose sales in the fiscal year are resales
''' (left out of the perishable sales). Opened from frmCAIS's Resale button; on OK the year's
''' list is replaced through mgrGXAgriStability.UpdateResaleAccounts.
''' </summary>
Friend Class frmCAISResale
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Order must match the agxAddCol calls in GridFormat.
    ''' </summary>
    Public Enum menmCols
        intAccountID
        intDescription
    End Enum

    Private mobjFiscalYear As clsGXFiscalYears
    Private mlstAccounts As List(Of clsGXAccounts)
    Private mblnInitialized As Boolean = False

    ''' <summary>
    ''' The fiscal year whose resale accounts are shown; set before the dialog opens.
    ''' </summary>
    Public Property FiscalYear() As clsGXFiscalYears
        Get
            Return mobjFiscalYear
        End Get
        Set(ByVal value As clsGXFiscalYears)
            mobjFiscalYear = value
        End Set
    End Property

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        If mblnInitialized Then Return True
        Try
            AESetupBase(Me)
            SetGuiStrings()
            GridFormat()
            GridFill()
            AESetupResize()
            mblnInitialized = True
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub frmCAISResale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not InitializeForm() Then
            glbError.ShowError()
            Me.Close()
        End If
    End Sub

    Private Sub SetGuiStrings()
        ' The caption of frmCAIS's Resale button, without its accelerator.
        Me.Text = Replace(utlMsg.GetString(1197925767, "", "", ""), "&", "")
        lblHeader.agxText = Me.Text & " - " & mobjFiscalYear.FiscalYearString
        btnOk.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel, "", "", "")
        btnAll.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAll, "", "", "")
    End Sub

    Private Sub GridFormat()
        With flxGrid
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(0)
            .agxSetRowCount(0)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iString, "", 250, True)
            .agxExtendLastCol = True
        End With
    End Sub

    ''' <summary>
    ''' The postable inventory accounts (type V, the only type a resale account may have), checked
    ''' when they are on the year's resale list.
    ''' </summary>
    Private Sub GridFill()
        Dim lstResale As List(Of clsGXAgriStabilityPEIResaleAccounts) = mgrGXAgriStability.GetResaleAccounts(mobjFiscalYear.FiscalYearID)
        mlstAccounts = mgrGXAccounts.GetAccountsByType("V", True)

        flxGrid.agxRedrawOff()
        flxGrid.agxClearRows()
        For Each objAccount As clsGXAccounts In mlstAccounts
            Dim intRow As Integer = flxGrid.agxAddRow()
            flxGrid(intRow, menmCols.intAccountID) = objAccount.AccountID
            flxGrid(intRow, menmCols.intDescription) = objAccount.AccountString
            If lstResale.Exists(Function(x) x.AccountID = objAccount.AccountID) Then
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
            Else
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
            End If
        Next
        If flxGrid.agxRowCount > 0 Then flxGrid.agxSelect(flxGrid.agxFirstRow, menmCols.intDescription, False)
        flxGrid.agxRedrawOn()
    End Sub

    Private Sub flxGrid_agxClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGrid.agxClick
        If flxGrid.agxGetCellCheck(e.Row, menmCols.intDescription) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
            flxGrid.agxSetCellCheck(e.Row, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
        Else
            flxGrid.agxSetCellCheck(e.Row, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Checks every unchecked row; only when all were checked already does it uncheck them all.
    ''' </summary>
    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles btnAll.Click
        Dim intChecked As Integer = 0
        For intRow As Integer = flxGrid.agxFirstRow To flxGrid.agxLastRow
            If flxGrid.GetCellCheck(intRow, menmCols.intDescription) = C1.Win.C1FlexGrid.CheckEnum.Unchecked Then
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
                intChecked += 1
            End If
        Next
        If intChecked = 0 Then
            For intRow As Integer = flxGrid.agxFirstRow To flxGrid.agxLastRow
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
            Next
        End If
    End Sub

    ''' <summary>
    ''' OK replaces the year's resale list with the checked accounts; a failed save keeps the
    ''' dialog open.
    ''' </summary>
    Private Sub frmCAISResale_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK Then Exit Sub

        Dim lstResale As New List(Of clsGXAgriStabilityPEIResaleAccounts)
        For intRow As Integer = flxGrid.agxFirstRow To flxGrid.agxLastRow
            If flxGrid.agxGetCellCheck(intRow, menmCols.intDescription) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                Dim objResale As New clsGXAgriStabilityPEIResaleAccounts
                objResale.AccountID = CStr(flxGrid(intRow, menmCols.intAccountID))
                objResale.FiscalYearID = mobjFiscalYear.FiscalYearID
                lstResale.Add(objResale)
            End If
        Next

        If Not mgrGXAgriStability.UpdateResaleAccounts(lstResale, mobjFiscalYear) Then
            e.Cancel = True
        End If
    End Sub

End Class
