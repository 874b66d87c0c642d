''' <summary>
''' Shows one transaction and its detail lines in a read-only modal dialog. The overloaded
''' ShowDialog stores the transaction and its detail list in the two member fields. It then sets
''' captions, formats the grid, fills the header labels and fills the grid, in that order, before
''' the form opens. MapToForm and FillGrid read those fields, so they rely on ShowDialog having set
''' them first. FillGrid also adds up the debit and credit totals shown below the grid.
''' </summary>
Friend Class frmTransactionRecap
    Inherits frmBase

    ''' <summary>
    ''' These values are used as grid column indexes, so their order must match the seven columns
    ''' FormatGrid sets up. RowID is column 0 and gets width 0.
    ''' </summary>
    Public Enum menmCols
        RowID
        Account
        Description
        Quantity
        Label
        Debit
        Credit
    End Enum

#Region "Members"

    Private mobjT As clsGXTransactions = New clsGXTransactions()
    Private mlstTD As List(Of clsGXTransactionDetails) = New List(Of clsGXTransactionDetails)

#End Region

#Region "Shared Subroutines"

    Public Overloads Sub ShowDialog(ByVal objTransactions As clsGXTransactions, ByVal lstTransactionDetails As List(Of clsGXTransactionDetails))
        mobjT = objTransactions
        mlstTD = lstTransactionDetails
        AESetupBase(Me)

        ' Column headers and formats are applied before MapToForm and FillGrid write any values.
        FillFrenchCaptions()
        FormatGrid()
        MapToForm()
        FillGrid()
        AESetupResize()

        MyBase.ShowDialog()
    End Sub


    Private Sub MapToForm()
        lblTransDate.Text = mobjT.TransactionDate.ToShortDateString
        lblTransNo.Text = mobjT.Reference
        lblTransDescription.Text = mobjT.Description

    End Sub

#End Region

#Region "Shared Functions"

    Private Sub FillGrid()

        ' There is one grid row per detail plus header row 0, so detail n goes in row n+1. For
        ' example, 3 details give 4 rows.
        flxMain.Rows.Count = mlstTD.Count + 1

        Dim decDebitTotal As Decimal
        Dim decCreditTotal As Decimal

        flxMain.BeginUpdate()

        Dim intRow As Integer = 1

        For Each objTD As clsGXTransactionDetails In mlstTD

            Dim objA As clsGXAccounts = objTD.GetAccount()
            Dim strTDType As String = objTD.TransactionDetailType

            ' For types G/H and X/Y, the Account column shows a prefix from the message table
            ' followed by the contact's list name, but only when ContactID is non-empty. Every
            ' other type shows the account string.
            Select Case strTDType
                Case "G", "H"
                    'subtotals


                    If objTD.ContactID <> String.Empty Then
                        flxMain.Item(intRow, menmCols.Account) = utlMsg.GetString(-876471296, "", "", "") & " " & objTD.GetContact().ListName
                    End If

                Case "X", "Y"
                    'subtotals

                    If objTD.ContactID <> String.Empty Then
                        flxMain.Item(intRow, menmCols.Account) = utlMsg.GetString(-876471294, "", "", "") & " " & objTD.GetContact().ListName
                    End If

                Case Else

                    flxMain.Item(intRow, menmCols.Account) = objA.AccountString

            End Select

            flxMain.Item(intRow, menmCols.Description) = objTD.Description
            flxMain.Item(intRow, menmCols.Quantity) = objTD.QuantitySigned
            flxMain.Item(intRow, menmCols.Label) = objTD.QuantityLabel
            ' Column decides which cell gets the amount and which total it is added to. A value
            ' other than D or C leaves both cells empty and adds to neither total.
            If objTD.Column = "D" Then
                flxMain.Item(intRow, menmCols.Debit) = objTD.Amount

                decDebitTotal += objTD.Amount
            End If
            If objTD.Column = "C" Then
                flxMain.Item(intRow, menmCols.Credit) = objTD.Amount
                decCreditTotal += objTD.Amount
            End If

            intRow += 1
        Next

        flxMain.EndUpdate()

        ' The pattern adds group separators and two decimals. For example, 1234.5 shows as
        ' 1,234.50, while zero shows as .00 because leading # digits are dropped.
        lblDebitTotal.Text = Format(decDebitTotal, "###,###,###,###.00")
        lblCreditTotal.Text = Format(decCreditTotal, "###,###,###,###.00")
    End Sub

    Private Sub FormatGrid()
        utlForm.FlxFmt(flxMain, 7)
        utlForm.FlxFmtCol(flxMain, menmCols.RowID, "", 0, False, C1.Win.C1FlexGrid.TextAlignEnum.RightCenter)
        utlForm.FlxFmtCol(flxMain, menmCols.Account, utlMsg.GetString(-77017120, "", "", ""), 200, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(flxMain, menmCols.Description, utlMsg.GetString(44828856, "", "", ""), 180, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtColQuantity(flxMain, menmCols.Quantity, utlMsg.GetString(-739776617, "", "", ""), 60, True, 3)
        utlForm.FlxFmtCol(flxMain, menmCols.Label, utlMsg.GetString(-848755879, "", "", ""), 50, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtColCurrency(flxMain, menmCols.Debit, utlMsg.GetString(-1167870319, "", "", ""), 80, True)
        utlForm.FlxFmtColCurrency(flxMain, menmCols.Credit, utlMsg.GetString(-1090924604, "", "", ""), 80, True)

        flxMain.Rows(0).Height = 30
    End Sub

#End Region

#Region "Event handlers"

#Region "Controls"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The close button always returns OK, since this dialog has no cancel path.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub
#End Region

#End Region


    Private Sub FillFrenchCaptions()
        Me.Text = utlMsg.GetString(-1868497838, "", "", "")
        ' The window title comes from the message table in every language. The button and label
        ' captions are set to French text only when the language is not English.
        If Not prxLanguage.IsEnglish Then
            btnClose.Text = "&Fermer"

            Label2.Text = "Description de la transaction :"
            Label1.Text = "Date de trans :"
            Label4.Text = "Référence :"
        End If
    End Sub

End Class
