' Provides a lookup drop-down for tax column entries that shows an abbreviation column and a
' description column and shows the abbreviation as the selected text. Every AESetup overload goes
' through the single-list version, which configures the columns and binds the typed list as the
' data source; the other overloads then pick a first or default value. The selection helpers read
' that data source back as a List(Of clsGXTaxesColumnTrans) and match entries by ID against
' EditValue, so they depend on setup having run.
Imports System.ComponentModel
Imports GARDENIA
Imports DevExpress.XtraEditors.Controls
<ToolboxItem(True)> _
Friend Class AEDropDownTax
    Inherits AEDropDownString

    Private Const mintOrigonalWidth As Integer = 44
    Private Const mintOrigonalPopupSize As Integer = 240
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Overloads Sub AESetup(ByVal lst As List(Of clsGXTaxesColumnTrans), ByVal blnSelectFirst As Boolean)
        AESetup(lst)
        If blnSelectFirst Then AESelectFirst()
    End Sub
    Public Overloads Sub AESetup(ByVal lst As List(Of clsGXTaxesColumnTrans), ByVal strDefault As String)
        AESetup(lst)
        EditValue = strDefault
    End Sub
    Public Overloads Sub AESetup(ByVal lst As List(Of clsGXTaxesColumnTrans))
        ' The base setup runs first with an empty list, and the assignments below come after it,
        ' so the tax list bound at the end is the data source the helpers read.
        MyBase.AESetup(New List(Of GARDENIA.AEListItemString))
        Dim lstCols As New List(Of AECol)
        lstCols.Add(New AECol(clsGXTaxesColumnTrans.menmFieldsExtra.Abbrev.ToString, 40))
        lstCols.Add(New AECol(AEListItemBase(Of String).menmFields.Description.ToString, 200))
        AESetupCols(lstCols)
        Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.False
        Properties.DisplayMember = clsGXTaxesColumnTrans.menmFieldsExtra.Abbrev.ToString
        ' One drop-down row per entry, so the whole list shows without scrolling.
        Properties.DropDownRows = lst.Count
        Properties.DataSource = lst
    End Sub
    Private Sub AEDropDownString_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Popup
        ' Scales the popup in proportion to the control width: a control 88 wide gives 88 / 44 *
        ' 240 = 480.
        PopupForm.Width = CInt(Width / mintOrigonalWidth * mintOrigonalPopupSize)
    End Sub
    Public Sub AESetupCols(ByVal lstCols As List(Of AECol))
        Properties.Columns.Clear()
        For Each col As AECol In lstCols
            Properties.Columns.Add(New LookUpColumnInfo(col.ColName, col.ColWidth))
        Next
    End Sub
    Public Sub AESelectFirst()
        If AEItemCount() > 0 Then
            ' AEItemCount returns 0 when no data source is bound, so this selects only when at
            ' least one entry exists.
            EditValue = AEListItems()(0).ID
        End If
    End Sub

    Public Sub AESelectNothing()
        EditValue = Nothing
    End Sub
    Public Function AEHasValue() As Boolean
        Return EditValue IsNot Nothing
    End Function
    Public Function AEListItems() As List(Of clsGXTaxesColumnTrans)
        Return Properties.DataSource
    End Function
    Public Function AEItemCount() As Integer
        If AEListItems() Is Nothing Then
            Return 0
        Else
            Return AEListItems.Count
        End If
    End Function
    Public Function AEContainsValue(ByVal strValue As String) As Boolean
        Return AEListItems.Find(Function(x) x.ID = strValue) IsNot Nothing
    End Function
    Public Function AESelectedItem() As clsGXTaxesColumnTrans
        If AEHasValue() Then
            ' Finds the entry whose ID equals the current value, and returns Nothing when no entry
            ' matches.
            Return AEListItems.Find(Function(x) x.ID = AEValue)
        Else
            Return Nothing
        End If
    End Function
    Public Function AETrySet(ByVal strValue As String) As Boolean
        ' An unknown value returns False and leaves the current selection unchanged, unlike the
        ' string-default overload of AESetup, which assigns its value without checking.
        If AEContainsValue(strValue) Then
            EditValue = strValue
            Return True
        Else
            Return False
        End If
    End Function
End Class
