' A lookup editor lists AgriStability commodities of one commodity type, with an optional
' placeholder row at the top whose description comes from static text, and exposes the selected
' commodity ID as a string. AESetup stores the type and the placeholder flag, builds a single
' description column, loads a plain List as the data source and, when the placeholder is included,
' selects it. The add button or AEShowPicker asks whether to pick from a common list or create a
' new commodity, runs the matching helper, reloads the list and selects the ID it produced.
' EditValueChanged raises a modified event only when the ID differs from the last one reported.
Imports GARDENIA
Imports DevExpress.XtraEditors
Imports System.ComponentModel

<ToolboxItem(True)>
Friend Class AEPickerLookupAgristability
    Inherits GARDENIA.AEPickerLookup
    Implements IAEValueControlString

    ''' <summary>
    ''' Stays None until AESetup; while None the add dialog shows a message and does nothing else.
    ''' </summary>
    Private mintAgristabilityCommodityType As mgrGXStatic.genmAgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.None
    ''' <summary>
    ''' Read by LoadDropdown on every reload, so a refresh after adding a commodity keeps or omits
    ''' the placeholder as set up.
    ''' </summary>
    Private mblnIncludeNone As Boolean = False
    ''' <summary>
    ''' The last ID reported through AEOnModified, used to skip repeated change events.
    ''' </summary>
    Private mstrLastAgriStabilityCommodityID As String = String.Empty

#Region "Properties and Methods for Interface IAEValueControlString"
    Property AEValue() As String Implements IAEValueControlString.AEValue
        Get
            If EditValue Is Nothing Then
                Return String.Empty
            Else
                Return EditValue.ToString
            End If
        End Get
        Set(ByVal value As String)
            If EditValueString() <> value Then
                ' An empty string or an ID not in the loaded list, placeholder included, clears
                ' the selection.
                If value = String.Empty OrElse ListContains(value) = False Then
                    EditValue = Nothing
                Else
                    EditValue = value
                End If
            End If
        End Set
    End Property
