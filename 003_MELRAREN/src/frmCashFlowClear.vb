Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraTreeList.Nodes

Partial Friend Class frmCashFlowClear
    Inherits frmBase

    ''' <summary>
    ''' The caller must set these before showing the dialog, since btnClear_Click hands them
    ''' straight to mgrGXCashFlow.
    ''' </summary>
    Public mlst As List(Of clsGXCashFlow)
    Public mintRow As Integer
    Public mintMonth As Integer
    
    Private Sub frmCashFlowClear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--------------------------------------------------------------------------------
        'Date Created:	06/05/2015
        'Purpose:	Form Load Event
        '--------------------------------------------------------------------------------

        AESetupBase(Me)
        '   set up form
        SetGUIStrings()
        '   fill contents

    End Sub

#Region " Clear Page "

    ''' <summary>
    ''' btnClear has DialogResult OK, so the dialog closes after this handler runs. Cancel closes it
    ''' without touching mlst.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        '--------------------------------------------------------------------------------
        'Date Created:	06/05/2015
        'Purpose:	Clear click event. Rebuild source based on selected option. 
        '--------------------------------------------------------------------------------

        Select Case True
            ' Select Case True runs only the first checked option. The radio buttons share
            ' grpClear, so exactly one is checked, and Row starts checked.
            Case CBool(rdbRow.Checked)
                mgrGXCashFlow.ClearRow(mlst, mintRow)

            Case CBool(rdbCol.Checked)
                mgrGXCashFlow.ClearMonth(mlst, mintMonth, mintRow)

            Case CBool(rdbSheet.Checked)
                ' Only the whole-sheet option resets the beginning balance; row and column clears
                ' leave it as it is.
                mgrGXCashFlow.SetBeginningBalance(mlst, False)
                mgrGXCashFlow.ClearEntire(mlst)

        End Select
        '   clear based on selections

    End Sub

#End Region

    Private Sub SetGUIStrings()
        '--------------------------------------------------------------------------------
        'Date Created:	06/05/2015
        'Purpose:	Set the strings on this screen to the user defined strings
        '--------------------------------------------------------------------------------

        Me.Text = utlMsg.GetString(2135627401, "", "", "")
        'Clear

        lblDescription.Text = utlMsg.GetString(-1687272767, "", "", "")
        'Clear the cash flow values based on the selected option.

        btnClear.Text = utlMsg.GetString(-198114990, "", "", "") 'Apply
        btnCancel.Text = utlMsg.GetString(-228243825, "", "", "") 'Cancel
        rdbSheet.Text = utlMsg.GetString(-1363797264, "", "", "") 'All
        rdbCol.Text = utlMsg.GetString(1947390905, "", "", "") 'Column
        rdbRow.Text = utlMsg.GetString(1947391395, "", "", "") 'Row
    End Sub
End Class
