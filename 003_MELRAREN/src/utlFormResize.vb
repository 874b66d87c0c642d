''' <summary>
''' Records each named control's size, position and font relative to its parent's original size,
''' then on resize applies those ratios to the current parent sizes and shifts fonts by a whole
''' number of points. One of the GetInitialControlSizesBase overloads must run first. It creates the
''' control table, the grid list and the column table, and it sets the original form size that every
''' later call reads. The Fill methods walk the control tree recursively into mhshControls, keyed by
''' GetKey, and collect C1FlexGrid controls so FillGridColumnHashTable can record each column's
''' width ratio. ResizeFormControls turns the form's percentage change into a font adjustment and
''' passes it to ResizeControlHashtable, which walks the tree again to resize, reposition and refont
''' each recorded control. The capture and resize walks catch and discard every exception, so a
''' failure just ends that walk.
''' </summary>
Friend Class utlFormResize
    Implements IDisposable

    ''' <summary>
    ''' Compared against FindForm.Name in GetKey to decide whether a key carries a form-name prefix.
    ''' </summary>
    Private mstrFormName As String

    ''' <summary>
    ''' Maps GetKey strings to MyControl records; it stays Nothing until GetInitialControlSizesBase
    ''' creates it.
    ''' </summary>
    Private mhshControls As System.Collections.Hashtable
    ''' <summary>
    ''' Column records keyed as "gridParent-grid-columnIndex", holding width as a fraction of the
    ''' grid width.
    ''' </summary>
    Private mhshGridCols As System.Collections.Hashtable
    ''' <summary>
    ''' Keys here and in the left list use GetKey's format; listed controls keep whatever Top (or
    ''' Left) they have when resizing.
    ''' </summary>
    Private mlstControlsSpecialTop As New System.Collections.Generic.List(Of String)
    Private mlstControlsSpecialLeft As New System.Collections.Generic.List(Of String)
    ''' <summary>
    ''' Listed keys are skipped during capture along with all their child controls, since the
    ''' recursion sits inside the exclusion check.
    ''' </summary>
    Private mlstControlsToExclude As New System.Collections.Generic.List(Of String)
    ''' <summary>
    ''' Grids found during capture, read later by FillGridColumnHashTable.
    ''' </summary>
    Private marlFlexGrids As System.Collections.ArrayList

    ''' <summary>
    ''' Start at 1 so ResizeFormControls never divides by zero before an original size is captured.
    ''' </summary>
    Private mintOrigFormHeight As Int32 = 1
    Private mintOrigFormwidth As Int32 = 1
    Private mintTempColCaption As Int32 = 0
    ''' <summary>
    ''' Base row height in pixels, rescaled by GridRowHeightMultiplier.
    ''' </summary>
    Private mintOrigRowHeight As Int32 = 16
    Private mintRowHeightMultiplier As Int32 = 1

    Private mblnFormHasGrid As Boolean = False

    ''' <summary>
    ''' Snapshot of one control or grid column. Despite the int prefixes, the ratio and position
    ''' fields are Doubles holding fractions, e.g. Top 50 in a parent 200 high gives 0.25.
    ''' </summary>
    Private Class MyControl
        Public strCtrlName As String
        Public strCtrlType As String
        Public intOrigWidthRatio As Double
        Public intOrigHeightRatio As Double
        Public intOrigTop As Double
        Public intOrigLeft As Double
        Public sngOrigFontSize As Single
        Public fstOrigFontStyle As Drawing.FontStyle
        ''' <summary>
        ''' For a TabControl, holds tab text height divided by header height, used to rebuild
        ''' ItemSize at a new font.
        ''' </summary>
        Public objTag As Object
        ''' <summary>
        ''' Absolute size at capture time; AppendControlHashtableBase uses it as the base when
        ''' adding children of an already-recorded control.
        ''' </summary>
        Public sizOriginal As Size
    End Class

    ''' <summary>
    ''' Only drops this object's references to its tables and lists; the controls themselves are
    ''' left untouched.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        mhshControls = Nothing
        mhshGridCols = Nothing
        mlstControlsSpecialLeft = Nothing
        mlstControlsSpecialTop = Nothing
        mlstControlsToExclude = Nothing
        marlFlexGrids = Nothing
    End Sub

    Public ReadOnly Property OrigFormHeight() As Int32
        'retrieve the original form height
        Get
            Return Me.mintOrigFormHeight
        End Get
    End Property

    Public ReadOnly Property OrigFormWidth() As Int32
        'retrieve the original form width
        Get
            Return Me.mintOrigFormwidth
        End Get
    End Property

    Public Property HasGrids() As Boolean
        'form has at least one grid on it
        Get
            Return Me.mblnFormHasGrid
        End Get
        Set(value As Boolean)
            mblnFormHasGrid = value
        End Set
    End Property

    Public Property GridRowHeightMultiplier() As Int32
        'get/set the multiplier for the Grid Row Height
        Get
            Return mintRowHeightMultiplier
        End Get
        Set(value As Int32)

            Me.mintRowHeightMultiplier = value

            ' Keeps the base row height in step with the multiplier, e.g. a value of 2 gives 32
            ' pixels.
            mintOrigRowHeight = 16 * value

        End Set
    End Property

    ''' <summary>
    ''' The form name decides which keys GetKey leaves unprefixed.
    ''' </summary>
    Public Sub New(strFormName As String)

        mstrFormName = strFormName

    End Sub

    Public Sub SetControlsSpecialTop(lst As System.Collections.Generic.List(Of String))
        ' Holds the caller's list object rather than a copy, so later changes the caller makes to
        ' it still count.
        mlstControlsSpecialTop = lst
    End Sub
    Public Sub SetControlsSpecialLeft(lst As System.Collections.Generic.List(Of String))
        mlstControlsSpecialLeft = lst
    End Sub
    Public Sub SetControlsToExclude(lst As System.Collections.Generic.List(Of String))
        mlstControlsToExclude = lst
    End Sub

    ''' <summary>
    ''' Records one control against an explicitly given parent instead of c.Parent, and does not
    ''' recurse or consult the exclusion list.
    ''' </summary>
    Public Sub FillControlHashtableChildParent(ByRef ctrl As Control, ctrlParent As Control)
        Try

            If (ctrl.Name <> String.Empty) Then
                Dim strObjectName As String
                Dim objControl As New MyControl

                strObjectName = GetKey(ctrl)

                objControl.strCtrlName = ctrl.Name
                objControl.strCtrlType = ctrl.GetType().ToString()
                ' Ratios are fractions of ctrlParent, e.g. a 60-high control in a 300-high parent
                ' stores 0.2; a zero-sized parent throws and the record is silently dropped.
                objControl.intOrigHeightRatio = ctrl.Height / ctrlParent.Height
                objControl.intOrigWidthRatio = ctrl.Width / ctrlParent.Width

                objControl.sngOrigFontSize = ctrl.Font.Size
                objControl.fstOrigFontStyle = ctrl.Font.Style
                objControl.sizOriginal = ctrl.Size

                    ' These two edit-line types get zero position ratios, and
                    ' ResizeControlHashtable never moves them, so their placement is left to other
                    ' code.
                    If TypeOf (ctrl) Is usrTransactionEditLine Or TypeOf (ctrl) Is usrPointOfSaleEditLine Then
                        objControl.intOrigTop = 0
                        objControl.intOrigLeft = 0
                    Else
                        objControl.intOrigTop = ctrl.Top / ctrlParent.Height
                        objControl.intOrigLeft = ctrl.Left / ctrlParent.Width
                    End If
                

                ' The first record for a key wins, so re-capturing a control does not overwrite
                ' its original ratios.
                If Not mhshControls.ContainsKey(strObjectName) Then
                    mhshControls.Add(strObjectName, objControl)
                End If
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Captures ratios against each control's actual current parent, recursing through every named,
    ''' non-excluded control that has children.
    ''' </summary>
    Public Sub FillControlHashtable(ByRef ctrlMain As Control)

        Try

            For Each c As Control In ctrlMain.Controls

                If c.Name <> String.Empty Then
                    Dim strObjectName As String
                    Dim objControl As New MyControl

                    strObjectName = GetKey(c)
                    If Not mlstControlsToExclude.Contains(strObjectName) Then

                        objControl.strCtrlName = c.Name
                        objControl.strCtrlType = c.GetType().ToString()
                        objControl.intOrigHeightRatio = c.Height / c.Parent.Height
                        objControl.intOrigWidthRatio = c.Width / c.Parent.Width
                        objControl.intOrigTop = c.Top / c.Parent.Height
                        objControl.intOrigLeft = c.Left / c.Parent.Width
                        objControl.sngOrigFontSize = c.Font.Size
                        objControl.fstOrigFontStyle = c.Font.Style
                        objControl.sizOriginal = c.Size

                        If TypeOf (c) Is TabControl Then
                            Dim tb As TabControl
                            tb = c
                            If tb.TabPages.Count > 0 Then
                                ' Measures the first tab's caption in the control's font, e.g.
                                ' text 13 high and header 20 high store 0.65.
                                objControl.objTag = System.Windows.Forms.TextRenderer.MeasureText(tb.TabPages(0).Text, c.Font).Height / CDbl(tb.ItemSize.Height)
                            End If
                        End If

                        If Not mhshControls.ContainsKey(strObjectName) Then
                            mhshControls.Add(strObjectName, objControl)
                        End If

                        If TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then
                            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                            Dim strName As String
                            grd = CType(c, C1.Win.C1FlexGrid.C1FlexGrid)
                            strName = c.Name

                            mblnFormHasGrid = True
                            ' Every grid found is queued so its columns can be captured
                            ' afterwards.
                            marlFlexGrids.Add(grd)

                        End If

                        If c.HasChildren Then
                            FillControlHashtable(c)
                        End If

                    End If
                End If
            Next


        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Needs a prior capture pass to fill marlFlexGrids. Each column's width becomes a fraction of
    ''' its grid's width, e.g. 80 of 400 stores 0.2.
    ''' </summary>
    Public Sub FillGridColumnHashTable()
        'create a hashtable of all of the grid columns in the form

        Dim objColumn As C1.Win.C1FlexGrid.Column
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid

        Dim strKey As String

        If marlFlexGrids.Count > 0 Then

            strKey = String.Empty

            'for each grid on the form...
            For Each grd In marlFlexGrids
                'get each column in the grid
                For Each objColumn In grd.Cols
                    Dim objControl As New MyControl

                    objControl.strCtrlName = objColumn.Caption
                    objControl.strCtrlType = objColumn.GetType().ToString()
                    objControl.intOrigHeightRatio = 0
                    objControl.intOrigWidthRatio = objColumn.Width / grd.Width
                    objControl.intOrigTop = 0
                    objControl.intOrigLeft = 0
                    objControl.sngOrigFontSize = grd.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).Font.Size

                    ' Same key format that ResizeControlHashtable rebuilds, so a grid's columns
                    ' are matched by parent name, grid name and column position.
                    strKey = grd.Parent.Name & "-" & grd.Name & "-" & objColumn.Index

                    If Not mhshGridCols.ContainsKey(strKey) Then
                        mhshGridCols.Add(strKey, objControl)
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' frm always supplies the percentage change; when ctrl is given, only ctrl's subtree is
    ''' resized and refonted.
    ''' </summary>
    Public Sub ResizeFormControls(frm As System.Windows.Forms.Control, Optional ctrl As System.Windows.Forms.Control = Nothing)

        'Handles form resize event
        'get the amount that the form was resized in terms of percentage
        'then decide what the font adjustment should be(in points) 

        Dim intControlHeightChanged, intControlWidthChanged, intFontChangeControlPercentage As Int32
        Dim intFontAdjustmentAmount As Single

        Try
            ' The Double result is rounded into Int32, e.g. a height going from 400 to 520 gives
            ' 30.
            intControlHeightChanged = ((frm.Height - Me.mintOrigFormHeight) / Me.mintOrigFormHeight) * 100
            intControlWidthChanged = ((frm.Width - Me.mintOrigFormwidth) / Me.mintOrigFormwidth) * 100

            'figure out which dimension moved more so we know which one to base our adjustment on
            If Math.Abs(intControlHeightChanged) >= Math.Abs(intControlWidthChanged) Then
                ' The axis that changed more drives the font, e.g. height +30% beats width +10%,
                ' so +30 is used.
                intFontChangeControlPercentage = intControlHeightChanged
            Else
                intFontChangeControlPercentage = intControlWidthChanged
            End If

            'depending on how much of a change occured in the dimension chosen above, figure out how to adjust the font
            Select Case True

                ' Cases are tried in order, so exactly 0 hits the first case. Each 20-point band
                ' shifts fonts by one point, capped at ±4, e.g. +30 adds 1 point and -45 takes off
                ' 2.
                Case 0 >= intFontChangeControlPercentage And intFontChangeControlPercentage >= -20
                    intFontAdjustmentAmount = 0
                Case -21 >= intFontChangeControlPercentage And intFontChangeControlPercentage >= -40
                    intFontAdjustmentAmount = -1
                Case -41 >= intFontChangeControlPercentage And intFontChangeControlPercentage >= -60
                    intFontAdjustmentAmount = -2
                Case -61 >= intFontChangeControlPercentage And intFontChangeControlPercentage >= -80
                    intFontAdjustmentAmount = -3
                Case intFontChangeControlPercentage <= -81
                    intFontAdjustmentAmount = -4
                Case 0 <= intFontChangeControlPercentage And intFontChangeControlPercentage <= 20
                    intFontAdjustmentAmount = 0
                Case 21 <= intFontChangeControlPercentage And intFontChangeControlPercentage <= 40
                    intFontAdjustmentAmount = 1
                Case 41 <= intFontChangeControlPercentage And intFontChangeControlPercentage <= 60
                    intFontAdjustmentAmount = 2
                Case 61 <= intFontChangeControlPercentage And intFontChangeControlPercentage <= 80
                    intFontAdjustmentAmount = 3
                Case intFontChangeControlPercentage >= 81
                    intFontAdjustmentAmount = 4

            End Select

            'calculate new font sizes, new heights and widths
            If ctrl Is Nothing Then
                ' Without ctrl, the walk starts at the form's own child controls.
                ResizeControlHashtable(frm, mhshControls, intFontAdjustmentAmount)
            Else
                ResizeControlHashtable(ctrl, mhshControls, intFontAdjustmentAmount)
            End If

        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Only recorded controls are changed, and a control's children are walked only when the
    ''' control itself is recorded. Lookups read mhshControls directly.
    ''' </summary>
    Private Sub ResizeControlHashtable(ByRef ctrlMain As Control, hsh As System.Collections.Hashtable, intFontAdjustmentAmount As Single)
        'intFontAdjustmentAmount is used to increase or reduce the font sizes by a set number
        Try
            Dim objControl As MyControl
            Dim strKey As String = String.Empty
            Dim fntNewFont As System.Drawing.Font
            Dim sngNewCtrlFontSize As Single = 0
            Dim blnControlInList As Boolean = False
            Dim intForLoopCount As Int32 = 0

            For Each c As Control In ctrlMain.Controls
                intForLoopCount += 1
                If c.Name <> String.Empty Then
                    strKey = GetKey(c)
                    ' A control added after capture has no entry, so it and its subtree keep their
                    ' current size and font.
                    blnControlInList = mhshControls.ContainsKey(strKey)
                    If blnControlInList = True Then
                        objControl = mhshControls(strKey)

                        'Resize control
                        'If the autosize property of the textbox is set to true, it doesnt allow setting the height of the textbox.
                        If TypeOf c Is C1.Win.C1Input.C1TextBox And c.AutoSize = True Then
                            DirectCast(c, C1.Win.C1Input.C1TextBox).AutoSize = False
                        End If

                        ' Applies the stored fractions to the parent's current size, e.g. 0.2 of a
                        ' new 400-high parent gives 80.
                        c.Height = objControl.intOrigHeightRatio * c.Parent.Height
                        c.Width = objControl.intOrigWidthRatio * c.Parent.Width

                        'Set new Font 
                        sngNewCtrlFontSize = objControl.sngOrigFontSize + intFontAdjustmentAmount
                        ' Font sizes are always rebuilt from the captured size plus the
                        ' adjustment, so repeated resizes don't accumulate.
                        fntNewFont = New System.Drawing.Font(c.Font.Name, sngNewCtrlFontSize, objControl.fstOrigFontStyle)

                        'reposition
                        If Not TypeOf (c) Is usrTransactionEditLine Then
                            If Not TypeOf (c) Is usrPointOfSaleEditLine Then
                                ' Entries in the special lists keep their current coordinate
                                ' instead of the recomputed one.
                                If Not mlstControlsSpecialTop.Contains(strKey) Then
                                    c.Top = objControl.intOrigTop * c.Parent.Height
                                End If
                                If Not mlstControlsSpecialLeft.Contains(strKey) Then
                                    c.Left = objControl.intOrigLeft * c.Parent.Width
                                End If
                            End If
                        End If

                        Select Case True
                            Case TypeOf c Is C1.Win.C1List.C1Combo
                                Dim cbo As C1.Win.C1List.C1Combo
                                cbo = c
                                cbo.EditorFont = fntNewFont
                                cbo.Font = fntNewFont
                                cbo.ItemHeight = 0

                            Case TypeOf c Is ComboBox
                                Dim cbo As ComboBox
                                cbo = c
                                cbo.Font = fntNewFont

                            Case TypeOf c Is MonthCalendar
                                Dim cal As MonthCalendar
                                cal = c
                                cal.Font = fntNewFont
                                ' Size is reapplied after the font is set, so the ratio-based size
                                ' wins over any size change the font assignment causes.
                                cal.Height = objControl.intOrigHeightRatio * c.Parent.Height
                                cal.Width = objControl.intOrigWidthRatio * c.Parent.Width

                            Case TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid
                                Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                                Dim strName As String
                                grd = CType(c, C1.Win.C1FlexGrid.C1FlexGrid)
                                strName = grd.Name

                                ' Grid fonts switch to Tahoma at the adjusted size, with Fixed and
                                ' Subtotal0 cells in bold.
                                grd.Font = New System.Drawing.Font("Tahoma", sngNewCtrlFontSize)

                                grd.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).Font = New System.Drawing.Font("Tahoma", sngNewCtrlFontSize, System.Drawing.FontStyle.Bold)
                                grd.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Subtotal0).Font = New System.Drawing.Font("Tahoma", sngNewCtrlFontSize, System.Drawing.FontStyle.Bold)

                                'set data cell style font attributes
                                grd.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).Font = New System.Drawing.Font("Tahoma", sngNewCtrlFontSize)

                                grd.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Alternate).Font = New System.Drawing.Font("Tahoma", sngNewCtrlFontSize)

                                ' Header rows are re-fitted after the style fonts change.
                                Call SetFixedRowHeight(grd, intFontAdjustmentAmount)

                                For Each col As C1.Win.C1FlexGrid.Column In grd.Cols

                                    'build the COLUMN hash key and retrieve column
                                    strKey = grd.Parent.Name & "-" & grd.Name & "-" & col.Index

                                    If mhshGridCols.ContainsKey(strKey) Then
                                        ' Columns with no captured record keep their width; the
                                        ' rest get ratio times the grid's newly set width.
                                        col.Width = DirectCast(mhshGridCols.Item(strKey), MyControl).intOrigWidthRatio * grd.Width
                                    End If
                                Next

                            Case TypeOf c Is TabControl

                                Dim objTabControl As TabControl
                                objTabControl = CType(c, TabControl)
                                If objTabControl.TabPages.Count > 0 And Not objControl.objTag Is Nothing Then
                                    ' Inverts the captured ratio, e.g. new text height 15 over
                                    ' 0.65 gives a header height of about 23. Nothing changes if
                                    ' the ratio was never captured.
                                    Dim sizItem As Size = New Size(0, System.Windows.Forms.TextRenderer.MeasureText(objTabControl.TabPages(0).Text, fntNewFont).Height / CDbl(objControl.objTag))
                                    objTabControl.ItemSize = sizItem
                                    objTabControl.Font = fntNewFont
                                End If

                            Case Else
                                c.Font = fntNewFont
                        End Select

                    End If

                    ' Recursion passes the same adjustment, so nested controls all shift by the
                    ' same number of points.
                    If c.HasChildren And blnControlInList Then
                        ResizeControlHashtable(c, hsh, intFontAdjustmentAmount)
                    End If
                End If

            Next
        Catch

        End Try

    End Sub

    Private Sub SetFixedRowHeight(ctrlFlexGrid As C1.Win.C1FlexGrid.C1FlexGrid, intFontAdjustment As Single)

        'PURPOSE: Change the height of the label header of the column
        'based on the Adjustment font size before the form is resized 
        'within reason

        Try

            If ctrlFlexGrid.Rows.Fixed > 0 Then
                ' Auto-sizes rows 0 to Fixed-1 across all columns so the headers fit the new
                ' fixed-style font.
                ctrlFlexGrid.AutoSizeRows(0, 0, ctrlFlexGrid.Rows.Fixed - 1, ctrlFlexGrid.Cols.Count - 1, 0, C1.Win.C1FlexGrid.AutoSizeFlags.None)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts a fresh capture against a caller-given original size, measuring each control against
    ''' its real parent.
    ''' </summary>
    Public Sub GetInitialControlSizesBase(frm As System.Windows.Forms.Control, objOriginalSize As System.Drawing.Size)
        Me.mhshControls = New System.Collections.Hashtable
        Me.mhshGridCols = New System.Collections.Hashtable
        marlFlexGrids = New System.Collections.ArrayList

        Me.mintOrigFormHeight = objOriginalSize.Height
        Me.mintOrigFormwidth = objOriginalSize.Width

        Me.FillControlHashtable(frm)
    End Sub
    ''' <summary>
    ''' Treats the form's MinimumSize as its original size, so the percentage change and top-level
    ''' ratios are measured from that minimum.
    ''' </summary>
    Public Sub GetInitialControlSizesBase(frm As System.Windows.Forms.Control)
        Me.mhshControls = New System.Collections.Hashtable
        Me.mhshGridCols = New System.Collections.Hashtable
        marlFlexGrids = New System.Collections.ArrayList

        Me.mintOrigFormHeight = frm.MinimumSize.Height
        Me.mintOrigFormwidth = frm.MinimumSize.Width

        Me.FillControlHashtableBase(frm, True, False)
    End Sub
    ''' <summary>
    ''' Adds children that appeared under an already-recorded control, using that control's captured
    ''' size as the base.
    ''' </summary>
    Public Sub AppendControlHashtableBase(ByRef ctrlMain As Control)
        Me.FillControlHashtableBase(ctrlMain, False, True)
    End Sub

    ''' <summary>
    ''' Adds one child measured against the given parent.
    ''' </summary>
    Public Sub AppendControlHashtableBase(ctlChild As System.Windows.Forms.Control, ctlParent As System.Windows.Forms.Control)
        Me.FillControlHashtableChildParent(ctlChild, ctlParent)
    End Sub

    ''' <summary>
    ''' Unlike FillControlHashtable, ratios are taken against a chosen base size rather than always
    ''' the current parent.
    ''' </summary>
    Public Sub FillControlHashtableBase(ByRef ctrlMain As Control, Optional blnTopForm As Boolean = False, Optional blnAppending As Boolean = False)
        Try

            Dim strObjectName As String
            Dim sizBase As System.Drawing.Size

            Select Case True
                Case blnTopForm
                    ' At the top form, ratios use the stored original size instead of the form's
                    ' current size.
                    sizBase = New System.Drawing.Size(Me.mintOrigFormwidth, Me.mintOrigFormHeight)
                Case blnAppending
                    ' Requires ctrlMain to be recorded already; otherwise the cast fails and the
                    ' whole walk is abandoned by the catch.
                    sizBase = CType(Me.mhshControls(Me.GetKey(ctrlMain)), MyControl).sizOriginal
                Case Else
                    ' Nested calls pass no flags, so each child container is measured against its
                    ' own current size.
                    sizBase = ctrlMain.Size
            End Select

            For Each c As Control In ctrlMain.Controls

                If c.Name <> String.Empty Then

                    'get the name for the control, based on the name of the parent
                    strObjectName = GetKey(c)

                    ' Already-recorded controls keep their record, but their children are still
                    ' walked so new descendants get added.
                    If mhshControls.ContainsKey(strObjectName) Then
                        If c.HasChildren Then
                            FillControlHashtableBase(c)
                        End If

                    Else

                        ' Excluding a key skips that control and everything inside it.
                        If Not mlstControlsToExclude.Contains(strObjectName) Then

                            Dim objControl As New MyControl

                            objControl.strCtrlName = c.Name
                            objControl.strCtrlType = c.GetType().ToString
                            objControl.intOrigHeightRatio = c.Height / sizBase.Height
                            objControl.intOrigWidthRatio = c.Width / sizBase.Width
                            objControl.intOrigTop = c.Top / sizBase.Height
                            objControl.intOrigLeft = c.Left / sizBase.Width
                            objControl.sngOrigFontSize = c.Font.Size
                            objControl.fstOrigFontStyle = c.Font.Style
                            objControl.sizOriginal = c.Size

                            If TypeOf (c) Is TabControl Then
                                Dim tb As TabControl
                                tb = c
                                If tb.TabPages.Count > 0 Then
                                    ' ItemSize is 0 x 0 while the tab control has no window yet (set up from
                                    ' InitializeForm); its header is then the text with Padding above and below.
                                    Dim intTextHeight As Integer = System.Windows.Forms.TextRenderer.MeasureText(tb.TabPages(0).Text, c.Font).Height
                                    objControl.objTag = (intTextHeight / CDbl(If(tb.ItemSize.Height > 0, tb.ItemSize.Height, intTextHeight + 2 * tb.Padding.Y)))
                                End If
                            End If

                            If mhshControls.ContainsKey(strObjectName) = False Then
                                Me.mhshControls.Add(strObjectName, objControl)
                            End If

                            If TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then
                                Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                                Dim strName As String
                                grd = CType(c, C1.Win.C1FlexGrid.C1FlexGrid)
                                strName = c.Name

                                mblnFormHasGrid = True
                                marlFlexGrids.Add(grd)

                            End If


                            If c.HasChildren Then
                                FillControlHashtableBase(c)
                            End If
                        End If
                    End If
                End If

            Next

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Keys are "parent-name" for controls on the named form and "form-parent-name" for others, so
    ''' same-named controls under different parents or forms stay distinct.
    ''' </summary>
    Private Function GetKey(ctl As System.Windows.Forms.Control) As String

        ' Needs the control to sit on a form and have a parent; otherwise this throws and the
        ' caller's catch ends its walk.
        If ctl.FindForm.Name = Me.mstrFormName Then
            Return ctl.Parent.Name & "-" & ctl.Name
        Else
            Return ctl.FindForm.Name & "-" & ctl.Parent.Name & "-" & ctl.Name
        End If

    End Function

End Class
