' Lets the user lay out a toolbar by dragging picture labels (lblDragN) into thirty drop slots
' (lblDropInto0 to lblDropInto29), where N is both the image index in mimgToolBar and the number
' of the matching lblTextN caption. On load the form builds the slot list, hides source labels for
' features turned off in preferences or business settings, gives each drag label its image, and
' then fills the slots from a comma-separated list of button numbers, either saved or default,
' after RemoveHiddenItems strips hidden numbers. Each filled slot stores its button number as an
' Integer in Tag, which the drop handler checks to refuse duplicates. mht maps a number to its
' lblText label and supplies tooltip text for both loading and dropping. mimgToolBar must be
' supplied through imgToolBar before Load runs, and mblnDirty is set only by a drop.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraEditors
Imports AEImportExportFunctions
Imports AgExpertGlobal

Partial Friend Class frmToolBarEdit
    Inherits frmBase

#Region "Properties"

    ''' <summary>
    ''' Stores the image list in mimgToolBar. It has to be assigned before the form loads, because
    ''' LoadToolBarPictures, LoadToolbarDisplay and the drop handler all index mimgToolBar.Images by
    ''' button number.
    ''' </summary>
    Public WriteOnly Property imgToolBar() As ImageList
        Set(ByVal Value As ImageList)
            mimgToolBar = Value
        End Set
    End Property

#End Region

#Region "Form Load & Save"

    ''' <summary>
    ''' The order matters here. The slot list and captions come first, then the source labels are
    ''' hidden, then images are assigned, then the slots are filled, and the Quebec layout shift
    ''' comes last. mblnDirty is cleared at the end so that loading never counts as an edit.
    ''' </summary>
    Private Sub ToolBarEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)

        'create a list to hold the labels in the toolbar
        BuildToolBarList()

        ' set the GUI strings for multi language
        SetGuiStrings()

        ' Read once and then tested for each optional feature below.
        Dim objPreferences As clsGXPreferences = mgrGXPreferences.Settings

        ' Buttons 23, 24 and 25 are hidden in every case, which matches RemoveHiddenItems
        ' stripping 23, 24 and 25 from every list, so they can be neither dragged nor shown in a
        ' slot.
        lblText25.Visible = False
        lblDrag25.Visible = False
        lblText25.Visible = False
        lblText23.Visible = False
        lblDrag23.Visible = False
        lblText23.Visible = False
        lblText24.Visible = False
        lblDrag24.Visible = False
        lblDrag24.Visible = False

        ' Each hide block here has a twin in RemoveHiddenItems. When a preference is added or
        ' changed, update both places, or a button could sit in a slot while its source label is
        ' hidden, or the reverse. Here POS hides 8 and 28, and RemoveHiddenItems removes 8 and 28.
        If objPreferences.ShowPOS = False Then
            lblDrag8.Visible = False
            lblText8.Visible = False
            lblText28.Visible = False
            lblDrag28.Visible = False
        End If

        If objPreferences.ShowBudget = False Then
            lblDrag14.Visible = False
            lblText14.Visible = False
        End If

        If objPreferences.ShowCashflow = False Then
            lblDrag15.Visible = False
            lblText15.Visible = False
        End If

        ' A zero PST rate hides button 11, and RemoveHiddenItems tests the same setting to drop 11
        ' from the list.
        If mgrGXBusinessInformation.Settings.PSTRate = 0 Then
            lblDrag11.Visible = False
            lblText11.Visible = False
        End If

        If objPreferences.ShowBankRec = False Then
            lblDrag13.Visible = False
            lblText13.Visible = False
        End If

        If objPreferences.ShowCheques = False Then
            lblDrag27.Visible = False
            lblText27.Visible = False
        End If

        If objPreferences.ShowStatements = False Then
            lblDrag29.Visible = False
            lblText29.Visible = False
        End If

        If objPreferences.ShowCapitalAssets = False Then
            lblDrag37.Visible = False
            lblText37.Visible = False
        End If
        If objPreferences.ShowCapitalAssets = False Then
            lblDrag47.Visible = False
            lblText47.Visible = False
        End If
        ' RemoveHiddenItems removes both 21 and 22 under this preference, but only 21 is hidden
        ' here.
        If objPreferences.ShowDataExport = False Then
            lblDrag21.Visible = False
            lblText21.Visible = False
        End If

        If objPreferences.ShowLoanCalculator = False Then
            lblDrag17.Visible = False
            lblText17.Visible = False
        End If

        If objPreferences.ShowBenchmarking = False Then
            lblDrag18.Visible = False
            lblText18.Visible = False
        End If

        ' This must run before LoadToolbarDisplay, because mht points at lblText49 itself. The
        ' replaced text then becomes the tooltip of any slot holding button 49, both when loading
        ' and when dropping.
        If mgrGXAgriStability.IsFederal = True Then
            'rename the rev set-off button to reflect suffix
            lblText49.Text = Replace(lblText49.Text, "1163", "1273")
        End If

        ' Gives each lblDrag label its ImageIndex, which lblDrag_MouseDown sends as the drag data,
        ' so this has to happen before any drag can start.
        LoadToolBarPictures()
        ' "N" loads the saved list from prxFinance.ToolbarButtons rather than the built-in
        ' default.
        LoadToolbarDisplay("N")

        ' Runs after the slots are filled because it only moves and hides source labels and does
        ' not touch slot contents.
        CheckQuebec()


        AESetupResize()
        mblnDirty = False

    End Sub

    ''' <summary>
    ''' The slots are kept in order 0 to 29. The drop handler scans this list's Tags to see whether
    ''' a button number is already placed, and the count of 30 matches the 30-part split in
    ''' LoadToolbarDisplay.
    ''' </summary>
    Private Sub BuildToolBarList()
        ' make a list of all the labels in the Toolbar
        mlstLabels = New List(Of Label)({lblDropInto0, lblDropInto1, lblDropInto2, lblDropInto3, lblDropInto4,
                                       lblDropInto5, lblDropInto6, lblDropInto7, lblDropInto8, lblDropInto9, lblDropInto10,
                                       lblDropInto11, lblDropInto12, lblDropInto13, lblDropInto14, lblDropInto15, lblDropInto16,
                                       lblDropInto17, lblDropInto18, lblDropInto19, lblDropInto20, lblDropInto21, lblDropInto22,
                                       lblDropInto23, lblDropInto24, lblDropInto25, lblDropInto26, lblDropInto27, lblDropInto28,
                                       lblDropInto29})
    End Sub

    Private Sub CheckQuebec()
        ' if the client is in Quebec they do not need the 1163 link on the toolbar.
        ' This function blanks that option and moves some other options to fill the hole

        If mgrGXBusinessInformation.Settings.Province = "QC" Then
            ' Hiding button 49 here pairs with RemoveHiddenItems deleting 49 from the list when
            ' the province is QC.
            lblDrag49.Visible = False
            lblText49.Visible = False

            ' DRAG 49 AND TEXT 49 ARE GONE AND ABOVE THE TOOLBAR NOW

            'in order to get them in the toolbar they have to be moved over but since they all show in the visuals
            'find out what order they show in
            'then move them to the next empty space

            ' 17 FINANCIAL PLANNING
            ShiftUp(lblDrag17, 24)
            ' Each drag label and its text label are moved by the same amount, so the picture and
            ' its caption stay lined up. Buttons 17, 18, 24 and 25 move up 24 pixels.
            ShiftUp(lblText17, 24)

            ' 18 BENCHMARKING
            ShiftUp(lblDrag18, 24)
            ShiftUp(lblText18, 24)

            ' 24 PROSPECTIVE LOAN
            ShiftUp(lblDrag24, 24)
            ShiftUp(lblText24, 24)

            ' 25 ACQ AND DISP
            ShiftUp(lblDrag25, 24)
            ShiftUp(lblText25, 24)

            ' 27 CHEQUES RECEIVED
            ShiftUp(lblDrag27, 48)
            ' Buttons 27 and 28 move twice as far as the group above, 48 pixels.
            ShiftUp(lblText27, 48)

            ' 28 ACCOUNT SUMMARY
            ShiftUp(lblDrag28, 48)
            ShiftUp(lblText28, 48)

        End If

    End Sub

    ''' <summary>
    ''' Only Y changes. For example, a control at (300, 120) shifted by 24 ends at (300, 96). The
    ''' result is not clamped, so a large shift can give a negative Y.
    ''' </summary>
    Private Sub ShiftUp(ByVal ctl As Control, ByVal iPixels As Integer)
        ' move the requested control up by the requested number of pixels
        ctl.Location = New Point(ctl.Location.X, ctl.Location.Y - iPixels)
    End Sub

    ''' <summary>
    ''' Only direct children of the form are visited, so labels inside containers are skipped. Every
    ''' Label directly on the form needs a name of at least seven characters for the Substring test.
    ''' </summary>
    Private Sub LoadToolBarPictures()
        Dim ctl As Control

        For Each ctl In Controls
            If TypeOf ctl Is Label Then
                If ctl.Name.Substring(0, 7) = "lblDrag" Then
                    CType(ctl, Label).ImageList = mimgToolBar
                    ' The numeric suffix becomes the image index, so lblDrag17 shows image 17.
                    ' This is the same number later sent as drag data and stored in slot Tags.
                    CType(ctl, Label).ImageIndex = CInt(ctl.Name.Substring(7))
                End If
            End If
        Next

    End Sub

#End Region

#Region "Drag and Drop"

    ''' <summary>
    ''' Dropping a button onto a slot fills or replaces that slot. The drag data is the text form of
    ''' the button number, as sent by lblDrag_MouseDown. For example, dragging lblDrag17 gives "17",
    ''' which becomes 17. If no slot Tag equals 17, the slot gets image 17, Tag 17 and the tooltip
    ''' from lblText17.
    ''' </summary>
    Private Sub lblDropInto_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDropInto0.DragDrop, lblDropInto1.DragDrop, _
        lblDropInto2.DragDrop, lblDropInto3.DragDrop, lblDropInto4.DragDrop, lblDropInto5.DragDrop, _
        lblDropInto6.DragDrop, lblDropInto7.DragDrop, lblDropInto8.DragDrop, _
        lblDropInto9.DragDrop, lblDropInto10.DragDrop, lblDropInto11.DragDrop, _
        lblDropInto12.DragDrop, lblDropInto13.DragDrop, lblDropInto14.DragDrop, lblDropInto15.DragDrop, _
        lblDropInto16.DragDrop, lblDropInto17.DragDrop, lblDropInto18.DragDrop, _
        lblDropInto19.DragDrop, lblDropInto20.DragDrop, lblDropInto21.DragDrop, _
        lblDropInto22.DragDrop, lblDropInto23.DragDrop, lblDropInto24.DragDrop, lblDropInto25.DragDrop, _
        lblDropInto26.DragDrop, lblDropInto27.DragDrop, lblDropInto28.DragDrop, _
        lblDropInto29.DragDrop

        Dim intPictureIndex As Integer
        Dim labPictureBox As Label

        'Get the index of the button clicked in the toolbar
        intPictureIndex = CInt(e.Data.GetData(DataFormats.Text))
        ' check if the button is already on the toolbar and if so don't bother with the rest of this routine
        If mlstLabels.Any(Function(lbl As Label) Object.Equals(lbl.Tag, intPictureIndex)) Then
            ' Object.Equals compares the boxed Integer in Tag with the boxed Integer number, so a
            ' match needs Tag to be stored as an Integer, as it is at assignment. A slot whose Tag
            ' is Nothing or holds another number does not match.
            Return
        End If

        labPictureBox = CType(sender, Label)

        'Get the index of the button clicked in the toolbar
        intPictureIndex = CInt(e.Data.GetData(DataFormats.Text))

        ' add the picture to the toolbar location
        labPictureBox.Image = mimgToolBar.Images(intPictureIndex)
        ' Kept as an Integer so that the duplicate check above finds it.
        labPictureBox.Tag = intPictureIndex
        ' mht is keyed by the Integer from each lblText name and is rebuilt by LoadToolbarDisplay,
        ' which Load runs before any drop can happen.
        Dim labTxt As Label = CType(mht(intPictureIndex), Label)
        ToolTip.SetToolTip(labPictureBox, labTxt.Text)

        ' Marks the layout as changed. Loading clears this flag again.
        mblnDirty = True

    End Sub

    ''' <summary>
    ''' Starts a drag that carries the label's ImageIndex as text, the format lblDropInto_DragDrop
    ''' reads back. Only the labels listed here can start a drag.
    ''' </summary>
    Private Sub lblDrag_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDrag0.MouseDown, lblDrag1.MouseDown, _
        lblDrag2.MouseDown, lblDrag3.MouseDown, lblDrag4.MouseDown, lblDrag5.MouseDown, _
        lblDrag6.MouseDown, lblDrag7.MouseDown, lblDrag8.MouseDown, lblDrag9.MouseDown, lblDrag10.MouseDown, _
        lblDrag11.MouseDown, lblDrag13.MouseDown, lblDrag23.MouseDown, lblDrag24.MouseDown, _
        lblDrag14.MouseDown, lblDrag15.MouseDown, lblDrag17.MouseDown, lblDrag18.MouseDown, _
        lblDrag21.MouseDown, lblDrag25.MouseDown, lblDrag27.MouseDown, lblDrag28.MouseDown, lblDrag29.MouseDown, _
        lblDrag31.MouseDown, lblDrag32.MouseDown, lblDrag33.MouseDown, lblDrag34.MouseDown, _
        lblDrag35.MouseDown, lblDrag36.MouseDown, lblDrag37.MouseDown, lblDrag38.MouseDown, _
        lblDrag39.MouseDown, lblDrag40.MouseDown, lblDrag41.MouseDown, lblDrag42.MouseDown, _
        lblDrag43.MouseDown, lblDrag44.MouseDown, lblDrag45.MouseDown, lblDrag47.MouseDown, _
        lblDrag48.MouseDown, lblDrag49.MouseDown, lblDrag50.MouseDown, lblDrag51.MouseDown, lblDrag52.MouseDown, lblDrag53.MouseDown

        Dim labToolBarButtons As Label

        labToolBarButtons = CType(sender, Label)
        ' The source offers all effects, and the slots accept Copy, so the source label is left
        ' unchanged.
        labToolBarButtons.DoDragDrop(CStr(labToolBarButtons.ImageIndex), DragDropEffects.All)

    End Sub

    Private Sub lblDropInto_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDropInto0.DragEnter, lblDropInto1.DragEnter, _
        lblDropInto2.DragEnter, lblDropInto3.DragEnter, lblDropInto4.DragEnter, lblDropInto5.DragEnter, _
        lblDropInto6.DragEnter, lblDropInto7.DragEnter, lblDropInto8.DragEnter, lblDropInto9.DragEnter, lblDropInto10.DragEnter, _
        lblDropInto11.DragEnter, lblDropInto12.DragEnter, lblDropInto13.DragEnter, lblDropInto14.DragEnter, lblDropInto15.DragEnter, _
        lblDropInto16.DragEnter, lblDropInto17.DragEnter, lblDropInto18.DragEnter, lblDropInto19.DragEnter, lblDropInto20.DragEnter, _
        lblDropInto21.DragEnter, lblDropInto22.DragEnter, lblDropInto23.DragEnter, lblDropInto24.DragEnter, lblDropInto25.DragEnter, _
        lblDropInto26.DragEnter, lblDropInto27.DragEnter, lblDropInto28.DragEnter, lblDropInto29.DragEnter
        ' Without a non-None effect WinForms does not raise DragDrop on the slot, so this is what
        ' lets a slot accept a drop.
        e.Effect = DragDropEffects.Copy
    End Sub

#End Region

#Region "Other Routines"

    ''' <summary>
    ''' Works on the raw comma-separated text. Each number is removed with its comma on either side,
    ''' so "1,3,25,4" becomes "1,3,4" through "25,", and "1,3,25" becomes "1,3" through ",25". The
    ''' QC test and each preference test mirror the hiding done in ToolBarEdit_Load and CheckQuebec.
    ''' </summary>
    Private Function RemoveHiddenItems(ByVal strAllItems As String) As String
        ' remove items from the toolbar string that should be hidden based on preferences

        If mgrGXBusinessInformation.Settings.Province = "QC" Then
            strAllItems = strAllItems.Replace("49,", "")
            strAllItems = strAllItems.Replace("," & 49, "")
        End If

        Dim objPreferences As clsGXPreferences = mgrGXPreferences.Settings

        ' Buttons 46, 16, 25, 23 and 24 are removed whatever the settings are.
        strAllItems = strAllItems.Replace(46 & ",", "")
        strAllItems = strAllItems.Replace("," & 46, "")

        strAllItems = strAllItems.Replace(16 & ",", "")
        strAllItems = strAllItems.Replace("," & 16, "")

        strAllItems = strAllItems.Replace(25 & ",", "")
        strAllItems = strAllItems.Replace("," & 25, "")

        strAllItems = strAllItems.Replace(23 & ",", "")
        strAllItems = strAllItems.Replace("," & 23, "")

        strAllItems = strAllItems.Replace(24 & ",", "")
        strAllItems = strAllItems.Replace("," & 24, "")

        If objPreferences.ShowBudget = False Then
            strAllItems = strAllItems.Replace(14 & ",", "")
            strAllItems = strAllItems.Replace("," & 14, "")
        End If

        If objPreferences.ShowCashflow = False Then
            strAllItems = strAllItems.Replace(15 & ",", "")
            strAllItems = strAllItems.Replace("," & 15, "")
        End If

        If objPreferences.ShowBankRec = False Then
            strAllItems = strAllItems.Replace(13 & ",", "")
            strAllItems = strAllItems.Replace("," & 13, "")
        End If

        If objPreferences.ShowCheques = False Then
            strAllItems = strAllItems.Replace(27 & ",", "")
            strAllItems = strAllItems.Replace("," & 27, "")
        End If

        If objPreferences.ShowStatements = False Then
            strAllItems = strAllItems.Replace(29 & ",", "")
            strAllItems = strAllItems.Replace("," & 29, "")
        End If

        If objPreferences.ShowCapitalAssets = False Then
            strAllItems = strAllItems.Replace(47 & ",", "")
            strAllItems = strAllItems.Replace("," & 47, "")

            strAllItems = strAllItems.Replace(37 & ",", "")
            strAllItems = strAllItems.Replace("," & 37, "")
        End If

        ' Data export removes both 22 and 21.
        If objPreferences.ShowDataExport = False Then
            strAllItems = strAllItems.Replace(22 & ",", "")
            strAllItems = strAllItems.Replace("," & 22, "")

            strAllItems = strAllItems.Replace(21 & ",", "")
            strAllItems = strAllItems.Replace("," & 21, "")
        End If

        If objPreferences.ShowLoanCalculator = False Then
            strAllItems = strAllItems.Replace(17 & ",", "")
            strAllItems = strAllItems.Replace("," & 17, "")
        End If

        If objPreferences.ShowStatements = False Then
            strAllItems = strAllItems.Replace(29 & ",", "")
            strAllItems = strAllItems.Replace("," & 29, "")
        End If

        If objPreferences.ShowBenchmarking = False Then
            strAllItems = strAllItems.Replace(18 & ",", "")
            strAllItems = strAllItems.Replace("," & 18, "")
        End If

        ' Same zero-PST test that hides lblDrag11 on load.
        If mgrGXBusinessInformation.Settings.PSTRate = 0 Then
            strAllItems = strAllItems.Replace(11 & ",", "")
            strAllItems = strAllItems.Replace("," & 11, "")
        End If

        ' Single-digit 9 is matched only as a whole item, because a plain Replace of "9," would
        ' also cut into 19, 29 or 49. For example, "9,1,3" loses its first two characters, "1,3,9"
        ' loses its last two, and "1,9,3" becomes "1,3" when ",9," is replaced by ",".
        If objPreferences.IsPayrollOn = False Then
            ' will need to change the .remove when payroll 500 is removed. this assumes 9 always starts the string
            If strAllItems.StartsWith(9 & ",", StringComparison.Ordinal) Then strAllItems = strAllItems.Remove(0, 2)
            ' Remove drops the final two characters, which are the ",9" just tested.
            If strAllItems.EndsWith("," & 9, StringComparison.Ordinal) Then strAllItems = strAllItems.Remove(strAllItems.Length - 2)
            strAllItems = strAllItems.Replace("," & 9 & ",", ",")
        End If

        ' POS applies the same whole-item handling to the single digit 8, but it uses plain
        ' Replace for the two-digit 28.
        If objPreferences.ShowPOS = False Then
            ' will need to change the .remove when payroll 500 is removed. this assumes 8 always starts the string
            If strAllItems.StartsWith(8 & ",", StringComparison.Ordinal) Then strAllItems = strAllItems.Remove(0, 2)
            If strAllItems.EndsWith("," & 8, StringComparison.Ordinal) Then strAllItems = strAllItems.Remove(strAllItems.Length - 2)
            strAllItems = strAllItems.Replace("," & 8 & ",", ",")

            strAllItems = strAllItems.Replace(28 & ",", "")
            strAllItems = strAllItems.Replace("," & 28, "")
        End If

        Return strAllItems

    End Function

    ''' <summary>
    ''' Any value other than "N" loads the built-in default list instead of the saved one. Both
    ''' lists go through RemoveHiddenItems before any slot is filled.
    ''' </summary>
    Private Sub LoadToolbarDisplay(ByVal strDefault As String)

        ' the strDefault parameter determines if the current settings are displayed (N)
        ' or if the toolbar is set back to it's default settings (Y)

        Dim strItems() As String

        Dim strAllItems As String
        Dim delimiter() As Char = ",".ToCharArray()

        ClearToolbarDisplay()

        If strDefault = "N" Then
            strAllItems = prxFinance.ToolbarButtons
        Else
            'I cleaned up the prxFinance.ToolbarButtons to this for 2026
            strAllItems = "1,3,6,7,8,9,50,10,11,5,33,32,34,40,41,42,43,38,37,13,14,15,18,17,25,23,4,52,24"
        End If

        strAllItems = RemoveHiddenItems(strAllItems)

        ' Splits into at most 30 parts, one for each slot.
        strItems = strAllItems.Split(delimiter, 30)

        Dim ctl As Control

        ctl = New Control
        ' mht is rebuilt on every call from the lblText labels directly on the form, keyed by the
        ' Integer after "lblText". For example, lblText17 is stored under 17. Every direct child
        ' control needs a name of at least seven characters for this test.
        mht.Clear()

        For Each ctl In Controls
            If ctl.Name.Substring(0, 7) = "lblText" Then
                Dim strItemIndex As String = ctl.Name.Substring(7)
                mht.Add(CInt(strItemIndex), ctl)
            End If
        Next

        Dim labText As Label


        ' An empty list splits into a single empty string, so no slot is filled.
        If strItems(0) <> String.Empty Then

            ' Each slot gets the image and Tag for its item and takes its tooltip from mht.
            ' Reading past the end of strItems throws IndexOutOfRangeException, which ends the
            ' filling early. With 12 items, for example, slots 0 to 11 are filled and reading
            ' strItems(12) stops the block. Only that exception is caught, so a non-numeric item
            ' or a number with no lblText label still throws.
            Try
                lblDropInto0.Image = mimgToolBar.Images(CInt(strItems(0)))
                ' Stored as an Integer so the duplicate check in lblDropInto_DragDrop can match
                ' it.
                lblDropInto0.Tag = CInt(strItems(0))
                labText = CType(mht(CInt(strItems(0))), Label)
                ToolTip.SetToolTip(lblDropInto0, labText.Text)

                lblDropInto1.Image = mimgToolBar.Images(CInt(strItems(1)))
                lblDropInto1.Tag = CInt(strItems(1))
                labText = CType(mht(CInt(strItems(1))), Label)
                ToolTip.SetToolTip(lblDropInto1, labText.Text)

                lblDropInto2.Image = mimgToolBar.Images(CInt(strItems(2)))
                lblDropInto2.Tag = CInt(strItems(2))
                labText = CType(mht(CInt(strItems(2))), Label)
                ToolTip.SetToolTip(lblDropInto2, labText.Text)

                lblDropInto3.Image = mimgToolBar.Images(CInt(strItems(3)))
                lblDropInto3.Tag = CInt(strItems(3))
                labText = CType(mht(CInt(strItems(3))), Label)
                ToolTip.SetToolTip(lblDropInto3, labText.Text)

                lblDropInto4.Image = mimgToolBar.Images(CInt(strItems(4)))
                lblDropInto4.Tag = CInt(strItems(4))
                labText = CType(mht(CInt(strItems(4))), Label)
                ToolTip.SetToolTip(lblDropInto4, labText.Text)

                lblDropInto5.Image = mimgToolBar.Images(CInt(strItems(5)))
                lblDropInto5.Tag = CInt(strItems(5))
                labText = CType(mht(CInt(strItems(5))), Label)
                ToolTip.SetToolTip(lblDropInto5, labText.Text)

                lblDropInto6.Image = mimgToolBar.Images(CInt(strItems(6)))
                lblDropInto6.Tag = CInt(strItems(6))
                labText = CType(mht(CInt(strItems(6))), Label)
                ToolTip.SetToolTip(lblDropInto6, labText.Text)

                lblDropInto7.Image = mimgToolBar.Images(CInt(strItems(7)))
                lblDropInto7.Tag = CInt(strItems(7))
                labText = CType(mht(CInt(strItems(7))), Label)
                ToolTip.SetToolTip(lblDropInto7, labText.Text)

                lblDropInto8.Image = mimgToolBar.Images(CInt(strItems(8)))
                lblDropInto8.Tag = CInt(strItems(8))
                labText = CType(mht(CInt(strItems(8))), Label)
                ToolTip.SetToolTip(lblDropInto8, labText.Text)

                lblDropInto9.Image = mimgToolBar.Images(CInt(strItems(9)))
                lblDropInto9.Tag = CInt(strItems(9))
                labText = CType(mht(CInt(strItems(9))), Label)
                ToolTip.SetToolTip(lblDropInto9, labText.Text)

                lblDropInto10.Image = mimgToolBar.Images(CInt(strItems(10)))
                lblDropInto10.Tag = CInt(strItems(10))
                labText = CType(mht(CInt(strItems(10))), Label)
                ToolTip.SetToolTip(lblDropInto10, labText.Text)

                lblDropInto11.Image = mimgToolBar.Images(CInt(strItems(11)))
                lblDropInto11.Tag = CInt(strItems(11))
                labText = CType(mht(CInt(strItems(11))), Label)
                ToolTip.SetToolTip(lblDropInto11, labText.Text)

                lblDropInto12.Image = mimgToolBar.Images(CInt(strItems(12)))
                lblDropInto12.Tag = CInt(strItems(12))
                labText = CType(mht(CInt(strItems(12))), Label)
                ToolTip.SetToolTip(lblDropInto12, labText.Text)

                lblDropInto13.Image = mimgToolBar.Images(CInt(strItems(13)))
                lblDropInto13.Tag = CInt(strItems(13))
                labText = CType(mht(CInt(strItems(13))), Label)
                ToolTip.SetToolTip(lblDropInto13, labText.Text)

                lblDropInto14.Image = mimgToolBar.Images(CInt(strItems(14)))
                lblDropInto14.Tag = CInt(strItems(14))
                labText = CType(mht(CInt(strItems(14))), Label)
                ToolTip.SetToolTip(lblDropInto14, labText.Text)

                lblDropInto15.Image = mimgToolBar.Images(CInt(strItems(15)))
                lblDropInto15.Tag = CInt(strItems(15))
                labText = CType(mht(CInt(strItems(15))), Label)
                ToolTip.SetToolTip(lblDropInto15, labText.Text)


                lblDropInto16.Image = mimgToolBar.Images(CInt(strItems(16)))
                lblDropInto16.Tag = CInt(strItems(16))
                labText = CType(mht(CInt(strItems(16))), Label)
                ToolTip.SetToolTip(lblDropInto16, labText.Text)

                lblDropInto17.Image = mimgToolBar.Images(CInt(strItems(17)))
                lblDropInto17.Tag = CInt(strItems(17))
                labText = CType(mht(CInt(strItems(17))), Label)
                ToolTip.SetToolTip(lblDropInto17, labText.Text)

                lblDropInto18.Image = mimgToolBar.Images(CInt(strItems(18)))
                lblDropInto18.Tag = CInt(strItems(18))
                labText = CType(mht(CInt(strItems(18))), Label)
                ToolTip.SetToolTip(lblDropInto18, labText.Text)

                lblDropInto19.Image = mimgToolBar.Images(CInt(strItems(19)))
                lblDropInto19.Tag = CInt(strItems(19))
                labText = CType(mht(CInt(strItems(19))), Label)
                ToolTip.SetToolTip(lblDropInto19, labText.Text)

                lblDropInto20.Image = mimgToolBar.Images(CInt(strItems(20)))
                lblDropInto20.Tag = CInt(strItems(20))
                labText = CType(mht(CInt(strItems(20))), Label)
                ToolTip.SetToolTip(lblDropInto20, labText.Text)

                lblDropInto21.Image = mimgToolBar.Images(CInt(strItems(21)))
                lblDropInto21.Tag = CInt(strItems(21))
                labText = CType(mht(CInt(strItems(21))), Label)
                ToolTip.SetToolTip(lblDropInto21, labText.Text)

                lblDropInto22.Image = mimgToolBar.Images(CInt(strItems(22)))
                lblDropInto22.Tag = CInt(strItems(22))
                labText = CType(mht(CInt(strItems(22))), Label)
                ToolTip.SetToolTip(lblDropInto22, labText.Text)

                lblDropInto23.Image = mimgToolBar.Images(CInt(strItems(23)))
                lblDropInto23.Tag = CInt(strItems(23))
                labText = CType(mht(CInt(strItems(23))), Label)
                ToolTip.SetToolTip(lblDropInto23, labText.Text)

                lblDropInto24.Image = mimgToolBar.Images(CInt(strItems(24)))
                lblDropInto24.Tag = CInt(strItems(24))
                labText = CType(mht(CInt(strItems(24))), Label)
                ToolTip.SetToolTip(lblDropInto24, labText.Text)

                lblDropInto25.Image = mimgToolBar.Images(CInt(strItems(25)))
                lblDropInto25.Tag = CInt(strItems(25))
                labText = CType(mht(CInt(strItems(25))), Label)
                ToolTip.SetToolTip(lblDropInto25, labText.Text)

                lblDropInto26.Image = mimgToolBar.Images(CInt(strItems(26)))
                lblDropInto26.Tag = CInt(strItems(26))
                labText = CType(mht(CInt(strItems(26))), Label)
                ToolTip.SetToolTip(lblDropInto26, labText.Text)

                lblDropInto27.Image = mimgToolBar.Images(CInt(strItems(27)))
                lblDropInto27.Tag = CInt(strItems(27))
                labText = CType(mht(CInt(strItems(27))), Label)
                ToolTip.SetToolTip(lblDropInto27, labText.Text)

                lblDropInto28.Image = mimgToolBar.Images(CInt(strItems(28)))
                lblDropInto28.Tag = CInt(strItems(28))
                labText = CType(mht(CInt(strItems(28))), Label)
                ToolTip.SetToolTip(lblDropInto28, labText.Text)

                ' Slot 29 takes the thirtieth and last part of the split.
                lblDropInto29.Image = mimgToolBar.Images(CInt(strItems(29)))
                lblDropInto29.Tag = CInt(strItems(29))
                labText = CType(mht(CInt(strItems(29))), Label)
                ToolTip.SetToolTip(lblDropInto29, labText.Text)

            Catch ex As IndexOutOfRangeException
                ' there are not 30 items in the string so quit looking
                ' this can happen if the user has 12 items the next person has 18 items
            End Try


        End If

        ' The radio buttons reflect the saved hidden or shown state of the toolbar.
        If prxFinance.ToolbarHidden = True Then
            optHide.Checked = True
        Else
            optShow.Checked = True
        End If

        ' Filling the slots here is not a user change, so the form starts clean, whether it loaded
        ' the saved list or the default.
        mblnDirty = False

    End Sub

#End Region
End Class
