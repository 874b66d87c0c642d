' Lets the user lay out a cheque template by dragging sample fields over a cheque preview panel,
' then saves their positions and display options. InitializeForm loads or creates the template
' object, fills the controls from it and then wires the drag handlers. MapToForm and MapToObject
' convert between the template's fractional positions and pixel locations on pnlCheque. Every
' field move, by mouse, nudge button or keyboard, goes through MoveControlWithinBounds, which
' keeps the field inside its parent and marks the form dirty. Save writes the template back
' through mgrGXChequeTemplate, and the Closing handler offers to save when changes are pending.
Imports System.ComponentModel
Imports AEDAL.Helper
Imports AECommon
Imports AEBusLogic
Imports AEService
Imports AERes

Partial Friend Class frmGXChequeTemplate

  ''' <summary>
  ''' Per-field drag state, stored in each movable control's Tag by SetEvent and read back by the
  ''' mouse handlers.
  ''' </summary>
  Private Class clsControlSettings
    ''' <summary>
    ''' Where inside the control the left button was pressed, so the control keeps the same grab
    ''' point under the cursor while it is dragged.
    ''' </summary>
    Public objCursorOffset As Point
    ''' <summary>
    ''' Cursor the control had before the drag, restored on mouse up.
    ''' </summary>
    Public objCurrentCursor As Cursor
    Public blnMoving As Boolean
  End Class

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

#Region " Initialize Form "
  ''' <summary>
  ''' The placeholder is replaced with the template name by SetFormTitle. FillFrenchCaptions may
  ''' overwrite this value, so it must run before the first SetFormTitle call.
  ''' </summary>
  Private mstrFormTitle As String = "Cheque Designer (<ChequeTemplateName>)"
  ''' <summary>
  ''' Template being edited; it holds each field position as a fraction of the cheque panel's width
  ''' and height.
  ''' </summary>
  Private mobjChequeTemplate As clsGXChequeTemplates

  Private mstrChequeTemplateId As String
  Private mstrPrinterName As String

  ''' <summary>
  ''' Set by GetData when no id was given; Save then inserts instead of updating.
  ''' </summary>
  Private mblnAddMode As Boolean

  ''' <summary>
  ''' True until InitializeForm finishes, so the paper-type handler ignores combo changes made while
  ''' loading.
  ''' </summary>
  Private mblnInit As Boolean = True

  Public Property ChequeTemplateId() As String
    Get
      Return mstrChequeTemplateId
    End Get
    Set(ByVal Value As String)
      mstrChequeTemplateId = Value
    End Set
  End Property

  Private mblnMapping As Boolean = False

  ''' <summary>
  ''' Order matters: combos are filled before MapToForm assigns their values, and SetEvents runs
  ''' after MapToForm so the initial placement doesn't pass through the drag handlers. An empty
  ''' template id means a new template.
  ''' </summary>
  Public Function InitializeForm(ByVal strPrinterName As String,
                       Optional ByVal strChequeTemplateId As String = "") As Boolean
    mstrChequeTemplateId = strChequeTemplateId
    mstrPrinterName = strPrinterName

    AESetupBase(Me)

    'Dirty Helper initialization
    mobjDirty.CreateEvents(Me)

    FillFrenchCaptions()

    MaskSet()
    LoadCombos()

    GetData()

    SetControls()
    MapToForm()
    SetEvents()

    SetFormTitle()

    ' Cleared last so none of the load steps above can trigger the paper-type confirmation.
    mblnInit = False

  End Function

#End Region

#Region " Control Events "

  Private Sub frmChequeTemplate_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ' Keeps the focus box just past the right edge at any form width, so it can hold keyboard
    ' focus for nudging without being seen.
    txtArrowFocus.Left = Me.Width + 50
  End Sub

  Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    ' Clears any dirty state raised while the form was being filled, so only later edits prompt a
    ' save on close.
    mobjDirty.IsDirty = False
    Me.Size = New Size(776, 481)
  End Sub

  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    ' On failure Save has already shown the error, so the form stays open for correction.
    If Save() Then
      Me.Close()
    End If
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    ' Closing still runs the unsaved-changes prompt if anything is dirty.
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

#End Region

#Region " Mask Set Up "
  Private Sub MaskSet()
    Call utlForm.FormatTextPlain(txtChequeTemplateName, 50)
    ' The logo scale is a percentage of the loaded logo's size, from 1 to 300.
    txtScaleLogo.Minimum = 1D
    txtScaleLogo.Maximum = 300D
  End Sub
#End Region

#Region " Load DropDowns "
  ''' <summary>
  ''' LoadCombos
  ''' </summary>
  ''' <remarks>
  ''' Load Cheque Date Format Combo
  ''' </remarks>
  Private Sub LoadCombos()
    Call cboChequePaperType.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.ChequePaperType), True)
    Call cboChequeDateFormat.AESetup(mgrGXStatic.StListChequeDateFormat(False, mgrGXStatic.genmDropDownOptions.NoOptions), True)
    Call cboChequeStubFormat.AESetup(mgrGXStatic.StListChequeDateFormat(True, mgrGXStatic.genmDropDownOptions.NoOptions), True)
  End Sub
#End Region

#Region " Set Controls "

  ''' <summary>
  ''' Fills the preview with fixed sample data so the user can see each field's size while
  ''' positioning it; none of these texts is saved.
  ''' </summary>
  Private Sub SetControls()
    lblChBusinessInformation.Text = mgrGXBusinessInformation.Settings().AddressLabelChequeDesigner()
    If prxLanguage.IsEnglish() Then
      lblChPayeeInformation.Text = utlCmn.FormatAddress("Acme Inc.",
                                                      "100 Main Street",
                                                      "Suite 1", "Anytown",
                                                      "SK", "S4S 1A1",
                                                      "3065551111",
                                                      "3065552222")
    Else
      lblChPayeeInformation.Text = utlCmn.FormatAddress("Acme Inc.",
                                                      "100, rue Principale",
                                                      "Bureau 1", "Touteville",
                                                      "QC", "Q4P 1A1",
                                                      "4505551111",
                                                      "4505552222")
    End If

    lblChSinglePayeeLine.Text = "Acme Inc."
    lblChChequeNumber.Text = "100"
    lblChMemo.Text = utlMsg.GetString(-1728588735, "", "", "")

    ' Uses the same sample amount that Enable formats for lblChAmount.
    lblChAmountWords.Text = utlCmn.ConvertToWords(99999.99D)

    SetControlsDate()
  End Sub

  ''' <summary>
  ''' Spreads the current date, in the chosen format, across eight labels, one character each, with
  ''' the matching character of the combo's display text on a second line. Both strings must be at
  ''' least eight characters long, because characters 0 to 7 are read.
  ''' </summary>
  Private Sub SetControlsDate()
    Dim strDateText As String

    ' Formats Now with the pattern looked up for the selected code; an eight-character result
    ' gives exactly one character to each of lblChDate1 to lblChDate8.
    strDateText = Format(Now, mgrGXStatic.StChequeDateFormat(Me.cboChequeDateFormat.AEValue).ChequeDateFormat)
    lblChDate1.Text = strDateText.Substring(0, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(0, 1)
    lblChDate2.Text = strDateText.Substring(1, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(1, 1)
    lblChDate3.Text = strDateText.Substring(2, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(2, 1)
    lblChDate4.Text = strDateText.Substring(3, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(3, 1)
    lblChDate5.Text = strDateText.Substring(4, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(4, 1)
    lblChDate6.Text = strDateText.Substring(5, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(5, 1)
    lblChDate7.Text = strDateText.Substring(6, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(6, 1)
    lblChDate8.Text = strDateText.Substring(7, 1) & vbNewLine & Me.cboChequeDateFormat.Text.Substring(7, 1)

  End Sub

  ''' <summary>
  ''' Applies the include checkboxes to the preview: shows or hides each field, rebuilds the memo
  ''' and amount texts and sets the date label height. It runs after every checkbox change and after
  ''' every logo change.
  ''' </summary>
  Private Sub Enable()
    lblChBusinessInformation.Visible = chkBusinessInformationShow.Checked()
    lblChChequeNumber.Visible = chkChequeNumberShow.Checked()
    lblChMemo.Visible = chkMemoShow.Checked()
    ' With the label option on, the memo text joins two message strings with a colon; the French
    ' form puts a space before the colon.
    If chkMemoLabelShow.Checked Then
      If glbCulture.IsEnglish Then
        lblChMemo.Text = utlMsg.GetString(-1728588735, "", "", "") & ": " & utlMsg.GetString(-1728588735, "", "", "")
      Else
        lblChMemo.Text = utlMsg.GetString(-1728588735, "", "", "") & " : " & utlMsg.GetString(-1728588735, "", "", "")
      End If
    Else
      lblChMemo.Text = utlMsg.GetString(-1728588735, "", "", "")
    End If

    picChCompanyLogo.Visible = chkCompanyLogoShow.Checked
    lblChSinglePayeeLine.Visible = chkSinglePayeeLineShow.Checked

    btnLogoBrowse.Enabled = chkCompanyLogoShow.Checked
    btnLogoDelete.Enabled = chkCompanyLogoShow.Checked
    ' Scaling needs a loaded image, so the scale box stays disabled without one even when the logo
    ' is included.
    If picChCompanyLogo.Image Is Nothing Then
      txtScaleLogo.Enabled = False
    Else
      txtScaleLogo.Enabled = chkCompanyLogoShow.Checked
    End If


    ' With the dollar sign, "c" uses the current culture's currency format; without it, 99999.99
    ' becomes "99,999.99".
    If chkDollarSignShow.Checked Then
      lblChAmount.Text = Format(99999.99D, "c")
    Else
      lblChAmount.Text = Format(99999.99D, "###,##0.00")
    End If

    Dim datSize As Size
    ' The taller size leaves room for the second line with the format character that
    ' SetControlsDate adds.
    If chkDateFormatShow.Checked() Then
      datSize = New Size(11, 24)
    Else
      datSize = New Size(11, 14)
    End If

    lblChDate1.Size = datSize
    lblChDate2.Size = datSize
    lblChDate3.Size = datSize
    lblChDate4.Size = datSize
    lblChDate5.Size = datSize
    lblChDate6.Size = datSize
    lblChDate7.Size = datSize
    lblChDate8.Size = datSize

  End Sub

  Private Sub SetFormTitle()
    Me.Text = Replace(mstrFormTitle, "<ChequeTemplateName>", txtChequeTemplateName.Text)
  End Sub

#End Region

#Region " Get Data "
  ''' <summary>
  ''' An empty id creates a new template filled with defaults; any other id loads the stored
  ''' template.
  ''' </summary>
  Private Sub GetData()
    If mstrChequeTemplateId = String.Empty Then
      mblnAddMode = True
      mobjChequeTemplate = New clsGXChequeTemplates
      mgrGXChequeTemplate.SetDefaults(mobjChequeTemplate)
    Else
      mobjChequeTemplate = mgrGXChequeTemplate.GetByKey(mstrChequeTemplateId)
    End If

  End Sub
#End Region

#Region " Map to Form "
  ''' <summary>
  ''' Copies the template into the controls. Positions are applied after the paper type is set, and
  ''' Enable and EnablePaperType run last so visibility and the layout picture reflect the loaded
  ''' values.
  ''' </summary>
  Private Sub MapToForm()

    txtChequeTemplateName.Text = mobjChequeTemplate.ChequeTemplateName

    chkChequeNumberShow.Checked = mobjChequeTemplate.ShowChequeNumber
    chkMemoShow.Checked = mobjChequeTemplate.ShowMemo
    chkMemoLabelShow.Checked = mobjChequeTemplate.ShowMemoLabel
    chkBusinessInformationShow.Checked = mobjChequeTemplate.ShowBusinessInformation
    chkCompanyLogoShow.Checked = mobjChequeTemplate.ShowCompanyLogo
    chkSinglePayeeLineShow.Checked = mobjChequeTemplate.ShowSinglePayeeLine

    cboChequeDateFormat.AEValue = mobjChequeTemplate.ChequeDateFormat
    cboChequeStubFormat.AEValue = mobjChequeTemplate.ChequeStubFormat

    ' A template with no logo yields Nothing here, which clears the picture box in SetLogo.
    SetLogo(utlCmn.GetImageFromByteArray(mobjChequeTemplate.CompanyLogo))

    MapToFormPaperType()
    MapToFormByType()
    Enable()
    EnablePaperType()

  End Sub

  ''' <summary>
  ''' Shows a new logo at its natural size and records that size as the 100% base for ScaleLogo. The
  ''' previous image is disposed unless it is the same object, so callers must not keep using an
  ''' image once it has been replaced.
  ''' </summary>
  Private Sub SetLogo(ByRef img As Image)
    Dim imgOld As Image = picChCompanyLogo.Image
    If img Is Nothing Then
      picChCompanyLogo.Image = Nothing
      If imgOld IsNot Nothing Then imgOld.Dispose()
      ' On removal the base size and the scale value are left as they were.
      Exit Sub
    End If
    mintLogoHeight = img.Height
    mintLogoWidth = img.Width
    picChCompanyLogo.Height = img.Height
    picChCompanyLogo.Width = img.Width
    picChCompanyLogo.Image = img
    If imgOld IsNot Nothing AndAlso imgOld IsNot img Then imgOld.Dispose()
    ' Resets the scale to 100%; if the value changes, ScaleLogo runs and sizes the box to exactly
    ' the base size.
    txtScaleLogo.Value = 100
  End Sub

  Private Sub MapToFormPaperType()
    cboChequePaperType.AEValue = mobjChequeTemplate.ChequePaperType
  End Sub

  ''' <summary>
  ''' Converts stored fractions to pixels on the current panel size, rounding to whole pixels. For a
  ''' panel 600 wide and 250 tall, AmountX 0.75 and AmountY 0.2 place lblChAmount at (450, 50). The
  ''' date-format and dollar-sign flags are set here too, so a paper-type default reset reapplies
  ''' them along with the positions.
  ''' </summary>
  Private Sub MapToFormByType()
    lblChAmountWords.Location = New System.Drawing.Point(CType(mobjChequeTemplate.AmountWordsX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.AmountWordsY * pnlCheque.Height, Integer))
    lblChAmount.Location = New System.Drawing.Point(CType(mobjChequeTemplate.AmountX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.AmountY * pnlCheque.Height, Integer))
    lblChBusinessInformation.Location = New System.Drawing.Point(CType(mobjChequeTemplate.BusinessInformationX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.BusinessInformationY * pnlCheque.Height, Integer))
    lblChChequeNumber.Location = New System.Drawing.Point(CType(mobjChequeTemplate.ChequeNumberX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.ChequeNumberY * pnlCheque.Height, Integer))
    lblChMemo.Location = New System.Drawing.Point(CType(mobjChequeTemplate.MemoX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.MemoY * pnlCheque.Height, Integer))
    picChCompanyLogo.Location = New System.Drawing.Point(CType(mobjChequeTemplate.CompanyLogoX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.CompanyLogoY * pnlCheque.Height, Integer))
    lblChDate1.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date1X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date1Y * pnlCheque.Height, Integer))
    lblChDate2.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date2X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date2Y * pnlCheque.Height, Integer))
    lblChDate3.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date3X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date3Y * pnlCheque.Height, Integer))
    lblChDate4.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date4X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date4Y * pnlCheque.Height, Integer))
    lblChDate5.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date5X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date5Y * pnlCheque.Height, Integer))
    lblChDate6.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date6X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date6Y * pnlCheque.Height, Integer))
    lblChDate7.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date7X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date7Y * pnlCheque.Height, Integer))
    lblChDate8.Location = New System.Drawing.Point(CType(mobjChequeTemplate.Date8X * pnlCheque.Width, Integer), CType(mobjChequeTemplate.Date8Y * pnlCheque.Height, Integer))
    lblChPayeeInformation.Location = New System.Drawing.Point(CType(mobjChequeTemplate.PayeeInformationX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.PayeeInformationY * pnlCheque.Height, Integer))
    lblChSinglePayeeLine.Location = New System.Drawing.Point(CType(mobjChequeTemplate.SinglePayeeLineX * pnlCheque.Width, Integer), CType(mobjChequeTemplate.SinglePayeeLineY * pnlCheque.Height, Integer))
    chkDateFormatShow.Checked = mobjChequeTemplate.ShowDateFormat
    chkDollarSignShow.Checked = mobjChequeTemplate.ShowDollarSign
  End Sub


#End Region

#Region " Map to Object "
  ''' <summary>
  ''' Copies control state into the template, storing each location as a fraction of the panel size
  ''' so the template doesn't depend on the preview's pixel size. VB's / does floating division, so
  ''' X 450 on a 600-wide panel is stored as 0.75, not 0.
  ''' </summary>
  Private Sub MapToObject()

    With mobjChequeTemplate
      .ChequeTemplateName = txtChequeTemplateName.Text.Trim()
      .ChequePaperType = cboChequePaperType.AEValue

      .ShowChequeNumber = chkChequeNumberShow.Checked()
      .ShowMemo = chkMemoShow.Checked()
      .ShowMemoLabel = chkMemoLabelShow.Checked()
      .ShowBusinessInformation = chkBusinessInformationShow.Checked()
      .ShowCompanyLogo = chkCompanyLogoShow.Checked()

      .ShowDateFormat = chkDateFormatShow.Checked()
      .ShowDollarSign = chkDollarSignShow.Checked()
      .ShowSinglePayeeLine = chkSinglePayeeLineShow.Checked()

      .ChequeDateFormat = cboChequeDateFormat.AEValue
      .ChequeStubFormat = cboChequeStubFormat.AEValue

      .AmountWordsX = lblChAmountWords.Location.X / pnlCheque.Width
      .AmountWordsY = lblChAmountWords.Location.Y / pnlCheque.Height

      .AmountX = lblChAmount.Location.X / pnlCheque.Width
      .AmountY = lblChAmount.Location.Y / pnlCheque.Height

      .BusinessInformationX = lblChBusinessInformation.Location.X / pnlCheque.Width
      .BusinessInformationY = lblChBusinessInformation.Location.Y / pnlCheque.Height

      .ChequeNumberX = lblChChequeNumber.Location.X / pnlCheque.Width
      .ChequeNumberY = lblChChequeNumber.Location.Y / pnlCheque.Height

      .MemoX = lblChMemo.Location.X / pnlCheque.Width
      .MemoY = lblChMemo.Location.Y / pnlCheque.Height

      .CompanyLogoX = picChCompanyLogo.Location.X / pnlCheque.Width
      .CompanyLogoY = picChCompanyLogo.Location.Y / pnlCheque.Height

      .Date1X = lblChDate1.Location.X / pnlCheque.Width
      .Date1Y = lblChDate1.Location.Y / pnlCheque.Height

      .Date2X = lblChDate2.Location.X / pnlCheque.Width
      .Date2Y = lblChDate2.Location.Y / pnlCheque.Height

      .Date3X = lblChDate3.Location.X / pnlCheque.Width
      .Date3Y = lblChDate3.Location.Y / pnlCheque.Height

      .Date4X = lblChDate4.Location.X / pnlCheque.Width
      .Date4Y = lblChDate4.Location.Y / pnlCheque.Height

      .Date5X = lblChDate5.Location.X / pnlCheque.Width
      .Date5Y = lblChDate5.Location.Y / pnlCheque.Height

      .Date6X = lblChDate6.Location.X / pnlCheque.Width
      .Date6Y = lblChDate6.Location.Y / pnlCheque.Height

      .Date7X = lblChDate7.Location.X / pnlCheque.Width
      .Date7Y = lblChDate7.Location.Y / pnlCheque.Height

      .Date8X = lblChDate8.Location.X / pnlCheque.Width
      .Date8Y = lblChDate8.Location.Y / pnlCheque.Height

      .PayeeInformationX = lblChPayeeInformation.Location.X / pnlCheque.Width
      .PayeeInformationY = lblChPayeeInformation.Location.Y / pnlCheque.Height

      .SinglePayeeLineX = lblChSinglePayeeLine.Location.X / pnlCheque.Width
      .SinglePayeeLineY = lblChSinglePayeeLine.Location.Y / pnlCheque.Height

    End With

    ' The logo is stored at its scaled on-screen size, not its original size.
    MapToObjectImage()
  End Sub

  ''' <summary>
  ''' Redraws the displayed logo into a new bitmap sized like the picture box, so the saved bytes
  ''' already include the scale. On the next load SetLogo takes that size as the new 100% base.
  ''' </summary>
  Private Sub MapToObjectImage()
    If picChCompanyLogo.Image Is Nothing Then
      mobjChequeTemplate.CompanyLogo = Nothing
      Exit Sub
    End If
    ' Resizing image 
    ' this code structure was necessary to 
    ' properly resize
    Dim img As Image
    Dim imgPhoto As Image

    img = picChCompanyLogo.Image
    imgPhoto = New Bitmap(picChCompanyLogo.Width, picChCompanyLogo.Height)

    Dim g As Graphics = Graphics.FromImage(imgPhoto)
    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

    ' Stretches the source over the whole target bitmap, reaching one pixel past its right and
    ' bottom edges.
    g.DrawImage(img, 0, 0, imgPhoto.Width + 1, imgPhoto.Height + 1)
    mobjChequeTemplate.CompanyLogo = utlCmn.GetByteArrayFromImage(imgPhoto)
    ' The Graphics and the temporary bitmap are released once the bytes have been taken.
    g.Dispose()
    imgPhoto.Dispose()
  End Sub
#End Region

#Region " Dirty Handling "
  Private mobjDirty As DirtyHelper = New DirtyHelper()
#End Region

#Region "Save"
  ''' <summary>
  ''' Maps the form into the template, then inserts or updates depending on mblnAddMode. If the
  ''' manager call fails it shows the error and returns False. On success it clears the dirty flag
  ''' and sets DialogResult to OK, so the Closing handler won't prompt again.
  ''' </summary>
  Private Function Save() As Boolean

    Call MapToObject()

    ' Clears any earlier error so HandleSaveError reports only this attempt.
    Call glbError.ClearError()

    If mblnAddMode Then
      If Not mgrGXChequeTemplate.InsertChequeTemplate(mobjChequeTemplate) Then
        Call HandleSaveError()
        Return False
      End If

    Else
      If Not mgrGXChequeTemplate.UpdateChequeTemplate(mobjChequeTemplate) Then
        Call HandleSaveError()
        Return False
      End If
    End If

    mobjDirty.IsDirty = False

    Me.DialogResult = System.Windows.Forms.DialogResult.OK

    Return True
  End Function

  Private Sub HandleSaveError()
    Call glbError.ShowError()

    ' For these two error codes the name box gets focus so the user can correct the name.
    Select Case glbError.ErrorCode
      Case -2010908075, 377240451
        txtChequeTemplateName.Focus()
    End Select
  End Sub

#End Region

#Region " Confirm Unsaved Changes "
  ''' <summary>
  ''' Prompts only when dirty. Cancel keeps the form open, Yes saves and keeps the form open if the
  ''' save fails, and any other answer lets it close without saving.
  ''' </summary>
  Private Sub EnterpriseEdit_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
    Dim result As DialogResult

    If mobjDirty.IsDirty Then
      Call Me.BringToFront()
      result = utlMsg.ShowSaveConfirmation()

      Select Case result
        Case System.Windows.Forms.DialogResult.Cancel
          e.Cancel = True
        Case System.Windows.Forms.DialogResult.Yes
          If Not Save() Then
            e.Cancel = True
          End If

      End Select

    End If

  End Sub
#End Region


#Region " Properties "
  Private Sub txtChequeTemplateName_TextChanged(sender As Object, e As EventArgs) Handles txtChequeTemplateName.TextChanged
    SetFormTitle()
  End Sub

  Private Sub chkShow_CheckedChanged(sender As Object, e As EventArgs) Handles _
       chkChequeNumberShow.CheckedChanged, chkMemoShow.CheckedChanged,
       chkBusinessInformationShow.CheckedChanged, chkCompanyLogoShow.CheckedChanged,
       chkMemoLabelShow.CheckedChanged,
       chkDateFormatShow.CheckedChanged, chkDollarSignShow.CheckedChanged,
       chkSinglePayeeLineShow.CheckedChanged
    Call Enable()
  End Sub

  ''' <summary>
  ''' Copies the chosen file into a new Bitmap before the file image is disposed, so the file isn't
  ''' held open. Any failure while reading shows an error and leaves the current logo as it was.
  ''' </summary>
  Private Sub btnLogoBrowse_Click(sender As Object, e As EventArgs) Handles btnLogoBrowse.Click
    Dim dlg As OpenFileDialog
    Dim img As Image
    dlg = New OpenFileDialog
    dlg.Filter = utlMsg.GetString(-280295196, "", "", "")
    If dlg.ShowDialog = DialogResult.OK Then
      Try
        Using imgFile As Image = Drawing.Image.FromFile(dlg.FileName)
          img = New Bitmap(imgFile)
        End Using
        SetLogo(img)
        Enable()
        mobjDirty.IsDirty = True
      Catch ex As Exception
        utlMsg.ShowErrorMessage(-597550062, "", "")
      End Try

    End If

  End Sub

  ''' <summary>
  ''' Codes other than the two listed leave the layout picture unchanged; the dimensions note is
  ''' always refreshed.
  ''' </summary>
  Private Sub EnablePaperType()
    Dim strPaperType As String

    strPaperType = cboChequePaperType.AEValue
    Select Case strPaperType
      Case "SCS"
        picLayout.Image = imgList.Images(0)
      Case "CSS"
        picLayout.Image = imgList.Images(1)
    End Select

    lblDimensions.Text = mgrGXStatic.StChequePaperType(cboChequePaperType.AEValue).LabelNote

  End Sub


  ''' <summary>
  ''' Redraws the eight date labels whenever a different format is chosen.
  ''' </summary>
  Private Sub cboChequeDateFormat_AEModified(sender As Object, e As EventArgs) Handles cboChequeDateFormat.AEModified
    SetControlsDate()
  End Sub

  Private Sub btnLogoDelete_Click(sender As Object, e As EventArgs) Handles btnLogoDelete.Click
    SetLogo(Nothing)
    Enable()
    mobjDirty.IsDirty = True
  End Sub

  ''' <summary>
  ''' Ignored during load. Otherwise the type stored before MapToObject is kept, and MapToObject
  ''' then writes the new combo value, with every current position, into the template. A changed
  ''' type asks whether to apply that type's default positions; refusing puts the old type back in
  ''' both the template and the combo.
  ''' </summary>
  Private Sub cboChequePaperType_AEModified(sender As Object, e As EventArgs) Handles cboChequePaperType.AEModified
    Dim strPreviousPaperType As String
    If Not mblnInit Then
      strPreviousPaperType = mobjChequeTemplate.ChequePaperType
      MapToObject()

      If strPreviousPaperType <> mobjChequeTemplate.ChequePaperType Then
        If utlMsg.ShowConfirmation(1172404366, "", "", "") = DialogResult.Yes Then
          mgrGXChequeTemplate.SetDefaultByPaperType(mobjChequeTemplate)
          MapToFormByType()
          EnablePaperType()
        Else
          mobjChequeTemplate.ChequePaperType = strPreviousPaperType
          MapToFormPaperType()
        End If
      End If

    End If
  End Sub

  ''' <summary>
  ''' Prints a sample cheque from the current, unsaved layout. The five sample lines have totals of
  ''' 110 times 1 to 5, which sum to 1650, the same as the transaction amount; each total is its
  ''' amount plus two taxes of 5 per step.
  ''' </summary>
  Private Sub btnPrintTest_Click(sender As Object, e As EventArgs) Handles btnPrintTest.Click
    Dim dlg As frmChequePrintRptDlg
    Dim trx As clsGXTransactions
    Dim lstLines As List(Of clsLinqChequeLine)
    Dim lr As clsLinqChequeLine
    MapToObject()

    trx = New clsGXTransactions
    With trx
      .Amount = 1650
      .Reference = lblChChequeNumber.Text
      ' When the memo label option is on, the test memo is left empty; otherwise the sample memo
      ' text is used.
      If chkMemoLabelShow.Checked() Then
        ' skip
        .Memo = String.Empty
      Else
        .Memo = utlMsg.GetString(-1728588735, "", "", "")
      End If

      .TransactionDate = Now()
      .Description = utlMsg.GetString(-1325988154, "", "", "")
      .IsCheque = True
      .NameAndAddress = lblChPayeeInformation.Text
      .TransactionType = "W"
    End With

    lstLines = New List(Of clsLinqChequeLine)
    For intSeq As Integer = 1 To 5
      lr = New clsLinqChequeLine
      lr.DescriptionLeft = utlMsg.GetString(-632679318, "", "", "") & intSeq.ToString()
      lr.DescriptionRight = utlMsg.GetString(-30568479, "", "", "") & intSeq.ToString
      lr.AmountLeft = 100 * intSeq
      lr.AmountRight = 100 * intSeq
      lr.GSTLeft = 5 * intSeq
      lr.GSTRight = 5 * intSeq
      lr.PSTLeft = 5 * intSeq
      lr.PSTRight = 5 * intSeq
      lr.TotalLeft = 110 * intSeq
      lr.TotalRight = 110 * intSeq
      lstLines.Add(lr)
    Next intSeq

    dlg = New frmChequePrintRptDlg()
    With dlg
      .Transaction = trx
      .ChequeTemplate = mobjChequeTemplate
      .ChequeNumber = "-1"
      .ShowTestReportQuiet(True, lstLines)
    End With

  End Sub

  ''' <summary>
  ''' After confirmation, resets the positions to the defaults for the paper type now in the combo.
  ''' MapToObject runs first so that this type and the other settings are in the template.
  ''' </summary>
  Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
    If utlMsg.ShowConfirmation(1441111375, "", "", "") = DialogResult.Yes Then
      MapToObject()
      mgrGXChequeTemplate.SetDefaultByPaperType(mobjChequeTemplate)
      MapToFormByType()
      mobjDirty.IsDirty = True
    End If
  End Sub

  ''' <summary>
  ''' Logo size at 100%, set by SetLogo; ScaleLogo multiplies it by the scale percentage.
  ''' </summary>
  Private mintLogoHeight As Integer
  Private mintLogoWidth As Integer
  Private Sub txtScaleLogo_ValueChanged(sender As Object, e As EventArgs) Handles txtScaleLogo.ValueChanged
    ScaleLogo()
  End Sub

  ''' <summary>
  ''' An empty box reverts to 100, and values outside 1 to 300 are clamped. In each case validation
  ''' is cancelled, so focus stays in the box.
  ''' </summary>
  Private Sub txtScaleLogo_Validating(sender As Object, e As CancelEventArgs) Handles txtScaleLogo.Validating
    If txtScaleLogo.Text = String.Empty Then
      e.Cancel = True
      txtScaleLogo.Value = 100
    ElseIf txtScaleLogo.Value < 1 Then
      e.Cancel = True
      txtScaleLogo.Value = 1
    ElseIf txtScaleLogo.Value > 300 Then
      e.Cancel = True
      txtScaleLogo.Value = 300
    End If
  End Sub

  ''' <summary>
  ''' Sizes the picture box to the base size times the percentage, rounded to whole pixels. A 200 x
  ''' 80 logo at 150 becomes 300 x 120; a width of 201 at 150 gives 301.5, which rounds to even,
  ''' 302.
  ''' </summary>
  Private Sub ScaleLogo()
    If Not picChCompanyLogo.Image Is Nothing Then
      picChCompanyLogo.Size = New System.Drawing.Size(CType(CType(txtScaleLogo.Value * mintLogoWidth / 100, Decimal), Integer), CType(CType(txtScaleLogo.Value * mintLogoHeight / 100, Decimal), Integer))
    End If
  End Sub

#End Region

#Region " Movable Controls "

  ''' <summary>
  ''' Field selected for nudging, shown with a Gainsboro background; it stays Nothing until a field
  ''' is first clicked.
  ''' </summary>
  Private mobjCurrentControl As Control

  ''' <summary>
  ''' Makes each listed control draggable and keeps it clamped to the panel.
  ''' </summary>
  Private Sub SetEvents()
    SetEvent(lblChAmount)
    SetEvent(lblChAmountWords)
    SetEvent(lblChBusinessInformation)
    SetEvent(lblChDate1)
    SetEvent(lblChDate2)
    SetEvent(lblChDate3)
    SetEvent(lblChDate4)
    SetEvent(lblChDate5)
    SetEvent(lblChDate6)
    SetEvent(lblChDate7)
    SetEvent(lblChDate8)
    SetEvent(picChCompanyLogo)
    SetEvent(lblChChequeNumber)
    SetEvent(lblChMemo)
    SetEvent(lblChPayeeInformation)
    SetEvent(lblChSinglePayeeLine)
  End Sub

  ''' <summary>
  ''' Gives each control its own settings object in Tag. The mouse handlers cast Tag back, so Tag
  ''' must not be used for anything else on these controls.
  ''' </summary>
  Private Sub SetEvent(ctl As Control)
    ctl.Tag = New clsControlSettings()
    AddHandler ctl.LocationChanged, New EventHandler _
                          (AddressOf MovableLabel_LocationChanged)
    AddHandler ctl.MouseDown, New MouseEventHandler _
                          (AddressOf MovableLabel_MouseDown)
    AddHandler ctl.MouseMove, New MouseEventHandler _
                          (AddressOf MovableLabel_MouseMove)
    AddHandler ctl.MouseUp, New MouseEventHandler _
                          (AddressOf MovableLabel_MouseUp)
    AddHandler ctl.ParentChanged, New EventHandler _
                          (AddressOf MovableLabel_ParentChanged)
  End Sub

  ''' <summary>
  ''' Nudges only when a field is selected and the focus box has focus, which MovableLabel_MouseDown
  ''' arranges. Each of the four key values moves the field one pixel in the direction its offset
  ''' shows, still clamped to the panel.
  ''' </summary>
  Private Sub Nudge_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
    If mobjCurrentControl Is Nothing Then Exit Sub
    If Not Me.ActiveControl Is txtArrowFocus Then Exit Sub
    Dim pntOriginalLocation As Point

    pntOriginalLocation = mobjCurrentControl.Location

    If e.KeyValue = 38 Then
      MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X, pntOriginalLocation.Y - 1))
    End If
    If e.KeyValue = 40 Then ' Flèche du bas
      MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X, pntOriginalLocation.Y + 1))
    End If
    If e.KeyValue = 37 Then
      MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X - 1, pntOriginalLocation.Y))
    End If
    If e.KeyValue = 39 Then
      MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X + 1, pntOriginalLocation.Y))
    End If

  End Sub

  ''' <summary>
  ''' The nudge buttons make the same one-pixel clamped moves and don't depend on keyboard focus.
  ''' </summary>
  Private Sub btnNudgeUp_Click(sender As Object, e As EventArgs) Handles btnNudgeUp.Click
    Dim pntOriginalLocation As Point

    If mobjCurrentControl Is Nothing Then Exit Sub

    pntOriginalLocation = mobjCurrentControl.Location
    MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X, pntOriginalLocation.Y - 1))
  End Sub

  Private Sub btnNudgeDown_Click(sender As Object, e As EventArgs) Handles btnNudgeDown.Click
    Dim pntOriginalLocation As Point

    If mobjCurrentControl Is Nothing Then Exit Sub

    pntOriginalLocation = mobjCurrentControl.Location
    MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X, pntOriginalLocation.Y + 1))
  End Sub

  Private Sub btnNudgeLeft_Click(sender As Object, e As EventArgs) Handles btnNudgeLeft.Click
    Dim pntOriginalLocation As Point

    If mobjCurrentControl Is Nothing Then Exit Sub

    pntOriginalLocation = mobjCurrentControl.Location
    MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X - 1, pntOriginalLocation.Y))
  End Sub

  Private Sub btnNudgeRight_Click(sender As Object, e As EventArgs) Handles btnNudgeRight.Click
    Dim pntOriginalLocation As Point

    If mobjCurrentControl Is Nothing Then Exit Sub

    pntOriginalLocation = mobjCurrentControl.Location
    MoveControlWithinBounds(mobjCurrentControl, New Point(pntOriginalLocation.X + 1, pntOriginalLocation.Y))
  End Sub

  ''' <summary>
  ''' Any location change, including one from MapToFormByType after load, is clamped and marks the
  ''' form dirty. Setting Location to the point it already has raises no further event, so the
  ''' re-entry stops after one clamp.
  ''' </summary>
  Private Sub MovableLabel_LocationChanged(sender As Object, e As EventArgs)
    Dim myControl As Control

    myControl = DirectCast(sender, Control)

    MoveControlWithinBounds(myControl)
    mobjDirty.IsDirty = True
  End Sub

  ''' <summary>
  ''' Clicking selects the field: the previously selected field goes back to white and the new one
  ''' turns Gainsboro. Focus moves to the focus box so keyboard nudges apply to this field, and
  ''' BringToFront draws it above any fields it overlaps.
  ''' </summary>
  Private Sub MovableLabel_MouseDown(sender As Object, e As MouseEventArgs)
    Dim myControl As Control
    Dim objControlSettings As clsControlSettings

    myControl = DirectCast(sender, Control)
    objControlSettings = DirectCast(myControl.Tag, clsControlSettings)

    If mobjCurrentControl Is Nothing Then
      mobjCurrentControl = myControl
      mobjCurrentControl.BackColor = Color.Gainsboro
    ElseIf mobjCurrentControl IsNot myControl Then
      mobjCurrentControl.BackColor = Color.White
      mobjCurrentControl = myControl
      mobjCurrentControl.BackColor = Color.Gainsboro
    End If
    txtArrowFocus.Focus()

    myControl.BringToFront()

    ' Only the left button starts a drag; the grab offset is in the control's own coordinates.
    If e.Button = System.Windows.Forms.MouseButtons.Left Then
      objControlSettings.objCursorOffset.X = e.X
      objControlSettings.objCursorOffset.Y = e.Y
      objControlSettings.objCurrentCursor = myControl.Cursor
      myControl.Cursor = Cursors.SizeAll
      objControlSettings.blnMoving = True
    End If
  End Sub

  ''' <summary>
  ''' While dragging, places the control so its grab point stays under the cursor, less one pixel
  ''' (two for the picture box). Grabbing at (5, 3) with the cursor at (120, 40) in panel
  ''' coordinates puts a label at (114, 36), and MoveControlWithinBounds then clamps it.
  ''' </summary>
  Private Sub MovableLabel_MouseMove(sender As Object, e As MouseEventArgs)
    Dim myControl As Control
    Dim mobjControlSettings As clsControlSettings
    myControl = DirectCast(sender, Control)
    mobjControlSettings = DirectCast(myControl.Tag, clsControlSettings)

    If mobjControlSettings.blnMoving Then
      Dim pntCursor As Point
      Dim pntNewLocation As Point
      pntCursor = myControl.Parent.PointToClient(Cursor.Position)
      If TypeOf myControl Is PictureBox Then
        pntNewLocation = New Point(pntCursor.X - mobjControlSettings.objCursorOffset.X - 2, _
                                      pntCursor.Y - mobjControlSettings.objCursorOffset.Y - 2)
      Else
        pntNewLocation = New Point(pntCursor.X - mobjControlSettings.objCursorOffset.X - 1, _
                                      pntCursor.Y - mobjControlSettings.objCursorOffset.Y - 1)
      End If

      MoveControlWithinBounds(myControl, pntNewLocation)
    End If
  End Sub

  ''' <summary>
  ''' Ends the drag and restores the cursor saved on mouse down.
  ''' </summary>
  Private Sub MovableLabel_MouseUp(sender As Object, e As MouseEventArgs)
    Dim myControl As Control
    Dim mobjControlSettings As clsControlSettings
    myControl = DirectCast(sender, Control)
    mobjControlSettings = DirectCast(myControl.Tag, clsControlSettings)

    mobjControlSettings.blnMoving = False
    myControl.Cursor = mobjControlSettings.objCurrentCursor
  End Sub

  ''' <summary>
  ''' Subscribes to the resize event of the form's own parent. When the form has no parent,
  ''' Me.Parent is Nothing, the NullReferenceException is caught and no handler is added.
  ''' </summary>
  Private Sub MovableLabel_ParentChanged(sender As Object, e As EventArgs)
    Try
      AddHandler Me.Parent.Resize, AddressOf Parent_Resize
    Catch ex As NullReferenceException

    End Try
  End Sub

  ''' <summary>
  ''' Clamps the control that raised Resize within its own parent's client area.
  ''' </summary>
  Private Sub Parent_Resize(sender As Object, e As EventArgs)
    ' Event handler to reposition movable labels if user changes the size
    ' of the window.
    Dim myControl As Control

    myControl = DirectCast(sender, Control)
    MoveControlWithinBounds(myControl)
  End Sub


  ''' <summary>
  ''' Re-clamps the control at its current location; it does nothing until the form's handle exists.
  ''' </summary>
  Private Sub MoveControlWithinBounds(ctl As Control)
    ' Moves a Control (parameter ctl) to a location within the bounds of its
    ' parent control.

    Dim CL As System.Drawing.Point

    If Me.IsHandleCreated Then
      CL = ctl.Location
      MoveControlWithinBounds(ctl,
        New System.Drawing.Point(CL.X, CL.Y))
    End If
  End Sub 'MoveControlWithinBounds


  ''' <summary>
  ''' Clamps the proposed point so the whole control stays inside the parent's client rectangle. For
  ''' a 600-wide parent and a 100-wide control, X 550 becomes 500 and X -5 becomes 0. The left and
  ''' top checks run last, so a control larger than its parent is pinned to the top-left corner.
  ''' </summary>
  Private Sub MoveControlWithinBounds(ctl As Control, location As Point)
    ' Moves a Control (parameter ctl) to a new location (location)
    ' within the bounds of its parent control.

    Dim newX As Integer
    Dim newY As Integer
    Dim rect As System.Drawing.Rectangle

    ' Nothing is moved before the control has a handle.
    If ctl.IsHandleCreated Then
      rect = ctl.Parent.ClientRectangle
      newX = location.X
      newY = location.Y

      If newX > rect.Right - ctl.Width Then newX = rect.Right - ctl.Width
      If newY > rect.Bottom - ctl.Height Then newY = rect.Bottom - ctl.Height
      If newX < rect.Left Then newX = rect.Left
      If newY < rect.Top Then newY = rect.Top

      ctl.Location = New System.Drawing.Point(newX, newY)
    End If
  End Sub 'MoveControlWithinBounds

#End Region

  ''' <summary>
  ''' The two memo checkbox captions always come from the message table. All other captions, and the
  ''' title template, are replaced with French text only when the language is not English.
  ''' </summary>
  Private Sub FillFrenchCaptions()
    chkMemoShow.Text = utlMsg.GetString(726704866, "", "", "")
    chkMemoLabelShow.Text = utlMsg.GetString(428553826, "", "", "")

    If Not prxLanguage.IsEnglish() Then
      btnSave.Text = "&Enregistrer"
      btnCancel.Text = "A&nnuler"
      btnLogoDelete.Text = "&Supprimer"
      mstrFormTitle = "Concepteur de chèques (<ChequeTemplateName>)"
      btnLogoBrowse.Text = "&Parcourir..."
      btnPrintTest.Text = "&Essai d'impression"
      btnReset.Text = "&Rétablir les paramètres par défaut"
      chkBusinessInformationShow.Text = "Renseignements sur l'entreprise"
      chkChequeNumberShow.Text = "Numéro de chèque"
      chkCompanyLogoShow.Text = "Logo de l'entreprise"
      chkDateFormatShow.Text = "Format de date"
      chkDollarSignShow.Text = "$"
      chkSinglePayeeLineShow.Text = "Ligne du bénéficiaire"
      grpInclude.Text = "2. Sélectionnez les champs à inclure"
      grpPosition.Text = "3. Repositionnez les champs du chèque avec votre souris ou utilisez les flèches du clavier pour ajuster la position de l'impression"
      grpType.Text = "1. Sélectionnez le type de papier chèque"
      lblChequeTemplateName.Text = "Nom du modèle :"
      lblCheque.Text = "Chèque :"
      lblStub.Text = "Talon :"
      lblLogoScale.Text = "Taille du logo"
    End If
  End Sub

  Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
    If e.Control And e.Shift And e.Alt And e.KeyValue = 90 Then
    End If
  End Sub
End Class
