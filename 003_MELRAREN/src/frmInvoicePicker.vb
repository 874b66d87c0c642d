Imports DevExpress.XtraEditors

Friend Class frmInvoicePicker
    Inherits frmBaseDevX
    Implements IAEForm

#Region "Private Members"
    Private mintValue As Integer = 0
    Private mintMaxLength As Integer
    Private mlstButtons As New List(Of CheckButton)
#End Region

#Region "Public Properties & Functions"

    ''' <summary>
    ''' mintValue follows whichever button is checked, so after Cancel it may differ from the value
    ''' passed in; callers should check DialogResult first.
    ''' </summary>
    Public Function GetValue() As clsGXInvoiceTemplate
        Return mgrGXStatic.StInvoiceTemplate(mintValue)
    End Function

#End Region

#Region "Form Functions"

    ''' <summary>
    ''' Initialize.
    ''' </summary>
    ''' <returns>
    ''' True = OK
    ''' False = Error
    ''' </returns>
    ''' <remarks>
    ''' </remarks>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        ' Only the overload taking a layout number sets up the buttons.
        MsgBox("Must use alternate initialize.")

        Return False
    End Function

    ''' <summary>
    ''' Initialize.
    ''' </summary>
    ''' <returns>
    ''' True = OK
    ''' False = Error
    ''' </returns>
    ''' <remarks>
    ''' </remarks>
    Public Function InitializeForm(ByVal intValue As Integer) As Boolean

        AESetupBase(Me)
        mintValue = intValue

        SetControls()

        Return True
    End Function

    ''' <summary>
    ''' Set control values.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub SetControls()

        ' The list must be filled before a button is checked, because checking raises
        ' CheckedChanged and SetImage looks each button up in this list.
        mlstButtons.AddRange({ckbInvoice1, ckbInvoice2, ckbInvoice3, ckbInvoice4, ckbInvoice5, ckbInvoice6})
        ' intValue is a 1-based layout number from 1 to 6; any other value makes this index fail.
        mlstButtons(mintValue - 1).Checked = True
        SetImage()


    End Sub

#End Region

#Region "Form Control Events"

    ''' <summary>
    ''' On click event of button (Save and Exit).
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        SaveAndExit()
    End Sub

    ''' <summary>
    ''' Close form, returning OK
    ''' </summary>
    Private Sub SaveAndExit()
        ' btnOk carries no DialogResult of its own, so OK is set here before closing.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' On check changed, set image.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ckbInvoice1_CheckedChanged(sender As Object, e As EventArgs) Handles ckbInvoice1.CheckedChanged, ckbInvoice2.CheckedChanged, ckbInvoice3.CheckedChanged, ckbInvoice4.CheckedChanged, ckbInvoice5.CheckedChanged, ckbInvoice6.CheckedChanged
        SetImage()
    End Sub

    ''' <summary>
    ''' On double click, save and exit.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ckbInvoice1_DoubleClick(sender As Object, e As EventArgs) Handles ckbInvoice1.DoubleClick, ckbInvoice2.DoubleClick, ckbInvoice3.DoubleClick, ckbInvoice4.DoubleClick, ckbInvoice5.DoubleClick, ckbInvoice6.DoubleClick

        SetImage()
        SaveAndExit()

    End Sub

    ''' <summary>
    ''' Set image to dim or normal.
    ''' </summary>
    Private Sub SetImage()

        ' Every control in pnlMain must be a CheckButton, or this cast fails.
        For Each ctl As CheckButton In pnlMain.Controls

            SetImage(ctl)

        Next

    End Sub

    ''' <summary>
    ''' Set image to dim or normal.
    ''' </summary>
    Private Sub SetImage(ctl As CheckButton)

        ' List position plus one gives the 1-based key into StInvoiceTemplate, e.g. ckbInvoice3 at
        ' index 2 maps to template 3.
        Dim intLoop = mlstButtons.IndexOf(ctl) + 1

        If ctl.Checked = True Then

            ctl.Image = mgrGXStatic.StInvoiceTemplate(intLoop).Thumbnail
            mintValue = intLoop


        Else
            ctl.Image = mgrGXStatic.StInvoiceTemplate(intLoop).ThumbnailDim

        End If
    End Sub

#End Region

End Class
