''' <summary>
''' Drop-down lookup for picking a transaction detail type by ID, with an abbreviation column and a
''' text column in the popup and only the abbreviation in the edit box. AESetup must run first: it
''' binds the given list as the data source and keeps the same list in mlstTypes, which keyboard
''' search and item text read. Letter keys cycle through the items whose abbreviation starts with
''' that letter, and the popup widens in step with the control.
''' </summary>
Friend Class AEDropDownTD
    Inherits GARDENIA.AEDropDownString


#Region "Fields"

    ''' <summary>
    ''' Reference pair for popup scaling: a control 44 wide gets a 200-wide popup, so a 66-wide
    ''' control gets 66 / 44 * 200 = 300, using floating division before rounding.
    ''' </summary>
    Private Const mintOrigonalWidth As Integer = 44
    Private Const mintOrigonalPopupSize As Integer = 200
    Private mlstTypes As New List(Of clsGXTransactionDetailType)

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' This is called as soon as setup a list.
    Public Overloads Sub AESetup(ByVal lst As List(Of clsGXTransactionDetailType), ByVal blnSelectFirst As Boolean)
        ' Selection has to follow the base setup, because the data source is only bound there.
        AESetup(lst)
        If blnSelectFirst Then
            AESelectFirst()
        End If
    End Sub

    Public Overloads Sub AESetup(ByVal lst As List(Of clsGXTransactionDetailType), ByVal strDefault As String)
        AESetup(lst)
        ' The default is assigned without being checked against the list, whereas AETrySet only
        ' sets values that exist.
        EditValue = strDefault
    End Sub

    Public Overloads Sub AESetup(ByVal lst As List(Of clsGXTransactionDetailType))
        ' Resets the base control with an empty string list before the columns and data source
        ' below replace it.
        MyBase.AESetup(New List(Of GARDENIA.AEListItemString))

        ' store
        mlstTypes = lst

        ' columns
        Dim lstColDefs As New List(Of GARDENIA.AECol)
        ' Column names come from enum member names and must match properties on the bound type for
        ' the lookup to fill them.
        lstColDefs.Add(New GARDENIA.AECol(clsGXTransactionDetailType.menmFieldsExtra.Abbrev.ToString, 40))
        lstColDefs.Add(New GARDENIA.AECol(GARDENIA.AEListItemString.menmFields.Text.ToString, 160))
        AESetupCols(lstColDefs)

        ' properties: only the first column is displayed in the edit box
        properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.False
        properties.DisplayMember = clsGXTransactionDetailType.menmFieldsExtra.Abbrev.ToString
        ' One row per item, so the whole list shows without scrolling; a Nothing list throws here.
        properties.DropDownRows = lst.Count
        properties.DataSource = lst
    End Sub

    Private Sub AEDropDownString_Popup(sender As Object, e As EventArgs) Handles MyBase.Popup
        PopupForm.Width = CInt((Me.Width / mintOrigonalWidth) * mintOrigonalPopupSize)
    End Sub

    Public Sub AESetupCols(lstCols As List(Of GARDENIA.AECol))
        ' work
        properties.Columns.Clear()
        For Each lstCol In lstCols
            properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(lstCol.ColName, lstCol.ColWidth))
        Next
    End Sub

    Public Sub AESelectFirst()
        ' just select
        If AEItemCount() > 0 Then
            EditValue = AEListItems()(0).ID
        End If
    End Sub

    Public Sub AESelectNothing()
        EditValue = Nothing
    End Sub

    Public Function AEHasValue() As Boolean
        Return EditValue IsNot Nothing
    End Function

    Public Shadows Function AEListItems() As List(Of clsGXTransactionDetailType)
        ' Returns Nothing when no data source is set, and throws if the data source is a list of
        ' another type.
        Return DirectCast(properties.DataSource, List(Of clsGXTransactionDetailType))
    End Function

    Public Function AEItemCount() As Integer
        If AEListItems() Is Nothing Then Return 0
        Return AEListItems().Count
    End Function

    Public Function AEContainsValue(strValue As String) As Boolean
        Return AEListItems().Find(Function(x) x.ID = strValue) IsNot Nothing
    End Function

    Public Shadows Function AESelectedItem() As clsGXTransactionDetailType
        Dim objItem As clsGXTransactionDetailType

        If AEHasValue() Then
            ' A value with no matching ID in the list still yields Nothing.
            objItem = AEListItems().Find(Function(x) x.ID = AEValue)
        Else
            objItem = Nothing
        End If

        Return objItem
    End Function

    Public Overloads Function AETrySet(strValue As String) As Boolean
        If AEContainsValue(strValue) Then
            Me.EditValue = strValue
            Return True
        End If
        Return False
    End Function

    Private Sub AEDropDownTD_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z Then
            Dim lstThis As List(Of clsGXTransactionDetailType)

            ' KeyCode.ToString gives the uppercase letter name, such as "B", and StartsWith is
            ' case-sensitive, so abbreviations starting in lowercase never match.
            lstThis = mlstTypes.FindAll(Function(x) x.Abbrev.StartsWith(e.KeyCode.ToString))

            If lstThis.Count = 0 Then
                Exit Sub
            Else
                If AESelectedItem() Is Nothing Then
                    AEValue = lstThis(0).ID
                Else
                    Dim intIndex As Integer = lstThis.IndexOf(AESelectedItem)
                    ' Cycling example: with matches BA, BC, BD and BC selected, the index is 1 and
                    ' the value moves to BD; with BD (the last match) or a non-B item (index -1)
                    ' selected, it wraps to BA.
                    If intIndex = -1 Or intIndex = lstThis.Count() - 1 Then
                        AEValue = lstThis(0).ID
                    Else
                        AEValue = lstThis(intIndex + 1).ID
                    End If
                End If
            End If
        End If
    End Sub

    Public Overrides ReadOnly Property AUItemText(intIndex As Integer) As String
        Get
            ' Indexes the stored list directly, so an index past its end throws.
            Return mlstTypes(intIndex).Abbrev
        End Get
    End Property

End Class