#End Region

    Sub New()
        InitializeComponent()
    End Sub

    Private Function EditValueString() As String
        If EditValue Is Nothing Then
            Return String.Empty
        Else
            Return Me.EditValue.ToString()
        End If
    End Function

    'setup
    Public Overloads Function AESetup(ByVal intAgristabilityCommodityType As Integer,
                                      Optional ByVal blnIncludeNone As Boolean = True) As Boolean
        mintAgristabilityCommodityType = intAgristabilityCommodityType
        mblnIncludeNone = blnIncludeNone
        mstrLastAgriStabilityCommodityID = String.Empty
        ' The add button is always shown for this picker.
        SetupControl(True, False)
        SetupBinding()
        LoadDropdown()
        ' With the placeholder included it is item 0, so the picker starts on that row; without it
        ' nothing is selected.
        If blnIncludeNone Then
            AESelectFirst()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Select the first item in the list
    ''' </summary>
    Public Sub AESelectFirst()
        ' The data source here is a plain List, not a BindingList; assumes AESetup has loaded at
        ' least one item.
        EditValue = DirectCast(Me.Properties.DataSource, List(Of clsGXAgriStabilityCommodities))(0).AgriStabilityCommodityID
    End Sub

    'helpers
    Private Function ListContains(strAgriStabilityCommodityID As String) As Boolean

        ' Linear search over the bound list, which includes the placeholder when it was added.
        If DirectCast(Properties.DataSource, List(Of clsGXAgriStabilityCommodities)).Find(Function(x) x.AgriStabilityCommodityID = strAgriStabilityCommodityID) Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    'load dropdown
    Private Sub SetupBinding()
        EditValue = Nothing
        Properties.ValueMember = clsGXAgriStabilityCommodities.menmFields.AgriStabilityCommodityID.ToString
        Properties.DisplayMember = clsGXAgriStabilityCommodities.menmFields.Description.ToString
        Me.Properties.Columns.Clear()
        Me.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(clsGXAgriStabilityCommodities.menmFields.Description.ToString, 300))
    End Sub

    Private Sub LoadDropdown()
        Dim lstItems As List(Of clsGXAgriStabilityCommodities) = mgrGXAgriStabilityCommodities.GetListByCommodityType(mintAgristabilityCommodityType)
        ' The placeholder is a new empty commodity object with only its description set, inserted
        ' at position 0 so it always sorts first.
        If mblnIncludeNone Then
            Dim objNullMember As New clsGXAgriStabilityCommodities
            objNullMember.Description = mgrGXStatic.StText(mgrGXStatic.genmIStatic.DropDownResult, 0)
            lstItems.Insert(0, objNullMember)
        End If
        Properties.DataSource = lstItems
    End Sub


    Public Function AEGetAgriStabilityCommodity() As clsGXAgriStabilityCommodities
        If EditValue Is Nothing Then
            Return Nothing
        Else
            ' Returns the bound object for the selected row, not a fresh copy fetched by ID.
            Return CType(GetSelectedDataRow(), clsGXAgriStabilityCommodities)
        End If
    End Function

    Public Overrides Sub AEShowPicker()
        SelectAgriStabilityCommodities()
    End Sub

    Public Overrides Sub AEClear()
    End Sub

    Private Sub AEPickerLabelAgriStabilityCommodities_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Me.ButtonClick
        If e.Button Is mbtnAdd Then
            SelectAgriStabilityCommodities()
        End If
    End Sub

    Private Sub SelectAgriStabilityCommodities()
        Dim strAgriStabilityCommodityID As String = String.Empty
        Dim blnSuccess As Boolean
        If mintAgristabilityCommodityType = genmAgriStabilityCommodityType.None Then
            MsgBox("Commodity type not set.")
        Else

            'show common item list dialog
            Dim intType As Integer = utlMsg.ShowMessage(utlMsgBase.frmAgriStabilityCommodityList.PickFromList,
                                                        "", "", "", utlMsg.MessageButtons.YesNoCancel, utlMsg.MessageIcons.None)
            ' The message result maps Yes to picking from the common list and No to creating a new
            ' commodity; Cancel and any other result leave the picker unchanged.
            Select Case intType

                'none set
                Case DialogResult.Cancel
                    Exit Sub

                    'add from list
                Case DialogResult.Yes
                    ' strAgriStabilityCommodityID starts empty and is read after the call; only a
                    ' non-empty value is selected below.
                    blnSuccess = utlAgriStabilityCommodity.AddAgriStabilityCommodityFromList(mintAgristabilityCommodityType, strAgriStabilityCommodityID)

                    'create new
                Case DialogResult.No
                    blnSuccess = utlAgriStabilityCommodity.AddAgriStabilityCommodityNotFromList(mintAgristabilityCommodityType, strAgriStabilityCommodityID)

                Case Else
                    Exit Sub

            End Select
            ' On failure the globally recorded error is shown and the list is not reloaded.
            If Not blnSuccess Then
                glbError.ShowError()
            Else
                ' Reloaded even when no ID came back, so the list reflects any change the helper
                ' made.
                LoadDropdown()
                If strAgriStabilityCommodityID <> String.Empty Then
                    ' Setting EditValue fires EditValueChanged first, so the modified event comes
                    ' before AEOnSelected.
                    EditValue = strAgriStabilityCommodityID
                    AEOnSelected(New AEEventArgs("AEPickerLookupAgristability item selected."))
                End If
            End If
        End If
    End Sub

    Private Sub AEPickerDropAgriStabilityCommodities_EditValueChanged(sender As Object, e As EventArgs) Handles Me.EditValueChanged
        If EditValueString() <> mstrLastAgriStabilityCommodityID Then
            mstrLastAgriStabilityCommodityID = EditValueString()
            AEOnModified(New AEEventArgs("AEPickerLookupAgristability modified."))
        End If
    End Sub

    'used by filter code to access list
    Public Function AEGetListItems() As List(Of clsGXAgriStabilityCommodities)
        ' Returns the live data source list itself, including the placeholder row when one was
        ' added.
        Return DirectCast(Me.Properties.DataSource, List(Of clsGXAgriStabilityCommodities))
    End Function
End Class
