' Shared helpers for a WinForms desktop program: they give forms a common look, wire keyboard
' behaviour into input controls, format C1 text boxes, combos and flex grids, and save and restore
' window placement through prxFinance. Several routines take a container and recurse through its
' Controls tree, so calling them on a form reaches every nested panel and group box. Window
' placement works in pairs: SetPosition and SetDialogSize write a comma-separated string keyed by
' form name, and GetPosition, GetPositionSize and GetDialogSize split that same string back, so
' the field order must match on both sides. Shared fields hold an icon, two IDs and a background
' colour for the whole process, and Analyst2012ID carries a launched process ID from one call of
' MainMenuAnalyst2012 to the next. Help requests all funnel into one string topic that a help
' manager resolves through callbacks.
Imports Microsoft.Win32


Friend Class utlForm

  ''' <summary>
  ''' Same setup as InitializeForm but leaves StartPosition alone, for forms whose placement is set
  ''' elsewhere, for example by GetPosition. Call it after the designer has sized the form:
  ''' MinimumSize is taken from the current Width and Height, so the user can grow the form but
  ''' never shrink it below its designed size.
  ''' </summary>
  Public Shared Sub InitializeFormNoStartPosition(ByVal frm As Form)

    'set default icon
    frm.Icon = My.Resources.icoAnalyst
    frm.MaximizeBox = True
    frm.MinimizeBox = True
    frm.FormBorderStyle = FormBorderStyle.Sizable
    frm.MinimumSize = New Size(frm.Width, frm.Height)
    CleanLabels(frm)

  End Sub

  ''' <summary>
  ''' Centers the form, forces a sizable border with both boxes, and pins MinimumSize to the size
  ''' the form has at the time of the call. StartPosition only matters before the form is first
  ''' shown, so this belongs in the constructor or Load, not after Show.
  ''' </summary>
  Public Shared Sub InitializeForm(ByVal frm As Form)

    frm.StartPosition = FormStartPosition.CenterScreen
    'set default icon
    frm.Icon = My.Resources.icoAnalyst
    frm.MaximizeBox = True
    frm.MinimizeBox = True
    frm.FormBorderStyle = FormBorderStyle.Sizable
    frm.MinimumSize = New Size(frm.Width, frm.Height)
    ' Labels show "&" literally after this, so texts such as "Profit & Loss" keep the ampersand
    ' instead of turning it into an underlined access key.
    CleanLabels(frm)

  End Sub

  ''' <summary>
  ''' Writes the same backing field as the icoIcon property, so the two are interchangeable ways of
  ''' setting the shared icon.
  ''' </summary>
  Public Shared Sub SetIcon(ByVal ico As Icon)
    micoIcon = ico
  End Sub

  Public Shared Property icoIcon() As Icon
    Get
      Return micoIcon
    End Get
    Set(ByVal Value As Icon)
      micoIcon = Value
    End Set
  End Property

  ''' <summary>
  ''' Process-wide value held in a shared field; every form reads and writes the same copy.
  ''' </summary>
  Public Shared Property FieldMasterID() As Integer
    Get
      Return miFieldMasterID
    End Get
    Set(ByVal Value As Integer)
      miFieldMasterID = Value
    End Set
  End Property
  ''' <summary>
  ''' Holds the process ID returned by Shell in MainMenuAnalyst2012; 0 means no launch has been
  ''' recorded yet, and a non-zero value is tried with AppActivate before any new launch.
  ''' </summary>
  Public Shared Property Analyst2012ID() As Integer
    Get
      Return miAnalyst2012ID
    End Get
    Set(ByVal Value As Integer)
      miAnalyst2012ID = Value
    End Set
  End Property
  Private Shared micoIcon As Icon
  Private Shared miFieldMasterID As Integer
  Private Shared miAnalyst2012ID As Integer

#Region " Form Coloring "

  ''' <summary>
  ''' Shared default background colour, WhiteSmoke until something assigns another value.
  ''' </summary>
  Public Shared Property FormBackgroundColor() As Color
    Get
      Return mclrFormBackgroundColor
    End Get
    Set(ByVal value As Color)
      mclrFormBackgroundColor = value
    End Set
  End Property

  Private Shared mclrFormBackgroundColor As Color = Color.WhiteSmoke
  Private Shared mclrFormForeColor As Color = Color.Black

#End Region

#Region " Clean Labels of uc Garbage "

  ''' <summary>
  ''' Walks the control tree depth-first. A Label ends the walk for its branch at once, and any
  ''' other control with children is searched recursively, so labels inside panels, tabs and group
  ''' boxes are all reached.
  ''' </summary>
  Private Shared Sub CleanLabels(ByVal ctl As Control)

    If TypeOf ctl Is Label Then
      CType(ctl, Label).UseMnemonic = False
      Exit Sub
    End If

    If ctl.Controls.Count > 0 Then
      Dim ctlChild As Control
      For Each ctlChild In ctl.Controls
        CleanLabels(ctlChild)
      Next
    End If

  End Sub

#End Region

