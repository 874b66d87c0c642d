''' <summary>
''' Lets the user pick an unused account number that falls in the gap after an existing account of
''' the same category. ShowDialog must be called first: it stores the new account and merges the
''' stored accounts of its category with the unsaved ones in a sorted list. On load, FillGrid shows
''' that list and records each shown number in order. Each time the grid selection changes,
''' LoadPickGrid fills the combo with the hundreds between the selected account and the next one. OK
''' stores the chosen value, which the AccountNumber property scales back up by 100.
''' </summary>
Friend Class frmGXAccountNumber

#Region " Types "

    ''' <summary>
    ''' Grid column indexes. FormatGrid adds the columns in this same order, so adding or moving a
    ''' member means changing FormatGrid and both FillGrid methods to match.
    ''' </summary>
    Private Enum menmCols As Integer
        AccountID
        AccountNumber
        AccountNumberSearch
        ClassCode
        DescriptionSearch

        AccountNumberBase
        Description
        Category
    End Enum

#End Region

#Region " Fields "

    Private mlstAccounts As List(Of clsGXAccounts)
    ''' <summary>
    ''' Holds account numbers in grid-row order and is filled only by FillGrid. LoadPickGrid finds
    ''' each account's upper neighbour in this list.
    ''' </summary>
    Private mlstAccountNumbers As New List(Of Integer)
    Private mobjNewAccount As clsGXAccounts
    ''' <summary>
    ''' Holds the chosen value in hundreds, as taken from the combo. AccountNumber multiplies it by
    ''' 100.
    ''' </summary>
    Private mintAccountNumber As Integer
    ''' <summary>
    ''' Stays True while the load steps run, so selection changes made by FillGrid do not rebuild
    ''' the combo before the form is fully set up.
    ''' </summary>
    Private mblnLoading As Boolean

#End Region

