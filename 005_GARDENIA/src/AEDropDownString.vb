' Wraps a DevExpress lookup drop-down that is bound to a list of string-keyed items, selects by
' item ID and exposes the selection as a String. A caller fills it through one of the AESetup
' overloads. Each of them applies the shared look and feel and clears the selection before binding
' the list. The selection helpers then read that list back from Properties.DataSource. Any change
' of EditValue, whether it comes from the user or from AESelectFirst, AETrySet or AEValue, raises
' AEDirtied and then AEModified.
Option Explicit On
Option Infer Off
Option Strict On

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel

<ToolboxItem(True)> Public Partial Class AEDropDownString
    Inherits DevExpress.XtraEditors.LookUpEdit
    Implements GARDENIA.IAEDirtyControl, GARDENIA.IAEValueControlString

#Region "Constructors"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "ctl_ handlers"

    Private Sub ctl_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        utlDevX.SetForeColor(Me)
    End Sub

    Private Sub ctl_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

        ' Space with no modifier opens or closes the popup from the keyboard.
        If e.KeyData = System.Windows.Forms.Keys.Space And e.Modifiers = System.Windows.Forms.Keys.None Then
            MyBase.SwitchPopupState()
        End If

    End Sub

    Private Sub ctl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the popup list font the same as the editor's own font after each resize.
        DirectCast(Properties, RepositoryItemPopupBase).AppearanceDropDown.Font = Me.Font
    End Sub

#End Region

#Region "  IAEValueControlString"

    Property AEValue() As String Implements IAEValueControlString.AEValue
        Get
            ' An empty selection reads as an empty string, which cannot be told apart from an item
            ' whose ID is empty; AEHasValue makes that distinction.
            If EditValue Is Nothing Then
                Return String.Empty
            Else
                Return CStr(EditValue)
            End If
        End Get
        Set(ByVal value As String)
            MyBase.EditValue = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the selected item's Text rather than the editor's display text, while assignments
    ''' still go to the base editor's Text.
    ''' </summary>
    Public Shadows Property Text() As String
        Get
            If AEHasValue() Then
                Return AESelectedItem.Text
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

#End Region

#Region " Public methods "

    Public Sub AESetup(ByVal lst As List(Of GARDENIA.AEListItemString), ByVal blnSelectFirst As Boolean)
        AESetup(lst)
        If blnSelectFirst = True Then AESelectFirst()
    End Sub

    Public Sub AESetup(ByVal lst As List(Of GARDENIA.AEListItemString), ByVal strDefault As String)
        AESetup(lst)
        ' The default is assigned without being checked against the list; AETrySet is the checked
        ' way to select.
        EditValue = strDefault
    End Sub

    Public Sub AESetup(ByVal lst As List(Of GARDENIA.AEListItemString))
        ' Clearing the selection before binding means a new list never starts on the previous
        ' list's value.
        GARDENIA.BaseEditExtensions.AESetCommonLookAndFeel(Me)
        AESelectNothing()
        GARDENIA.LookUpEditUtils.SetupDropDown(Me)
        DirectCast(Properties, RepositoryItemLookUpEditBase).DataSource = lst
    End Sub

    Public Sub AESelectFirst()
        If AECount() > 0 Then
            ' Selects by the first item's ID, so with IDs {"A", "B"} EditValue becomes "A".
            ' Nothing happens when no list is bound or the list is empty.
            EditValue = AEListItems()(0).ID
        End If
    End Sub

    Public Sub AESelectNothing()
        EditValue = Nothing
    End Sub

    Public Function AEHasValue() As Boolean
        Return AESelectedItem() IsNot Nothing
    End Function

    Public Function AEListItems() As List(Of GARDENIA.AEListItemString)
        Return CType(DirectCast(Properties, RepositoryItemLookUpEditBase).DataSource, List(Of GARDENIA.AEListItemString))
    End Function

    Public Function AECount() As Integer
        If AEListItems() Is Nothing Then
            Return 0
        Else
            Return AEListItems.Count
        End If
    End Function

    Public Function AEContainsValue(ByVal strValue As String) As Boolean
        ' Searches the list in order, comparing IDs with the Visual Basic string = operator, and
        ' returns True as soon as any item matches.
        Return AEListItems.Find(Function(x As AEListItemString) x.ID = strValue) IsNot Nothing
    End Function

    Public Function AESelectedItem() As GARDENIA.AEListItemString
        ' Returns Nothing when nothing is selected or the list is empty; otherwise it returns the
        ' first item whose ID equals AEValue. For example, with IDs {"A", "B"}, EditValue "B"
        ' gives the item with ID "B". EditValue "C" gives Nothing, so AEHasValue is False even
        ' though a value is set.
        If EditValue Is Nothing Then
            Return Nothing
        ElseIf AECount() = 0 Then
            Return Nothing
        Else
            Return AEListItems.Find(Function(x As GARDENIA.AEListItemString) x.ID = AEValue)
        End If
    End Function

    Public Function AETrySet(ByVal strValue As String) As Boolean
        ' When no item has this ID, the current selection is left untouched and False is returned.
        If AEContainsValue(strValue) = True Then
            EditValue = strValue
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region " IAEDirtyControl "

    Public Event AEDirtied As IAEDirtyControl.AEDirtiedEventHandler Implements IAEDirtyControl.AEDirtied
    Public Event AEModified As IAEDirtyControl.AEModifiedEventHandler Implements IAEDirtyControl.AEModified

    Private Sub AEDropDownString_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EditValueChanged
        RaiseEvent AEDirtied(Me, New AEEventArgs("AEDropDownString dirtied."))
        RaiseEvent AEModified(Me, New AEEventArgs("AEDropDownString modified."))
    End Sub

#End Region

    Default Public Overridable ReadOnly Property AUItemText(ByVal intIndex As Integer) As String
        Get
            ' Overridable default indexer that reads the data source as a plain collection and
            ' returns the element's ToString rather than its Text property.
            Return CType(DirectCast(Properties, RepositoryItemLookUpEditBase).DataSource, System.Collections.ICollection).Cast(Of Object)().ElementAtOrDefault(intIndex).ToString()
        End Get
    End Property

    Public ReadOnly Property AUItemsCount() As Integer
        Get
            ' Counts the bound data source through ICollection rather than through AEListItems.
            Return CType(DirectCast(Properties, RepositoryItemLookUpEditBase).DataSource, System.Collections.ICollection).Count
        End Get
    End Property

End Class