#Region " Language Code Generation "

  ''' <summary>
  ''' Builds two text blocks from a form and puts them on the clipboard: an XML section with one
  ''' item per translatable caption (English filled, French left blank), then a SetGUIStrings method
  ''' body that loads each caption through utlMsg.GetString. Both walks visit controls in the same
  ''' order, so item keys and generated assignments line up one to one. Any exception, including a
  ''' clipboard failure, is swallowed and nothing is copied.
  ''' </summary>
  Public Shared Sub GenLangCode(ByVal ctlContainer As Control)
    Try
      Dim strCode As String = String.Empty
      ' The section is named after the container; for a form named frmOrders the output starts
      ' with <section name="frmOrders">.
      strCode = strCode & "  <section name=""" & ctlContainer.Name & """>" & vbCrLf
      GenLangCode(ctlContainer, strCode)
      strCode &= "  </section>" & vbCrLf & vbCrLf
      strCode &= "    Private Sub SetGUIStrings()" & vbCrLf
      GenLangCode2(ctlContainer, strCode)
      strCode &= "    End Sub" & vbCrLf
      Clipboard.SetText(strCode)
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Appends one item per Label, GroupBox, Button, RadioButton or CheckBox, plus header, label and
  ''' button items inside any C1InputPanel, then recurses into each child that has children. A Form
  ''' container also gets a "Title" item taken from its own caption; nested containers do not.
  ''' </summary>
  Private Shared Sub GenLangCode(ByVal ctlContainer As Control, ByRef strCode As String)
    If TypeOf ctlContainer Is Form Then
      strCode = strCode & "    <item key=""Title"">" & vbCrLf
      ' The form caption gets the same cleanup as the child captions, so a caption "Save & Close"
      ' is written as "Save &amp; Close".
      strCode = strCode & "      <english>" & ctlContainer.Text.Replace("!!", "").Replace("&", "&amp;") & "</english>" & vbCrLf
      strCode = strCode & "      <french></french>" & vbCrLf
      strCode = strCode & "    </item>" & vbCrLf
    End If

    Dim ctlChild As Control
    For Each ctlChild In ctlContainer.Controls
      If TypeOf ctlChild Is Label Or TypeOf ctlChild Is GroupBox Or TypeOf ctlChild Is Button _
      Or TypeOf ctlChild Is RadioButton Or TypeOf ctlChild Is CheckBox Then
        strCode = strCode & "    <item key=""" & ctlChild.Name & """>" & vbCrLf
        ' "!!" markers are dropped, and & is escaped as &amp; so the item stays valid XML.
        strCode = strCode & "      <english>" & ctlChild.Text.Replace("!!", "").Replace("&", "&amp;") & "</english>" & vbCrLf
        strCode = strCode & "      <french></french>" & vbCrLf
        strCode = strCode & "    </item>" & vbCrLf
      End If
      If TypeOf ctlChild Is C1.Win.C1InputPanel.C1InputPanel Then
        ' C1InputPanel items are not controls and never appear in the Controls collection, so they
        ' need this separate loop to be included.
        For Each itm As C1.Win.C1InputPanel.InputComponent In CType(ctlChild, C1.Win.C1InputPanel.C1InputPanel).Items
          If TypeOf itm Is C1.Win.C1InputPanel.InputGroupHeader Or TypeOf itm Is C1.Win.C1InputPanel.InputLabel _
          Or TypeOf itm Is C1.Win.C1InputPanel.InputButton Then
            strCode = strCode & "    <item key=""" & itm.Name & """>" & vbCrLf
            strCode = strCode & "      <english>" & itm.Text.Replace("!!", "").Replace("&", "&amp;") & "</english>" & vbCrLf
            strCode = strCode & "      <french></french>" & vbCrLf
            strCode = strCode & "    </item>" & vbCrLf
          End If
        Next
      End If
      ' strCode is ByRef, so the recursive call keeps appending to the same string the caller is
      ' building.
      If ctlChild.Controls.Count > 0 Then GenLangCode(ctlChild, strCode)
    Next
  End Sub

  ''' <summary>
  ''' Emits one Me.&lt;name&gt;.agxText line per captioned control, in the same order as the XML
  ''' walk, using the form name as the middle part of the resource key; a form named frmOrders with
  ''' a button btnSave gives Me.btnSave.agxText = utlMsg.GetString(utlMsg.frmOrders.btnSave).
  ''' </summary>
  Private Shared Sub GenLangCode2(ByVal ctlContainer As Control, ByRef strCode As String)
    ' Static, so the value survives between calls and across recursion; it is only set when a Form
    ' is passed, which is why nested calls still see the enclosing form's name. If the top
    ' container is not a Form, the name left from an earlier run, or an empty string on the first
    ' run, is used.
    Static strFormName As String = String.Empty

    If TypeOf ctlContainer Is Form Then
      strFormName = ctlContainer.Name
      strCode = strCode & "        Me.Text = utlMsg.GetString(utlMsg." & strFormName & ".Title)" & vbCrLf
    End If

    For Each ctlChild As Control In ctlContainer.Controls
      If TypeOf ctlChild Is Label Or TypeOf ctlChild Is GroupBox Or TypeOf ctlChild Is Button _
      Or TypeOf ctlChild Is RadioButton Or TypeOf ctlChild Is CheckBox Then
        ' The generated line assigns agxText rather than Text, so the controls this code is meant
        ' for are expected to expose that property.
        strCode = strCode & "        Me." & ctlChild.Name & ".agxText = utlMsg.GetString(utlMsg." & strFormName & "." & ctlChild.Name & ")" & vbCrLf
      End If
      If TypeOf ctlChild Is C1.Win.C1InputPanel.C1InputPanel Then
        For Each itm As C1.Win.C1InputPanel.InputComponent In CType(ctlChild, C1.Win.C1InputPanel.C1InputPanel).Items
          If TypeOf itm Is C1.Win.C1InputPanel.InputGroupHeader Or TypeOf itm Is C1.Win.C1InputPanel.InputLabel _
          Or TypeOf itm Is C1.Win.C1InputPanel.InputButton Then
            strCode = strCode & "        Me." & itm.Name & ".agxText = utlMsg.GetString(utlMsg." & strFormName & "." & itm.Name & ")" & vbCrLf
          End If
        Next
      End If
      If ctlChild.Controls.Count > 0 Then GenLangCode2(ctlChild, strCode)
    Next
  End Sub

#End Region

#Region " C1 functions "

  ''' <summary>
  ''' The GARDENIA date-edit and memorized controls are skipped together with their children. Calling
  ''' this twice on the same form attaches the handlers twice, so one Enter would send two tabs.
  ''' </summary>
  Public Shared Sub SetTabOnEnter(ByVal ctl As Control)
    ' Walks the container's children; each eligible input control gets TabOnEnter, combo-like
    ' controls also get DropOnSpace, and recursion continues into any child that has its own
    ' children.
    Dim ctlChild As Control
    For Each ctlChild In ctl.Controls
      If Not (TypeOf ctlChild Is GARDENIA.AEDateEdit Or TypeOf ctlChild Is GARDENIA.AEMemorized _
      Or TypeOf ctlChild Is GARDENIA.AEMemorizedIncrement) Then
        If TypeOf ctlChild Is TextBox Or TypeOf ctlChild Is ComboBox _
        Or TypeOf ctlChild Is CheckBox Or TypeOf ctlChild Is C1.Win.C1Input.C1TextBox _
        Or TypeOf ctlChild Is C1.Win.C1Input.C1NumericEdit Or TypeOf ctlChild Is C1.Win.C1List.C1Combo Then
          AddHandler ctlChild.KeyPress, AddressOf TabOnEnter
        End If
        ' For C1NumericEdit this attaches DropOnSpace, but that handler returns at once for that
        ' type, so Space still reaches the control unchanged.
        If TypeOf ctlChild Is ComboBox Or TypeOf ctlChild Is C1.Win.C1Input.C1NumericEdit Then
          AddHandler ctlChild.KeyPress, AddressOf DropOnSpace
        End If
        If TypeOf ctlChild Is C1.Win.C1List.C1Combo Then
          ' A C1Combo receives the Space-to-F4 handler only when its ComboStyle is not 0; with
          ' ComboStyle 0 Space is left to the control.
          If CType(ctlChild, C1.Win.C1List.C1Combo).ComboStyle <> 0 Then AddHandler ctlChild.KeyPress, AddressOf DropOnSpace
        End If

        If ctlChild.Controls.Count > 0 Then SetTabOnEnter(ctlChild)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Disables every input-type control in the tree, including grids and C1 inputs; plain and
  ''' GARDENIA buttons are disabled only when blnIncludeButtons is True. Controls are never
  ''' re-enabled here, so restoring editability needs separate code.
  ''' </summary>
  Public Shared Sub SetReadOnly(ByVal ctl As Control, Optional ByVal blnIncludeButtons As Boolean = False)
    Dim ctlChild As Control
    For Each ctlChild In ctl.Controls
      If TypeOf ctlChild Is TextBox Or TypeOf ctlChild Is ComboBox _
      Or TypeOf ctlChild Is CheckBox Or TypeOf ctlChild Is RadioButton _
      Or TypeOf ctlChild Is C1.Win.C1FlexGrid.C1FlexGrid Or TypeOf ctlChild Is C1.Win.C1Input.C1TextBox _
      Or TypeOf ctlChild Is C1.Win.C1Input.C1NumericEdit _
      Or TypeOf ctlChild Is C1.Win.C1List.C1Combo Then
        ctlChild.Enabled = False
      End If
      ' And is not short-circuiting in VB, so both type tests run even when the flag is False;
      ' this only costs time, not correctness.
      If blnIncludeButtons And (TypeOf ctlChild Is Button Or TypeOf ctlChild Is GARDENIA.AEButton) Then
        ctlChild.Enabled = False
      End If
      ' The flag is passed down so nested containers follow the same button rule as the top level.
      If ctlChild.Controls.Count > 0 Then SetReadOnly(ctlChild, blnIncludeButtons)
    Next
  End Sub

  ''' <summary>
  ''' Single-control version of SetTabOnEnter with the same type rules but no recursion and no
  ''' GARDENIA exclusion. Each call adds new handlers, so calling it twice on the same control makes
  ''' Enter send two tabs.
  ''' </summary>
  Public Shared Sub SetTabOnEnterSingle(ByVal ctl As Control)

    If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is CheckBox _
    Or TypeOf ctl Is C1.Win.C1Input.C1TextBox Or TypeOf ctl Is C1.Win.C1Input.C1NumericEdit _
    Or TypeOf ctl Is C1.Win.C1List.C1Combo Then
      AddHandler ctl.KeyPress, AddressOf TabOnEnter
    End If

    If TypeOf ctl Is ComboBox Or TypeOf ctl Is C1.Win.C1Input.C1NumericEdit Then
      AddHandler ctl.KeyPress, AddressOf DropOnSpace
    End If
    If TypeOf ctl Is C1.Win.C1List.C1Combo Then
      If CType(ctl, C1.Win.C1List.C1Combo).ComboStyle <> 0 Then AddHandler ctl.KeyPress, AddressOf DropOnSpace
    End If

  End Sub

  ''' <summary>
  ''' Undoes SetTabOnEnterSingle. RemoveHandler on a delegate that was never attached does nothing,
  ''' so it can be called on controls that never had the handlers.
  ''' </summary>
  Public Shared Sub RemoveTabOnEnterSingle(ByVal ctl As Control)

    If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is CheckBox _
    Or TypeOf ctl Is C1.Win.C1Input.C1TextBox Or TypeOf ctl Is C1.Win.C1Input.C1NumericEdit _
    Or TypeOf ctl Is C1.Win.C1List.C1Combo Then
      RemoveHandler ctl.KeyPress, AddressOf TabOnEnter
    End If

    If TypeOf ctl Is ComboBox Or TypeOf ctl Is C1.Win.C1List.C1Combo Or TypeOf ctl Is C1.Win.C1Input.C1NumericEdit Then
      RemoveHandler ctl.KeyPress, AddressOf DropOnSpace
    End If

  End Sub

  ''' <summary>
  ''' Converts Enter into Tab: the key is marked handled so the control does not act on it, then a
  ''' Tab keystroke is queued so focus moves to the next control in tab order. Enter arrives in
  ''' KeyPress as character 13, which matches Keys.Enter.
  ''' </summary>
  Public Shared Sub TabOnEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    If Asc(e.KeyChar) = Keys.Enter Then
      e.Handled = True
      ' SendKeys.Send can throw when no message loop can receive the keystroke; the error is
      ' ignored and Enter is simply swallowed.
      Try
        SendKeys.Send("{TAB}")
      Catch
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Converts Space into F4, which opens the dropdown of a combo. It returns at once for a
  ''' C1NumericEdit, so spaces typed there pass through unchanged.
  ''' </summary>
  Public Shared Sub DropOnSpace(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    If TypeOf sender Is C1.Win.C1Input.C1NumericEdit Then
      Exit Sub
    End If
    If Asc(e.KeyChar) = Keys.Space Then
      e.Handled = True
      Try
        SendKeys.Send("{F4}")
      Catch
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Configures a string-typed text box whose edit mask allows iWidth digit positions; iWidth 4
  ''' gives the mask "####". iWidth must be between 0 and 10, since Substring throws outside the
  ''' length of the ten-character template.
  ''' </summary>
  Public Shared Sub FormatC1TextQuantity(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iWidth As Integer)
    ctl.DataType = GetType(String)
    ctl.EditMask = "##########".Substring(0, iWidth)
    ctl.EmptyAsNull = True
    ctl.ErrorInfo.BeepOnError = True
    ctl.ErrorInfo.ShowErrorMessage = False
    ctl.NullText = ""
    ctl.TextAlign = HorizontalAlignment.Right
  End Sub

  ''' <summary>
  ''' Integer-typed input limited by MaxLength rather than a mask, right-aligned; an empty box is
  ''' held as null and shows as blank.
  ''' </summary>
  Public Shared Sub FormatC1TextNumberNoMask(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iMaxLength As Integer)
    ctl.DataType = GetType(Integer)
    ctl.EmptyAsNull = True
    ctl.ErrorInfo.BeepOnError = True
    ctl.ErrorInfo.ShowErrorMessage = False
    ctl.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
    ctl.NullText = ""
    ctl.NumericInput = True
    ctl.MaxLength = iMaxLength
    ctl.TextAlign = HorizontalAlignment.Right
  End Sub

  ''' <summary>
  ''' Whole-number variant: zero decimals, so iWidth 6 gives the format "######".
  ''' </summary>
  Public Shared Sub FormatC1TextPositiveNumber(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iWidth As Integer)
    FormatC1TextPositiveNumber(ctl, iWidth, 0)
  End Sub

  ''' <summary>
  ''' Builds the format from up to ten integer and ten decimal placeholders; iWidth 5 and iDec 2
  ''' give "#####.00". Both counts must stay within 0 to 10 or Substring throws. Unlike the other
  ''' helpers, an empty value displays as "0" and the control starts at 0.
  ''' </summary>
  Public Shared Sub FormatC1TextPositiveNumber(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iWidth As Integer, ByVal iDec As Integer)
    Dim sFormat As String = "##########".Substring(0, iWidth)
    If iDec > 0 Then
      sFormat = sFormat & "." & "0000000000".Substring(0, iDec)
    End If
    ctl.CustomFormat = sFormat
    ctl.DataType = GetType(Decimal)
    ' The same format is applied for editing and display, so the value looks identical whether or
    ' not the box has focus.
    ctl.DisplayFormat.CustomFormat = sFormat
    ctl.DisplayFormat.Inherit = CType(218, C1.Win.C1Input.FormatInfoInheritFlags)
    ctl.EmptyAsNull = True
    ctl.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
    ctl.NullText = "0"
    ctl.TextAlign = HorizontalAlignment.Right
    ' Assigning the value after DataType is Decimal makes the box start at zero instead of empty.
    ctl.Value = 0
  End Sub

  ''' <summary>
  ''' Same mask setup as FormatC1TextQuantity but keeps default left alignment.
  ''' </summary>
  Public Shared Sub FormatC1TextId(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iWidth As Integer)
    ctl.DataType = GetType(String)
    ctl.EditMask = "##########".Substring(0, iWidth)
    ctl.EmptyAsNull = True
    ctl.ErrorInfo.BeepOnError = True
    ctl.ErrorInfo.ShowErrorMessage = False
    ctl.NullText = ""
  End Sub

  Public Shared Sub FormatC1TextPlain(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iMax As Integer)
    ctl.ErrorInfo.BeepOnError = False
    ctl.MaxLength = iMax
  End Sub

  Public Shared Sub FormatTextPlain(ByVal ctl As TextBox, ByVal iMax As Integer)
    ctl.MaxLength = iMax
  End Sub

  Public Shared Sub FormatC1TextPlainRightAlign(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iMax As Integer)
    ctl.ErrorInfo.BeepOnError = False
    ctl.MaxLength = iMax
    ctl.TextAlign = HorizontalAlignment.Right
  End Sub

  ''' <summary>
  ''' Expects a data source with columns named ID and Text: ID is the stored value and Text is
  ''' shown. Auto-completion is on but the list never drops by itself, and at most ten rows show
  ''' when it opens.
  ''' </summary>
  Public Shared Sub FormatC1ComboMemorized(ByVal ctl As C1.Win.C1List.C1Combo, ByVal iMax As Integer)
    ctl.MaxLength = iMax
    ctl.ValueMember = "ID"
    ctl.DisplayMember = "Text"
    ctl.AutoCompletion = True
    ctl.AutoSelect = False
    ctl.AutoDropDown = False
    ctl.AutoSize = False
    ctl.ColumnHeaders = False
    ctl.DropdownPosition = CType(3, C1.Win.C1List.DropdownPositionEnum)
    ctl.ExtendRightColumn = True
    ctl.FlatStyle = CType(3, C1.Win.C1List.FlatModeEnum)
    ctl.GapHeight = 1
    ctl.MaxDropDownItems = 10
  End Sub

  ''' <summary>
  ''' Edit format allows up to eight integer and two decimal digits; display adds grouping and shows
  ''' negatives in parentheses, so -1234.5 displays as "(1,234.50)". The box starts at 0, but
  ''' clearing it shows blank because NullText is empty.
  ''' </summary>
  Public Shared Sub FormatC1Currency(ByVal ctl As C1.Win.C1Input.C1TextBox)
    ctl.CustomFormat = "########.##"
    ctl.DataType = GetType(Decimal)
    ctl.DisplayFormat.CustomFormat = "##,###,###.00;(##,###,###.00)"
    ctl.DisplayFormat.Inherit = CType(218, C1.Win.C1Input.FormatInfoInheritFlags)
    ctl.EmptyAsNull = True
    ctl.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
    ctl.NullText = ""
    ctl.TextAlign = HorizontalAlignment.Right
    ctl.Value = 0
  End Sub

  ''' <summary>
  ''' iDecWidth chooses 0 to 4 decimals from the "0000" template; 2 gives "###.00". Larger values
  ''' make Substring throw. The value is stored as Double, not Decimal.
  ''' </summary>
  Public Shared Sub FormatC1Percent(ByVal ctl As C1.Win.C1Input.C1TextBox, ByVal iDecWidth As Integer)
    ctl.CustomFormat = "###." & "0000".Substring(0, iDecWidth)
    ctl.DataType = GetType(Double)
    ctl.DisplayFormat.CustomFormat = "###." & "0000".Substring(0, iDecWidth)
    ctl.DisplayFormat.Inherit = CType(218, C1.Win.C1Input.FormatInfoInheritFlags)
    ctl.EmptyAsNull = True
    ctl.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
    ctl.NullText = ""
    ctl.TextAlign = HorizontalAlignment.Right
  End Sub

  ''' <summary>
  ''' Active cells get a transparent background so the normal row style shows through; inactive
  ''' cells are greyed with Gainsboro.
  ''' </summary>
  Public Shared Sub FlxSetCellIsActive(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal intRow As Integer, ByVal intCol As Integer, ByVal blnIsActive As Boolean)
    If blnIsActive Then
      FlxSetCellBackColor(ctl, intRow, intCol, Color.Transparent)
    Else
      FlxSetCellBackColor(ctl, intRow, intCol, Color.Gainsboro)
    End If
  End Sub

  ''' <summary>
  ''' Creates one named style per colour, for example "BackColorGainsboro", on first use and reuses
  ''' it afterwards, so marking many cells does not grow the grid's style collection.
  ''' </summary>
  Private Shared Sub FlxSetCellBackColor(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal intRow As Integer, ByVal intCol As Integer, ByVal objColor As Color)
    Dim sStyleName As String = "BackColor" & objColor.Name
    If Not ctl.Styles.Contains(sStyleName) Then
      ctl.Styles.Add(sStyleName).BackColor = objColor
    End If
    ctl.SetCellStyle(intRow, intCol, ctl.Styles(sStyleName))
  End Sub

  ''' <summary>
  ''' Resets a grid to a read-only, row-selecting list with one fixed header row and iCols columns.
  ''' Existing columns beyond the first are removed before the count is set, so old column settings
  ''' do not carry over, and all data rows are dropped because Rows.Count becomes 1.
  ''' </summary>
  Public Shared Sub FlxFmt(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCols As Integer)
    ctl.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
    ctl.AllowEditing = False
    ctl.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
    ctl.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
    ctl.AutoResize = False
    ctl.BackColor = Color.White
    ctl.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
    ' RemoveRange keeps column 0 and drops the rest; setting Count afterwards adds fresh columns
    ' up to iCols.
    ctl.Cols.RemoveRange(1, ctl.Cols.Count - 1)
    ctl.Cols.Count = iCols
    ctl.Cols.Fixed = 0
    ctl.ExtendLastCol = True
    ctl.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
    ctl.ForeColor = Color.Black
    ctl.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
    ctl.Rows.Count = 1
    ctl.Rows.Fixed = 1
    ctl.Rows(0).Height = 16
    ctl.ScrollBars = ScrollBars.Both
    ctl.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
    ctl.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.EmptyArea).BackColor = Color.LightGray
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).BackColor = Color.White
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).ForeColor = Color.Black
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).BackColor = Color.LightSteelBlue
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).Font = New Font("Tahoma", 8, FontStyle.Bold)
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).ForeColor = Color.Black
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
  End Sub

  ''' <summary>
  ''' Builds on FlxFmt, then switches to cell editing, with Enter and Tab moving across and out of
  ''' the grid. iFixedRowHeight is a multiple of 16 pixels, so 2 gives a 32-pixel header for
  ''' two-line captions. It also adds the "ReadOnly" and "ReadOnlyInvisible" styles that callers can
  ''' assign to cells; the second hides text by painting it the same colour as the background.
  ''' </summary>
  Public Shared Sub FlxFmtEditable(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCols As Integer, ByVal iFixedRowHeight As Integer)
    FlxFmt(ctl, iCols)
    ctl.AllowEditing = True
    ctl.ExtendLastCol = False
    ctl.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
    ctl.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
    ctl.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
    ctl.Rows(0).Height = 16 * iFixedRowHeight
    Dim csReadOnly As C1.Win.C1FlexGrid.CellStyle = ctl.Styles.Add("ReadOnly")
    csReadOnly.BackColor = Color.GhostWhite
    csReadOnly.Font = New Font("Tahoma", 8)
    Dim csReadOnlyInvisible As C1.Win.C1FlexGrid.CellStyle = ctl.Styles.Add("ReadOnlyInvisible")
    csReadOnlyInvisible.BackColor = Color.GhostWhite
    csReadOnlyInvisible.ForeColor = Color.GhostWhite
    csReadOnlyInvisible.Font = New Font("Tahoma", 8)
  End Sub

  Public Shared Sub FlxFmtEditable(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCols As Integer)
    FlxFmtEditable(ctl, iCols, 1)
  End Sub

  ''' <summary>
  ''' Marks the column editable; the grid-level AllowEditing set by FlxFmtEditable must also be True
  ''' for edits to happen.
  ''' </summary>
  Public Shared Sub FlxFmtColEditable(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean, ByVal iTextAlign As C1.Win.C1FlexGrid.TextAlignEnum)
    ctl.Cols(iCol).AllowEditing = True
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).TextAlign = iTextAlign
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  Public Shared Sub FlxFmtCol(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean, ByVal iTextAlign As C1.Win.C1FlexGrid.TextAlignEnum)
    ctl.Cols(iCol).AllowEditing = False
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).TextAlign = iTextAlign
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  ''' <summary>
  ''' Turns a column into an image-only button column: a cell whose value equals one of the
  ''' menmButtonImages numbers shows the mapped bitmap. A shared "iImage" style with zero margins is
  ''' created once per grid and reused. The image map is rebuilt on every call, so earlier mappings
  ''' for the column are discarded.
  ''' </summary>
  Public Shared Sub FlxFmtColButton(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal iWidth As Integer)
    Dim csImage As C1.Win.C1FlexGrid.CellStyle
    If ctl.Styles.Contains("iImage") Then
      csImage = ctl.Styles("iImage")
    Else
      csImage = ctl.Styles.Add("iImage")
      csImage.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
      ctl.Cols(iCol).Style = csImage
    End If
    ctl.Cols(iCol).Style = csImage
    ctl.Cols(iCol).AllowEditing = False
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).ImageAndText = False
    ctl.Cols(iCol).ImageAlign = CType(10, C1.Win.C1FlexGrid.ImageAlignEnum)
    ctl.Cols(iCol).ImageMap = New Hashtable
    ctl.Cols(iCol).ImageMap.Add(menmButtonImages.intGridGreenPlus, My.Resources.imgGridGreenPlus)
    ctl.Cols(iCol).ImageMap.Add(menmButtonImages.intGridGreenPlusDisabled, My.Resources.imgGridGreenPlusDisabled)
    ctl.Cols(iCol).ImageMap.Add(menmButtonImages.intGridGreenPlusHover, My.Resources.imgGridGreenPlusHover)
    ctl.Cols(iCol).ImageMap.Add(menmButtonImages.intGridGreenPlusClick, My.Resources.imgGridGreenPlusClick)
    ctl.Cols(iCol).ImageMap.Add(menmButtonImages.intGridRedCross, My.Resources.imgGridRedCross)
    ctl.Cols(iCol).ImageMap.Add(menmButtonImages.intGridRedCrossHover, My.Resources.imgGridRedCrossHover)
    ctl.Cols(iCol).ImageMap.Add(menmButtonImages.intGridRedCrossClick, My.Resources.imgGridRedCrossClick)
  End Sub

  Public Shared Sub FlxFmtCol(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    FlxFmtCol(ctl, iCol, sCaption, iWidth, bVisible, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
  End Sub

  ''' <summary>
  ''' Date column using the short date pattern "d" of the current culture, right-aligned and
  ''' read-only.
  ''' </summary>
  Public Shared Sub FlxFmtColDate(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    ctl.Cols(iCol).AllowEditing = False
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(DateTime)
    ctl.Cols(iCol).Format = "d"
    ctl.Cols(iCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  ''' <summary>
  ''' Read-only Decimal column; negatives show in parentheses, so -50 displays as "(50.00)".
  ''' </summary>
  Public Shared Sub FlxFmtColCurrency(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    ctl.Cols(iCol).AllowEditing = False
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(Decimal)
    ctl.Cols(iCol).Format = "##,###,###.00;(##,###,###.00)"
    ctl.Cols(iCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  ''' <summary>
  ''' Calls the alignment overload first, then replaces its three-decimal format: iDec 2 gives
  ''' "####0.00" and iDec 0 gives "####0". iDec must be 0 to 10.
  ''' </summary>
  Public Shared Sub FlxFmtColQuantity(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean, ByVal iDec As Integer)
    FlxFmtColQuantity(ctl, iCol, sCaption, iWidth, bVisible, C1.Win.C1FlexGrid.TextAlignEnum.RightCenter)
    If iDec <> 0 Then
      ctl.Cols(iCol).Format = "####0." & "0000000000".Substring(0, iDec)
    Else
      ctl.Cols(iCol).Format = "####0"
    End If
  End Sub

  Public Shared Sub FlxFmtColQuantity(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    FlxFmtColQuantity(ctl, iCol, sCaption, iWidth, bVisible, C1.Win.C1FlexGrid.TextAlignEnum.RightCenter)
  End Sub

  ''' <summary>
  ''' Base quantity overload: Decimal column with grouping, at least one integer digit and exactly
  ''' three decimals, so 1234.5 shows as "1,234.500".
  ''' </summary>
  Public Shared Sub FlxFmtColQuantity(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean, ByVal iTextAlign As C1.Win.C1FlexGrid.TextAlignEnum)
    ctl.Cols(iCol).AllowEditing = False
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(Decimal)
    ctl.Cols(iCol).Format = "###,###,###,##0.000"
    ctl.Cols(iCol).TextAlign = iTextAlign
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  ''' <summary>
  ''' Decimal data type but left-aligned and with no format, so numbers read like text codes.
  ''' </summary>
  Public Shared Sub FlxFmtColTextNumber(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    ctl.Cols(iCol).AllowEditing = False
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(Decimal)
    ctl.Cols(iCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  Public Shared Sub FlxFmtColInteger(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    ctl.Cols(iCol).AllowEditing = False
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(Integer)
    ctl.Cols(iCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  ''' <summary>
  ''' Sets up a cell-editing grid with one header row and one empty data row; Enter and Tab move
  ''' across cells. The Highlight style is set to black on white, so the selected cell looks like
  ''' any other cell. The 30-pixel header row fits two-line captions.
  ''' </summary>
  Public Shared Sub FlxFmtTransactions(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCols As Integer)
    ctl.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
    ctl.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
    ctl.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
    ctl.AutoResize = False
    ctl.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.None
    ctl.BackColor = Color.White
    ctl.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
    ctl.Cols.RemoveRange(1, ctl.Cols.Count - 1)
    ctl.Cols.Count = iCols
    ctl.Cols.Fixed = 0
    ctl.ExtendLastCol = True
    ctl.ForeColor = Color.Black
    ctl.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
    ctl.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
    ctl.Rows.Count = 2
    ctl.Rows.Fixed = 1
    ctl.ScrollBars = ScrollBars.Vertical
    ctl.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
    ctl.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.EmptyArea).BackColor = Color.LightGray
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).BackColor = Color.White
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).ForeColor = Color.Black
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).BackColor = Color.LightSteelBlue
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).Font = New Font("Tahoma", 8, FontStyle.Bold)
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).ForeColor = Color.Black
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Highlight).ForeColor = Color.Black
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Highlight).BackColor = Color.White
    ctl.Rows(0).Height = 30
  End Sub

  ''' <summary>
  ''' Recolours the whole header style, not one cell, so every fixed cell changes together;
  ''' FlxFmtHighlightOff restores the colours FlxFmt and FlxFmtTransactions set.
  ''' </summary>
  Public Shared Sub FlxFmtHighlightOn(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid)
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).BackColor = Color.SteelBlue
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).ForeColor = Color.White
  End Sub

  Public Shared Sub FlxFmtHighlightOff(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid)
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).BackColor = Color.LightSteelBlue
    ctl.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).ForeColor = Color.Black
  End Sub

  Public Shared Sub FlxFmtColCurrencyEditable(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    ctl.Cols(iCol).AllowEditing = True
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(Decimal)
    ctl.Cols(iCol).Format = "##,###,###.00;(##,###,###.00)"
    ctl.Cols(iCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  Public Shared Sub FlxFmtColQuantityEditable(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)
    FlxFmtColQuantityEditable(ctl, iCol, sCaption, iWidth, bVisible, 3)
  End Sub

  ''' <summary>
  ''' iDec picks the number of decimals from a ten-digit template; the 3 from the shorter overload
  ''' gives "#####.000".
  ''' </summary>
  Public Shared Sub FlxFmtColQuantityEditable(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean, ByVal iDec As Integer)
    ctl.Cols(iCol).AllowEditing = True
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(Decimal)
    ctl.Cols(iCol).Format = "#####." & "0000000000".Substring(0, iDec)
    ctl.Cols(iCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

  ''' <summary>
  ''' Same as FlxFmtColQuantityEditable but with thousands grouping and parentheses for negatives;
  ''' iDec 2 gives "##,###,###.00;(##,###,###.00)".
  ''' </summary>
  Public Shared Sub FlxFmtColQuantityEditableGJ(ByVal ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean, ByVal iDec As Integer)
    ctl.Cols(iCol).AllowEditing = True
    ctl.Cols(iCol).Caption = sCaption
    ctl.Cols(iCol).DataType = GetType(Decimal)
    Dim sDec As String = "0000000000".Substring(0, iDec)
    ctl.Cols(iCol).Format = "##,###,###." & sDec & ";(##,###,###." & sDec & ")"
    ctl.Cols(iCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
    ctl.Cols(iCol).Width = iWidth
    ctl.Cols(iCol).Visible = bVisible
  End Sub

#End Region

#Region " Program Paths "

  ''' <summary>
  ''' Reads InstallDir from a machine-wide registry key and appends the executable name. Returns an
  ''' empty string when the key is missing; if the key exists without InstallDir, the result is just
  ''' "Analyst.exe".
  ''' </summary>
  Public Shared Function GetAnalyst2012Path() As String
    Dim strPath As String
    Dim regKey As RegistryKey
    Dim strKey As String = "Software\\TorvaVex\\Analyst"
    ' Opened read-only (False), which is enough for reading a value from HKEY_LOCAL_MACHINE.
    regKey = Registry.LocalMachine.OpenSubKey(strKey, False)
    If regKey IsNot Nothing Then
      Dim strDir As String = CStr(regKey.GetValue("InstallDir", ""))
      regKey.Close()
      strPath = IO.Path.Combine(strDir, "Analyst.exe")
    Else
      strPath = String.Empty
    End If
    Return strPath
  End Function

  ''' <summary>
  ''' Same lookup as GetAnalyst2012Path under a different key, returning the install folder plus
  ''' "Data\", or an empty string when the key is missing.
  ''' </summary>
  Public Shared Function GetFieldManagerPRODataPath() As String
    Dim strPath As String
    Dim regKey As RegistryKey
    Dim strKey As String = "Software\\TorvaVex\\FMPRODesktop"
    regKey = Registry.LocalMachine.OpenSubKey(strKey, False)
    If regKey IsNot Nothing Then
      Dim strDir As String = CStr(regKey.GetValue("InstallDir", ""))
      regKey.Close()
      strPath = IO.Path.Combine(strDir, "Data\")
    Else
      strPath = String.Empty
    End If
    Return strPath
  End Function

  ''' <summary>
  ''' Launches the external program once and afterwards brings the same process forward. AppActivate
  ''' throws ArgumentException when the stored process ID no longer has a window, for example after
  ''' the user closed it, and then a fresh launch replaces the stored ID. A missing path or any
  ''' launch failure shows the same not-found message.
  ''' </summary>
  Public Shared Sub MainMenuAnalyst2012()
    Dim strPath As String = GetAnalyst2012Path()
    If strPath <> String.Empty Then
      If Analyst2012ID = 0 Then
        Try
          Analyst2012ID = Shell(strPath, AppWinStyle.NormalFocus)
        Catch
          utlMsg.ShowErrorMessage(utlMsgBase.AppUtility.ErAnalyst2012NotFound, "", "")
        End Try
      Else
        Try
          AppActivate(Analyst2012ID)
        Catch exArg As ArgumentException
          Try
            Analyst2012ID = Shell(strPath, AppWinStyle.NormalFocus)
          Catch
            utlMsg.ShowErrorMessage(utlMsgBase.AppUtility.ErAnalyst2012NotFound, "", "")
          End Try
        End Try
      End If
    Else
      utlMsg.ShowErrorMessage(utlMsgBase.AppUtility.ErAnalyst2012NotFound, "", "")
    End If
  End Sub

#End Region

#Region " Help Functions "

  ''' <summary>
  ''' Every ShowHelp overload ends in the two-string version; an enum value is passed as its member
  ''' name and a form as its Name.
  ''' </summary>
  Public Shared Sub ShowHelp(ByVal intCereslink As mgrGXStatic.genmCeresLinks)
    ShowHelp(intCereslink.ToString())
  End Sub

  Public Shared Sub ShowHelp(ByVal frmNew As Form)
    ShowHelp(frmNew.Name, "")
  End Sub

  Public Shared Sub ShowHelp(ByVal frmNew As Form, ByVal strParam As String)
    ShowHelp(frmNew.Name, strParam)
  End Sub

  Public Shared Sub ShowHelp(ByVal strTopic As String)
    ShowHelp(strTopic, "")
  End Sub

  ''' <summary>
  ''' An optional parameter is appended after a comma, so topic "frmOrders" with parameter "Tab2"
  ''' becomes "frmOrders,Tab2".
  ''' </summary>
  Public Shared Sub ShowHelp(ByVal strTopic As String, ByVal strParam As String)
    If strParam.Length > 0 Then
      strTopic = strTopic & "," & strParam
    End If
    GetHelpURL(strTopic)
  End Sub

  Public Shared Sub ShowHelpSearch()
    ShowHelp("Search")
  End Sub

  ''' <summary>
  ''' Maps the topic to a URL through a help manager created with the application culture; the
  ''' result comes back through the OpenHelpURL callback. Pressing Ctrl, Alt and Shift together also
  ''' shows the final topic name. Errors are swallowed, so a help failure never interrupts the form.
  ''' </summary>
  Private Shared Sub GetHelpURL(ByVal strTopic As String)
    Try
      ' Topics are keyed without the "GX" part of form names, so "frmGXOrders" is looked up as
      ' "frmOrders".
      strTopic = strTopic.Replace("frmGX", "frm")
      Call New MivaDex.HelpManager(glbCulture.AppCulture, AddressOf OpenHelpURL).GetHelpURLDesktop(strTopic)
      If My.Computer.Keyboard.CtrlKeyDown And My.Computer.Keyboard.AltKeyDown And My.Computer.Keyboard.ShiftKeyDown Then
        MsgBox("Help topic : " & strTopic, MsgBoxStyle.OkOnly)
      End If
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' An empty URL with an error code records the not-found error and retries with no topic, whose
  ''' result goes to OpenHelpURL2ndAttempt; an empty URL without a code shows the error at once. A
  ''' non-empty URL is opened with the system's default handler.
  ''' </summary>
  Private Shared Sub OpenHelpURL(ByVal strUrl As String, ByVal intErr As MivaDex.HelpManager.ErrorCode?)
    If strUrl.Length = 0 Then
      If intErr.HasValue Then
        glbError.SetError(utlMsgBase.AppUtility.ErHelpNotFound, "", "", "")
        Call New MivaDex.HelpManager(glbCulture.AppCulture, AddressOf OpenHelpURL2ndAttempt).GetHelpURLDesktop()
      Else
        glbError.SetError(utlMsgBase.AppUtility.ErHelpNotFound, "", "", "")
        glbError.ShowError()
      End If
    Else
      Process.Start(strUrl)
    End If
  End Sub

  ''' <summary>
  ''' Second and last attempt: it shows the error recorded by OpenHelpURL if this lookup also yields
  ''' no URL.
  ''' </summary>
  Private Shared Sub OpenHelpURL2ndAttempt(ByVal strUrl As String, ByVal intErr As MivaDex.HelpManager.ErrorCode?)
    If strUrl.Length = 0 Then
      glbError.ShowError()
    Else
      Process.Start(strUrl)
    End If
  End Sub

#End Region

#Region " Security Functions "

  Public Shared Sub SetPosition(ByVal frmNew As Form)
    SetPosition(frmNew, frmNew.Name)
  End Sub

  ''' <summary>
  ''' Saves the window state under sFormName; for a normal window it also saves "x,y,width,height",
  ''' for example "120,80,800,600". A minimized form writes nothing, so the last saved state and
  ''' position are kept. Storage errors are swallowed.
  ''' </summary>
  Public Shared Sub SetPosition(ByVal frm As Form, ByVal sFormName As String)
    Try
      Select Case frm.WindowState
        Case FormWindowState.Maximized
          prxFinance.WindowState(sFormName) = frm.WindowState
        Case FormWindowState.Normal
          prxFinance.WindowState(sFormName) = frm.WindowState
          prxFinance.FormPosition(sFormName) = frm.Location.X & "," & frm.Location.Y & "," & _
            frm.Width & "," & frm.Height
        Case FormWindowState.Minimized
        Case Else
          prxFinance.WindowState(sFormName) = FormWindowState.Normal
      End Select
    Catch exErr As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Reads the "x,y,width,height" string saved by SetPosition and applies it, moving negative
  ''' coordinates to 0. A missing or malformed entry throws inside the Try and is ignored, which may
  ''' leave the form partly updated.
  ''' </summary>
  Public Shared Sub GetPositionSize(ByVal frmNew As Form)
    Dim ptNewLoc As New Point(0, 0)
    Try
      Dim iValues() As String = prxFinance.FormPosition(frmNew.Name).Split(CChar(","))
      ptNewLoc.X = CInt(iValues(0))
      If ptNewLoc.X < 0 Then ptNewLoc.X = 0
      ptNewLoc.Y = CInt(iValues(1))
      If ptNewLoc.Y < 0 Then ptNewLoc.Y = 0
      frmNew.Location = ptNewLoc
      frmNew.Width = CInt(iValues(2))
      frmNew.Height = CInt(iValues(3))
    Catch exErr As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Stores only "width,height"; GetDialogSize reads it back.
  ''' </summary>
  Public Shared Sub SetDialogSize(ByVal frm As Form)
    prxFinance.DialogSize(frm.Name) = frm.Width & "," & frm.Height
  End Sub

  ''' <summary>
  ''' Restores a saved size while keeping the form's current aspect ratio, scaling by the side that
  ''' changed less. Example: form 400x300, saved "600,600": width differs by 200 and height by 300,
  ''' so width wins and height becomes 300*600/400 = 450, giving 600x450. A centered form is then
  ''' shifted by half of each change so it stays centered.
  ''' </summary>
  Public Shared Sub GetDialogSize(ByVal frmNew As Form)
    Try
      Dim sSize As String = prxFinance.DialogSize(frmNew.Name)
      If sSize = String.Empty Then Exit Sub
      Dim dValues() As String = sSize.Split(CChar(","))
      Dim iWidth As Integer = Math.Max(0, CInt(dValues(0)))
      Dim iWidthDif As Integer = iWidth - frmNew.Width
      Dim iHeight As Integer = Math.Max(0, CInt(dValues(1)))
      Dim iHeightDif As Integer = iHeight - frmNew.Height
      ' Nothing to do when the saved size equals the current size; this also avoids moving the
      ' form.
      If iWidthDif = 0 And iHeightDif = 0 Then
        Exit Sub
      ElseIf iWidthDif < iHeightDif Then
        iHeight = CInt(frmNew.Height * (iWidth / frmNew.Width))
        iHeightDif = iHeight - frmNew.Height
      Else
        iWidth = CInt(frmNew.Width * (iHeight / frmNew.Height))
        iWidthDif = iWidth - frmNew.Width
      End If
      frmNew.Width = iWidth
      frmNew.Height = iHeight
      If frmNew.StartPosition = FormStartPosition.CenterParent Or _
      frmNew.StartPosition = FormStartPosition.CenterScreen Then
        ' Integer division; a 200-pixel widening moves the form 100 pixels left.
        frmNew.DesktopLocation = New Point(frmNew.DesktopLocation.X - iWidthDif \ 2, _
        frmNew.DesktopLocation.Y - iHeightDif \ 2)
      End If
    Catch exErr As Exception
    End Try
  End Sub


  ''' <summary>
  ''' Setting MdiParent makes the form a child window of the given main form.
  ''' </summary>
  Public Shared Sub SetFormProperties(ByVal frmNew As Form, ByVal mfrmNewMainForm As Form)
    frmNew.MdiParent = mfrmNewMainForm
  End Sub


#End Region

#Region " Validation Functions "

  ' Function to validate a file name (no invalid characters)
  Public Shared Function ValidateFileName(ByVal sValue As String, ByVal bMsgDisplay As Boolean) As Boolean
    ' Chr(34) is the double quote. The first bad character found stops the loop, so at most one
    ' message is shown.
    Dim sbadValues() As String = {"/", "\", ":", ";", "*", "?", Chr(34), "<", ">", "|"}
    For j As Integer = 0 To sbadValues.GetUpperBound(0)
      ' InStr is 1-based and returns 0 when the character is absent, so > 0 means the character
      ' occurs somewhere in the name.
      If InStr(sValue, sbadValues(j)) > 0 Then
        If bMsgDisplay Then
          utlMsg.ShowErrorMessage(utlMsgBase.Errors.FilenameBadCharacters, "", "")
        End If
        Return False
      End If
    Next
    Return True
  End Function


  ' Function to validate a decimal text (parse if necessary)
  Public Shared Function ValidateDecimalText(ByVal sValue As String, _
  ByVal dLower As Decimal, ByVal dUpper As Decimal) As Boolean

    ' Shows a message on a parse or range failure by default.
    Return ValidateDecimalText(sValue, dLower, dUpper, True)

  End Function

  ' Function to validate a decimal text (parse if necessary)
  Public Shared Function ValidateDecimalText(ByVal sValue As String, _
  ByVal dLower As Decimal, ByVal dUpper As Decimal, ByVal bMsgDisplay As Boolean) As Boolean

    ' If string is a single dash, period, or empty, then can't parse to a number
    If sValue = "-" Or sValue = "-." Or sValue = "." _
    Or sValue = String.Empty Then
      ' These partial entries are what a user has typed midway through a number; they fail without
      ' any message.
      Return False
    End If

    ' Get decimal
    Dim dValue As Decimal
    Try
      ' Decimal.Parse uses the current culture, so the accepted decimal and thousands separators
      ' follow the user's settings.
      dValue = Decimal.Parse(sValue)

    Catch
      ' If this fails, then I'm done
      If bMsgDisplay Then
        utlMsg.ShowErrorMessage(utlMsgBase.Application.NotANumber, "", "")
      End If
      Return False

    End Try

    ' Return validation on decimal value
    Return ValidateDecimal(dValue, dLower, dUpper, bMsgDisplay)

  End Function

  ''' <summary>
  ''' Both limits are inclusive: with 0 and 100, 100 passes and 100.01 fails. On failure the message
  ''' receives the two limits as text.
  ''' </summary>
  Public Shared Function ValidateDecimal(ByVal dValue As Decimal, _
  ByVal dLower As Decimal, ByVal dUpper As Decimal, ByVal bMsgDisplay As Boolean) As Boolean

    ' Bound checking
    Try
      If (dValue < dLower) Or (dValue > dUpper) Then
        If bMsgDisplay Then
          utlMsg.ShowErrorMessage(utlMsgBase.Application.NumberOutsideLimits, _
          dLower.ToString(), dUpper.ToString())
        End If
        Return False
      End If
    Catch ex As Exception
      If bMsgDisplay Then
        utlMsg.ShowErrorMessage(utlMsgBase.Application.NotANumber, "", "")
      End If
      Return False
    End Try

    Return True

  End Function

#End Region

#Region " File Functions "

  ' Function to do file SAVE AS DIALOG
  Public Shared Function SaveAsNoOverwrite(ByVal sTitle As String, ByRef sFile As String) As Boolean
    ' Set up dialog properties
    Dim dlgFile As New SaveFileDialog
    ' The dialog's own overwrite prompt is turned off because the method refuses every existing
    ' file itself. sFile is set to an empty string on every path that returns False, so callers
    ' can test either the result or the string.
    dlgFile.DefaultExt = ".agex"
    dlgFile.InitialDirectory = prxFinance.LastOpenDirectory
    dlgFile.Title = sTitle
    dlgFile.Filter = MELRAREN.utlMsg.GetString(utlMsgBase.Extensions.AGEXDialogFilter, ".agex", "", "")
    dlgFile.FilterIndex = 1
    dlgFile.AddExtension = True
    dlgFile.RestoreDirectory = True
    dlgFile.OverwritePrompt = False

    ' Do the dialog stuff
    If dlgFile.ShowDialog() = DialogResult.OK Then
      sFile = dlgFile.FileName
      If IO.File.Exists(sFile) Then
        MELRAREN.utlMsg.ShowMessage(utlMsgBase.AccountantSync.FileExistsCantOverwrite, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
        sFile = String.Empty
        Return False
      End If

      ' Only the name part is checked; the folder part always contains path separators that would
      ' fail the check.
      If ValidateFileName(IO.Path.GetFileNameWithoutExtension(sFile), True) = False Then
        sFile = String.Empty
        Return False
      End If

    Else
      sFile = String.Empty
      Return False

    End If

    Return True

  End Function

#End Region

#Region " Math error "

  ''' <summary>
  ''' Calls FixMathError on both helper classes in a fixed order.
  ''' </summary>
  Public Shared Function FixMathError() As Integer
    utlFloatError1.FixMathError()
    utlFloatError2.FixMathError()
  End Function

#End Region

#Region " Window Functions "

  Public Shared Sub GetPosition(ByVal frmNew As Form)
    GetPosition(frmNew, frmNew.Name)
  End Sub

  ''' <summary>
  ''' Chooses which window state to restore: a form that is not an MDI child, or an MDI child that
  ''' is the only child, uses the saved state; any other MDI child keeps its current state. It then
  ''' restores the saved position, replacing negative coordinates or ones beyond the MDI parent's
  ''' size with 10, and either maximizes or restores the saved size.
  ''' </summary>
  Public Shared Sub GetPosition(ByVal frmNew As Form, ByVal sFormName As String)
    Dim iWindowState As FormWindowState = FormWindowState.Normal
    Dim blnMaximized As Boolean = False
    Dim blnMdiChild As Boolean = False
    Dim ptNewLoc As New Point(0, 0)
    Dim iValues() As String = Nothing

    If frmNew.IsMdiChild Then
      blnMdiChild = True
      ' MdiChildren includes this form, so a count of 1 means it is the only open child.
      Dim iCount As Integer = frmNew.MdiParent.MdiChildren.Length
      If iCount = 1 Then blnMaximized = True
    End If

    If blnMaximized Or blnMdiChild = False Then
      Try
        ' A missing or unreadable entry leaves Normal as the state.
        iWindowState = prxFinance.WindowState(sFormName)
      Catch
      End Try
    Else
      iWindowState = frmNew.WindowState
    End If
    Try
      If iWindowState = FormWindowState.Maximized Then
        ' Assign position to form
        Try

          iValues = prxFinance.FormPosition(sFormName).Split(CChar(","))
          ptNewLoc.X = CInt(iValues(0))
          If ptNewLoc.X < 0 Then
            ptNewLoc.X = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.X > frmNew.MdiParent.Width Then ptNewLoc.X = 10
          End If
          ptNewLoc.Y = CInt(iValues(1))
          If ptNewLoc.Y < 0 Then
            ptNewLoc.Y = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.Y > frmNew.MdiParent.Height Then ptNewLoc.Y = 10
          End If
          ' The location is set before maximizing so the form has that position when later
          ' restored from maximized.
          frmNew.Location = ptNewLoc

        Catch exErr As Exception
        End Try

        frmNew.WindowState = FormWindowState.Maximized

      Else
        ' Assign position to form
        Try

          iValues = prxFinance.FormPosition(sFormName).Split(CChar(","))
          ptNewLoc.X = CInt(iValues(0))
          If ptNewLoc.X < 0 Then
            ptNewLoc.X = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.X > frmNew.MdiParent.Width Then ptNewLoc.X = 10
          End If
          ptNewLoc.Y = CInt(iValues(1))
          If ptNewLoc.Y < 0 Then
            ptNewLoc.Y = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.Y > frmNew.MdiParent.Height Then ptNewLoc.Y = 10
          End If
          frmNew.Location = ptNewLoc

        Catch exErr As Exception
        End Try

        ' When the position could not be read, iValues is still Nothing; the outer Try absorbs the
        ' resulting error and the size is left unchanged. A two-part value sets no size.
        If iValues.Length > 2 Then
          frmNew.WindowState = FormWindowState.Normal
          Dim iWidth As Integer = CInt(iValues(2))
          Dim iHeight As Integer = CInt(iValues(3))
          frmNew.Size = New Size(iWidth, iHeight)
        End If
      End If

    Catch exErr As Exception
    End Try

  End Sub


  Public Shared Sub GetPositionNoMaximize(ByVal frmNew As Form, ByRef blnMaximixed As Boolean)
    GetPositionNoMaximize(frmNew, frmNew.Name, blnMaximixed)
  End Sub

  ''' <summary>
  ''' Same restore logic as GetPosition, except a maximized state is never applied here. It is
  ''' reported through blnMaximixed instead, which is always reset to False first, so the caller
  ''' decides when to maximize.
  ''' </summary>
  Public Shared Sub GetPositionNoMaximize(ByVal frmNew As Form, ByVal sFormName As String, ByRef blnMaximixed As Boolean)
    Dim iWindowState As FormWindowState = FormWindowState.Normal
    Dim blnMaximized As Boolean = False
    Dim blnMdiChild As Boolean = False
    Dim ptNewLoc As New Point(0, 0)
    Dim iValues() As String = Nothing

    If frmNew.IsMdiChild Then
      blnMdiChild = True
      Dim iCount As Integer = frmNew.MdiParent.MdiChildren.Length
      If iCount = 1 Then blnMaximized = True
    End If

    blnMaximixed = False 'clear

    If blnMaximized Or blnMdiChild = False Then
      Try
        iWindowState = prxFinance.WindowState(sFormName)
      Catch
      End Try
    Else
      iWindowState = frmNew.WindowState
    End If
    Try
      If iWindowState = FormWindowState.Maximized Then
        ' Assign position to form
        Try

          iValues = prxFinance.FormPosition(sFormName).Split(CChar(","))
          ptNewLoc.X = CInt(iValues(0))
          If ptNewLoc.X < 0 Then
            ptNewLoc.X = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.X > frmNew.MdiParent.Width Then ptNewLoc.X = 10
          End If
          ptNewLoc.Y = CInt(iValues(1))
          If ptNewLoc.Y < 0 Then
            ptNewLoc.Y = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.Y > frmNew.MdiParent.Height Then ptNewLoc.Y = 10
          End If
          frmNew.Location = ptNewLoc

        Catch exErr As Exception
        End Try

        blnMaximixed = True

      Else
        ' Assign position to form
        Try
          iValues = prxFinance.FormPosition(sFormName).Split(CChar(","))
          ptNewLoc.X = CInt(iValues(0))
          If ptNewLoc.X < 0 Then
            ptNewLoc.X = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.X > frmNew.MdiParent.Width Then ptNewLoc.X = 10
          End If
          ptNewLoc.Y = CInt(iValues(1))
          If ptNewLoc.Y < 0 Then
            ptNewLoc.Y = 10
          ElseIf frmNew.MdiParent IsNot Nothing Then
            If ptNewLoc.Y > frmNew.MdiParent.Height Then ptNewLoc.Y = 10
          End If
          frmNew.Location = ptNewLoc

        Catch exErr As Exception
        End Try

        ' Unlike GetPosition, WindowState is not forced to Normal before the size is set.
        If iValues.Length > 2 Then
          Dim iWidth As Integer = CInt(iValues(2))
          Dim iHeight As Integer = CInt(iValues(3))
          frmNew.Size = New Size(iWidth, iHeight)
        End If
      End If

    Catch exErr As Exception
    End Try
  End Sub


#End Region

#Region " Enumerations "

  ''' <summary>
  ''' Numbers start at 0 in declaration order and are the cell values FlxFmtColButton maps to
  ''' images, so reordering members changes which image a stored cell value shows.
  ''' </summary>
  Public Enum menmButtonImages
    intGridGreenPlus
    intGridGreenPlusDisabled
    intGridGreenPlusHover
    intGridGreenPlusClick
    intGridRedCross
    intGridRedCrossHover
    intGridRedCrossClick
    intProcessing                      'a Delete cell in progress; no image is mapped to it
  End Enum

#End Region

End Class