#Region "   Sub "

    ''' <summary>
    ''' Must be used in place of the base ShowDialog, because the Load handler reads mobjNewAccount
    ''' and mlstAccounts. New accounts of other categories are left out.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal objNewAccount As clsGXAccounts,
                                         ByVal lstNewAccounts As List(Of clsGXAccounts)) As DialogResult

        mobjNewAccount = objNewAccount
        mlstAccounts = mgrGXAccounts.GetAccountsByCategory(objNewAccount.AccountCategory)
        For Each objNewAcct In lstNewAccounts
            If objNewAcct.AccountCategory = objNewAccount.AccountCategory Then
                mlstAccounts.Add(objNewAcct)
            End If
        Next
        ' Sorting the merged list is what places the new accounts among the stored ones. The gaps
        ' that LoadPickGrid finds depend on this order.
        mlstAccounts.Sort()

        Return MyBase.ShowDialog()

    End Function


#Region " Set GUI Strings "

    Private Sub SetGuiStrings()

        Me.Text = utlMsg.GetString(1471065465, "", "", "")

        lblInstructions.Text =
            utlMsg.GetString(-1296568436, "", "", "")
        lblAccountClassLabel.Text =
            utlMsg.GetString(-1333075158, "", "", "")
        lblAccountDescriptionLabel.Text =
            utlMsg.GetString(-1630879360, "", "", "")
        lblAccountNumberLabel.Text =
            utlMsg.GetString(598946563, "", "", "")
        lblAccountTypeLabel.Text =
            utlMsg.GetString(415944242, "", "", "")
        lblNewAccountNumberLabel.Text =
            utlMsg.GetString(611801595, "", "", "")
        grpNewAccount.Text =
            utlMsg.GetString(116207577, "", "", "")

        btnOk.Text =
            utlMsg.GetString(1882883125, "", "", "")
        btnCancel.Text =
            utlMsg.GetString(-227292745, "", "", "")


    End Sub

#End Region

#End Region

#Region "   Function"

    ReadOnly Property AccountNumber As Integer
        Get
            ' For example, a chosen value of 1201 is returned as 120100.
            Return mintAccountNumber * 100
        End Get
    End Property

    Private Sub AccountSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mblnLoading = True

        AESetupBase(Me)

        Call SetGuiStrings()
        Call FormatGrid()
        Call FillGrid()
        Call MapToForm()

        ' LoadPickGrid is called directly after loading is cleared, so the combo is built once for
        ' whichever row FillGrid selected.
        mblnLoading = False

        Call LoadPickGrid()
        AESetupResize()

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Call SelectCurrent()
    End Sub

    Private Sub SelectCurrent()

        ' The combo's value is the hundreds count that LoadPickGrid gave each item, not the full
        ' account number.
        mintAccountNumber = cboNewAccountNumber.AEValue

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' The OK button is enabled only while the combo has at least one number to offer, so an empty
    ''' gap cannot be confirmed.
    ''' </summary>
    Public Sub Enable()

        If cboNewAccountNumber.AECount > 0 Then
            btnOk.Enabled = True
        Else
            btnOk.Enabled = False
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' DialogResult is not set here, so the modal caller gets Cancel and AccountNumber stays
        ' zero.
        Me.Close()
    End Sub

#Region " Grid Methods "

    Private Sub FormatGrid()

        With flxMain

            Call .agxInitializeGrid()
            Call .agxSetKeyActionEnterOff()
            Call .agxSetKeyActionTabOff()
            Call .agxSetRowCount(0)
            .agxExtendLastCol = True

            flxMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

            ' These first five columns match the identifier and search members of menmCols. The
            ' last three carry headings and wider widths.
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)

            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1291217428, "", "", ""), 65, True)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-309989542, "", "", ""), 205, True)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(927206312, "", "", ""), 75, True)

        End With

    End Sub

    Private Sub FillGrid()

        Dim intSelectedRow As Integer = -1

        With flxMain

            Call .agxRedrawOff()
            Call .agxClearRows()
            For Each objAccount In mlstAccounts
                ' When the new account's class code is D or P, rows with class code S are skipped.
                ' Their numbers then never enter mlstAccountNumbers, so a gap can span across
                ' them.
                Select Case mobjNewAccount.ClassCode
                    Case "D",
                                    "P"
                        'do not add sum codes
                        If objAccount.ClassCode = "S" Then
                            Continue For
                        End If
                End Select
                Call .agxAddRow()
                Call FillGrid(.agxLastRow, objAccount)
                ' Preselects the row whose number equals the new account's. If none matches, the
                ' first row is selected.
                If objAccount.AccountNumber = mobjNewAccount.AccountNumber Then
                    intSelectedRow = .agxLastRow
                End If
                ' Numbers are appended in the same order as the rows, which keeps each list index
                ' in step with its row.
                mlstAccountNumbers.Add(objAccount.AccountNumber)
            Next
            Call .agxRedrawOn()

            If intSelectedRow = -1 Then
                Call .agxSelect(.agxFirstRow, 0, True)
            Else
                Call .agxSelect(intSelectedRow, 0, True)
            End If

            Call Enable()

        End With

    End Sub

    Private Sub FillGrid(ByVal intRow As Integer, ByVal obj As clsGXAccounts)

        Dim strSearch As String

        ' Combines the formatted number and the description into one string for the hidden
        ' DescriptionSearch column.
        strSearch =
            obj.AccountNumberString & "," & obj.Description

        flxMain(intRow, menmCols.AccountID) = obj.AccountID
        flxMain(intRow, menmCols.AccountNumber) = obj.AccountNumber.ToString
        flxMain(intRow, menmCols.AccountNumberSearch) = obj.AccountNumberBase.ToString
        flxMain(intRow, menmCols.ClassCode) = obj.ClassCode
        flxMain(intRow, menmCols.DescriptionSearch) = strSearch

        flxMain(intRow, menmCols.AccountNumberBase) = obj.AccountNumberString
        flxMain(intRow, menmCols.Description) = obj.Description
        flxMain(intRow, menmCols.Category) = mgrGXStatic.StText(mgrGXStatic.genmIStatic.AccountCategory, obj.AccountCategory)


    End Sub

#End Region

    Private Sub MapToForm()

        ' Fills the read-only labels that describe the account being numbered, turning its class
        ' and type codes into display text.
        lblAccountNumber.Text = mobjNewAccount.AccountNumberString
        lblClassCode.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountClass, mobjNewAccount.ClassCode)
        lblTypeCode.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, mobjNewAccount.TypeCode)
        lblDescription.Text = mobjNewAccount.Description

    End Sub

    Private Sub flxMain_agxCellChanged(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxMain.AfterSelChange
        ' Skips the rebuild during Load, because the grid and the number list are still being
        ' filled.
        If mblnLoading = True Then Exit Sub
        Call LoadPickGrid()
    End Sub

    Private Sub LoadPickGrid()
        Dim lstNewAccount As New List(Of GARDENIA.AEListItemInteger)
        Dim intFromAccount As Integer
        Dim intToAccount As Integer

        ' The next account is read from the number list FillGrid built in sorted order, so the
        ' offered gap does not depend on how the grid rows are currently ordered.
        intFromAccount = flxMain(flxMain.Row, menmCols.AccountNumber)
        Dim intIndex As Integer = mlstAccountNumbers.IndexOf(intFromAccount)
        ' The highest account has no upper neighbour, so the range is made empty and no number is
        ' offered after it.
        If intIndex = mlstAccountNumbers.Count - 1 Then
            intToAccount = intFromAccount
        Else
            intToAccount = mlstAccountNumbers(intIndex + 1)
        End If

        ' Integer division keeps only the hundreds. For example, from 120000 with the next account
        ' at 120500, the loop runs from 1201 to 1204 and shows items formatted as 1201-00 to
        ' 1204-00. Neighbours only 100 apart, or the highest account, give an empty loop.
        For intNewAccount = intFromAccount \ 100 + 1 To intToAccount \ 100 - 1
            lstNewAccount.Add(New GARDENIA.AEListItemInteger(intNewAccount, Format((intNewAccount * 100), "####-##")))
        Next

        ' Replaces the combo's items. Enable is then called so the OK button reflects whether this
        ' gap had any free numbers.
        cboNewAccountNumber.AESetup(lstNewAccount, True)
        Call Enable()
    End Sub

#End Region

End Class
