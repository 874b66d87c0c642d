' A modal picker lists the memorized transactions for one source screen and lets the user select,
' edit or delete one. Callers use the ShowDialog overload with a source string, which fetches the
' list before the base dialog opens and Load formats the grid, fills it and sets button states.
' The record chosen is read through MemorizedTransaction once the dialog returns OK. Grid row 0 is
' the header, so a row count of one means the list is empty. After an edit or delete the list is
' refetched, the grid rebuilt and the buttons reset, in that order.
Option Explicit On

Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Friend Class frmGXMemorizedSelect
    Inherits frmBase

#Region " Member Properties "

    Private mlstMemorized As New List(Of clsGXMemorizedTransactions)

    Private mstrSource As String
    ''' <summary>
    ''' Index 0 is the blank header of the hidden ID column; index 1 becomes "Nom" in
    ''' FillFrenchCaptions, which runs before FormatGrid reads it.
    ''' </summary>
    Private mastrCols() As String = {"", "Name"}
    Private mobjMemorizedTransaction As clsGXMemorizedTransactions
    ''' <summary>
    ''' Set by EnableYearEnd so that later FormatBtn calls keep Delete disabled even when rows
    ''' exist.
    ''' </summary>
    Private mblnYERestrict As Boolean = False

#End Region

    Private Enum menmCols
        ID
        Name
    End Enum


#Region " Public Interface "

    Public ReadOnly Property MemorizedTransaction As clsGXMemorizedTransactions
        Get
            Return mobjMemorizedTransaction
        End Get
    End Property

    ''' <summary>
    ''' GetData must run before the base ShowDialog because the Load handler builds the grid from
    ''' mlstMemorized.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal stSource As String)
        mstrSource = stSource
        GetData()
        MyBase.ShowDialog()
    End Sub

#End Region

    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)

        cflxName.agxSetFilter(lblFilter, txtFilter, 1, -1)

        FillFrenchCaptions()

        FormatGrid()
        LoadGrid()
        FormatBtn()
        ' Runs after FormatBtn, so its Delete setting wins on the first display.
        EnableYearEnd()
        AESetupResize()

    End Sub

    Private Sub EnableYearEnd()
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            ' Nothing is restricted in this mode.
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet, _
                 mgrGXStatic.genmApplicationMode.Accountant
                btnDelete.Enabled = False
                mblnYERestrict = True
        End Select
    End Sub

#Region "Interface Events"


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub


    Private Sub SelectMemorized(sender As Object, e As EventArgs) Handles cflxName.DoubleClick, btnSelect.Click

        ' A count of one means only the header row remains, so there is nothing to pick.
        If cflxName.Rows.Count <= 1 Then Exit Sub

        SetMemorized()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

        Dim frmMemorizedEdit As New frmGXMemorizedEdit


        SetMemorized()

        With frmMemorizedEdit
            .MemorizedTransaction = mobjMemorizedTransaction
            .ShowDialog()

            If .DialogResult = System.Windows.Forms.DialogResult.OK Then
                GetData()
                LoadGrid()
                FormatBtn()
            End If
        End With
        frmMemorizedEdit.Dispose()


    End Sub


    Private Sub EnterPick_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cflxName.KeyPress

        If cflxName.Rows.Count = 1 Then Exit Sub

        Select Case e.KeyChar
            Case ChrW(Keys.Enter)

                SetMemorized()

                Me.DialogResult = System.Windows.Forms.DialogResult.OK

                Me.Close()
        End Select


    End Sub


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        If cflxName.Rows.Count <= 1 Then Exit Sub

        'on demande confirmation
        If utlMsg.ShowConfirmation(utlMsgBase.Transactions.ConfirmMemorizedDelete, "", "", "") <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

        SetMemorized()

        If Not mgrGXMemorizedTransactions.DeleteMemorizedTransaction(mobjMemorizedTransaction) Then
            ShowError()
            Exit Sub
        End If

        GetData()
        LoadGrid()
        FormatBtn()

    End Sub


#End Region

#Region "Form"

    Private Sub FormatGrid()

        utlForm.FlxFmt(cflxName, 2)
        utlForm.FlxFmtCol(cflxName, menmCols.ID, "", 1, False, C1.Win.C1FlexGrid.TextAlignEnum.CenterBottom)
        utlForm.FlxFmtCol(cflxName, menmCols.Name, mastrCols(menmCols.Name), 100, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)

    End Sub

    Private Sub GetData()
        Me.mlstMemorized = mgrGXMemorizedTransactions.GetListByScreenEnteredWith(mstrSource)
    End Sub

    Private Sub LoadGrid()
        Dim objMemorized As clsGXMemorizedTransactions
        ' Setting the count to 1 drops every data row but keeps the header.
        cflxName.Rows.Count = 1

        For Each objMemorized In Me.mlstMemorized
            AddRow(objMemorized)
        Next

        ' Selects the first data row so SetMemorized has a current row to read.
        If cflxName.Rows.Count > 1 Then cflxName.Select(1, 0)

    End Sub

    Private Sub AddRow(ByRef obj As clsGXMemorizedTransactions)

        ' The tab splits the text into cells: the ID fills column 0 and the name fills column 1.
        cflxName.AddItem(obj.MemorizedTransactionID.ToString & vbTab & _
                              obj.TransactionName)

    End Sub

    Public Sub SetMemorized()

        If cflxName.Rows.Count > 1 Then
            ' The record is fetched again by the ID in the current row's hidden column; with an
            ' empty grid the previous value is kept.
            Me.mobjMemorizedTransaction = mgrGXMemorizedTransactions.GetByKey(CStr(cflxName(cflxName.Row, menmCols.ID)))
        End If

    End Sub

    Private Sub FormatBtn()

        If cflxName.Rows.Count > 1 Then
            ' For example, with three rows and the year-end restriction set, this gives False
            ' while Edit and Select stay enabled.
            btnDelete.Enabled = True And Not mblnYERestrict
            btnEdit.Enabled = True
            btnSelect.Enabled = True
        Else
            btnDelete.Enabled = False
            btnEdit.Enabled = False
            btnSelect.Enabled = False
        End If

    End Sub


#End Region

    Private Sub FillFrenchCaptions()

        If prxLanguage.IsEnglish() Then Exit Sub
        ' These French captions are set before FormatGrid and FormatBtn run in Load.
        Me.Text = "Sélectionner la transaction mémorisée"
        btnClose.Text = "&Fermer"
        btnEdit.Text = "&Modifier"
        btnSelect.Text = "&Sélectionner"
        btnDelete.Text = "S&upprimer..."

        mastrCols(menmCols.Name) = "Nom"

    End Sub
End Class
