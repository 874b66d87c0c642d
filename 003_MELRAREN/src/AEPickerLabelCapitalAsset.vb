''' <summary>
''' Label-style picker holding one capital asset ID, chosen through a capital asset dialog or
''' emptied with the clear button. The AEValue setter is the only place the ID changes: it raises
''' the modified event, shows the asset description and toggles the clear button. No type filter is
''' needed, and AEShowPicker opens the dialog whether or not a select button exists.
''' </summary>
Friend Class AEPickerLabelCapitalAsset
    Inherits GARDENIA.AEPickerLabel
    Implements GARDENIA.IAEValueControlString


    Private mstrCapitalAssetID As String = String.Empty


    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property AEValue As String Implements GARDENIA.IAEValueControlString.AEValue
        Get
            Return mstrCapitalAssetID
        End Get
        Set(value As String)
            ' Only real changes raise modified and refresh the label; an empty ID blanks the text
            ' without a lookup.
            If mstrCapitalAssetID <> value Then
                mstrCapitalAssetID = value
                AEOnModified(New GARDENIA.AEEventArgs("AEPickerLabelCapitalAsset modified."))
                If mstrCapitalAssetID = String.Empty Then
                    Me.Text = String.Empty
                Else
                    Me.Text = AEGetCapitalAsset.Description
                End If
                Enable()
            End If
        End Set
    End Property

    Public Function AESetup(Optional blnClearButton As Boolean = False) As Boolean
        ' With no type to store, setup only builds the buttons and sets the clear button's state.
        SetupControl(My.Resources.Resources.imgButtonCapitalAsset, blnClearButton)
        Enable()
        Return True
    End Function

    Public Function AEGetCapitalAsset() As clsGXCapitalAssets
        Return mgrGXCapitalAssets.GetByKey(mstrCapitalAssetID)
    End Function

    ''' <summary>
    ''' Opens the dialog directly, with no check for a select button.
    ''' </summary>
    Public Overrides Sub AEShowPicker()
        ' select a capital asset
        SelectCapitalAsset()
    End Sub

    Public Overrides Sub AEClear()
        ClearCapitalAsset()
    End Sub

    Private Sub AEPickerLabelCapitalAsset_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles MyBase.ButtonClick
        ' which button
        If e.Button Is mbtnSelect Then
            ' select
            SelectCapitalAsset()
        Else
            ' clear
            ClearCapitalAsset()
        End If
    End Sub

    Private Sub ClearCapitalAsset()
        ' work
        AEValue = String.Empty

        ' event
        AEOnRemoved(New GARDENIA.AEEventArgs("AEPickerLabelCapitalAsset item removed."))
    End Sub

    Private Sub SelectCapitalAsset()
        ' The Using block disposes the dialog on every exit, including the early one after a
        ' failed initialise.
        Using forCA As New frmCapitalAssetPicker

        ' initialise
        If Not forCA.InitializeForm Then
            glbError.ShowError()
            Exit Sub
        End If

        ' show
        If forCA.ShowDialog() = DialogResult.OK Then
            ' set value
            AEValue = forCA.CapitalAssetSelected.CapitalAssetID

            ' event
            AEOnSelected(New GARDENIA.AEEventArgs("AEPickerLabelCapitalAsset item selected."))
        End If
        End Using
    End Sub

    Private Sub Enable()
        If mbtnClear IsNot Nothing Then mbtnClear.Enabled = (AEValue <> String.Empty)
    End Sub

End Class
