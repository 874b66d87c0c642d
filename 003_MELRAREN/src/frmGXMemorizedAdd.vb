' Collects a name for a memorized transaction whose header and detail lines the caller supplies
' through Header and Details, then saves them together. On load it lists the names already
' memorized for the header's ScreenEnteredWith so the user can reuse or avoid one. Clicking a
' listed name copies it into the text box, and typing jumps to the first name that starts with the
' text. The caller must set Header before the form loads, because GetData reads it then.
Option Explicit On
Option Strict On

Friend Class frmGXMemorizedAdd
    Inherits frmBase

#Region " MEMBERS "

    ''' <summary>
    ''' The enum values are also the grid's column indexes: ID is column 0 and Name is column 1.
    ''' </summary>
    Private Enum menmCols
        ID
        Name
    End Enum

    Private mlstExisting As New List(Of clsGXMemorizedTransactions)

    Private mobjHeader As New clsGXMemorizedTransactions
    Private mlstDetails As New List(Of clsGXMemorizedTransactionDetails)

    ''' <summary>
    ''' Column captions are indexed by menmCols; the Name caption is replaced in French before
    ''' FormatGrid reads it.
    ''' </summary>
    Private masCols() As String = {"", "Name"}

#End Region

#Region " PROPERTIES "

    Public Property Header() As clsGXMemorizedTransactions
        Get
            Return mobjHeader
        End Get
        Set(ByVal value As clsGXMemorizedTransactions)
            mobjHeader = value
        End Set
    End Property

    Public Property Details() As List(Of clsGXMemorizedTransactionDetails)
        Get
            Return mlstDetails
        End Get
        Set(ByVal value As List(Of clsGXMemorizedTransactionDetails))
            mlstDetails = value
        End Set
    End Property

#End Region

#Region " FORM "

    ''' <summary>
    ''' The order matters: FillFrenchCaptions must run before FormatGrid so the translated column
    ''' caption is used, and GetData must fill mlstExisting before LoadGrid reads it.
    ''' </summary>
    Private Sub MemorizedAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)
        FillFrenchCaptions()
        FormatGrid()
        GetData()
        LoadGrid()
        AESetupResize()

    End Sub

#End Region

#Region " FORM BUTTONS "

    ''' <summary>
    ''' The trimmed name overwrites the header's TransactionName before the duplicate check, so that
    ''' check sees the new name; a duplicate still saves if the user answers Yes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        'Get the screen values into the object
        If ctxtName.ValueIsDbNull = False AndAlso CStr(ctxtName.Value).Trim <> "" Then
            mobjHeader.TransactionName = CStr(ctxtName.Value).Trim
        Else
            utlMsg.ShowErrorMessage(-1385766268, "", "")
            ctxtName.Focus()
            Exit Sub
        End If

        'ask if user wants to save duplicate
        If mgrGXMemorizedTransactions.DuplicateExists(mobjHeader) Then
            If utlMsg.ShowConfirmation(562901636, "", "", "") <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        'save the transaction
        If mgrGXMemorizedTransactions.InsertMemorizedTransaction(mobjHeader, mlstDetails) = False Then
            ' Every failure is shown, and the modal dialog stays open so the save can be
            ' retried.
            glbError.ShowError()
            Exit Sub

        End If

        ' OK tells the caller the insert succeeded; Cancel is returned otherwise.
        DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

#Region " FUNCTIONS / SUBS "

    Private Sub FormatGrid()

        utlForm.FlxFmt(cflxName, 2)

        utlForm.FlxFmtCol(cflxName, CInt(menmCols.ID), "", 1, False, C1.Win.C1FlexGrid.TextAlignEnum.CenterBottom)
        utlForm.FlxFmtCol(cflxName, CInt(menmCols.Name), masCols(CInt(menmCols.Name)), 100, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)

    End Sub

    Private Sub GetData()

        'get all the existing transactions that were entered on the same screen as this one
        mlstExisting = mgrGXMemorizedTransactions.GetListByScreenEnteredWith(mobjHeader.ScreenEnteredWith)

    End Sub

    Private Sub LoadGrid()

        ' Row 0 is the header row, so setting the count to 1 clears every data row but keeps the
        ' captions.
        cflxName.Rows.Count = 1

        For Each obj As clsGXMemorizedTransactions In mlstExisting
            AddRow(obj)
        Next

        ' A data row is selected only when at least one existing name was loaded.
        If cflxName.Rows.Count > 1 Then
            cflxName.Select(1, 0)
        End If

    End Sub

    Private Sub AddRow(ByRef obj As clsGXMemorizedTransactions)

        Dim strRow As String

        ' AddItem splits the string on the tab into columns, so ID 42 with name "Rent" becomes
        ' "42", then a tab, then "Rent", filling the ID and Name columns.
        strRow = obj.MemorizedTransactionID.ToString & vbTab & obj.TransactionName

        cflxName.AddItem(strRow)

    End Sub

    Private Sub cflxName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxName.Click

        ' Clicks on header row 0 are ignored.
        If cflxName.Row > 0 Then
            ctxtName.Value = cflxName.Item(cflxName.Row, CInt(menmCols.Name))
        End If

    End Sub

    Private Sub ctxtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtName.TextChanged

        Dim iRow As Integer

        ' This is a case-insensitive prefix match: InStr returns 1 only when the name starts with
        ' the typed text, so "re" finds "Rent" but not "Fire". Empty text matches the first row.
        ' The first match wins and is scrolled to the top.
        For iRow = 1 To cflxName.Rows.Count - 1
            If InStr(LCase(CStr(cflxName.Item(iRow, CInt(menmCols.Name)))), LCase(ctxtName.Text)) = 1 Then
                cflxName.Select(iRow, 0)
                cflxName.TopRow = iRow
                Exit For
            End If
        Next

    End Sub

#End Region

#Region " FRENCH CAPTIONS "
    Private Sub FillFrenchCaptions()
        If prxLanguage.IsEnglish = False Then
            Me.Text = "Ajouter une transaction mémorisée"
            Me.Label1.Text = "Nom de la transaction mémorisée :"
            Me.Label2.Text = "Documents existants :"
            Me.btnCancel.Text = "A&nnuler"
            Me.btnSave.Text = "&Enregistrer"


            masCols(CInt(menmCols.Name)) = "Nom"
        End If
    End Sub
#End Region

End Class
