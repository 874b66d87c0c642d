' Manages report display and the saved settings of report dialogs. agxReportViewer wraps either a
' section-report viewer form or a grid report form. It forwards Text, StartPosition, Show and
' ShowDialog to whichever form it holds, preferring the section-report viewer, and drops its
' reference when that form closes. agxReportSettings walks a dialog's control tree and collects
' each control's property name/value pairs into a StateofForm. It serializes that list with
' XmlSerializer into a clsGXReportOptions record keyed by report type, and on load deserializes it
' and writes the values back by reflection. Grid check marks are applied in a second pass through
' the shared GridState, and SuppressEvents stays raised while a load runs.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Viewer.Win
Imports System.ComponentModel
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Imports MELRAREN.Extensions


''' <summary>
''' After any of the setters runs, only one of the two fields refers to a form. An instance whose
''' forms are gone can be reused, because the setters build a new viewer when IsDisposed is true.
''' </summary>
Friend Class agxReportViewer
    Private WithEvents mfrmReportAR As frmReportViewer
    Private WithEvents mfrmReportGrid As frmReportGrid2

    Public Event Unloading()

    ''' <summary>
    ''' True when neither field refers to a usable form, including right after construction when
    ''' both are Nothing. The setters use this to decide whether a new viewer must be created.
    ''' </summary>
    Public ReadOnly Property IsDisposed As Boolean
        Get
            Return (mfrmReportAR Is Nothing OrElse mfrmReportAR.IsDisposed) _
                And (mfrmReportGrid Is Nothing OrElse mfrmReportGrid.IsDisposed)
        End Get
    End Property

    ''' <summary>
    ''' False when no form is held; otherwise true if either held form reports content.
    ''' </summary>
    Public ReadOnly Property HasContent As Boolean
        Get
            Return (mfrmReportAR IsNot Nothing AndAlso mfrmReportAR.HasContent) _
                Or (mfrmReportGrid IsNot Nothing AndAlso mfrmReportGrid.HasContent)
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes go to the section-report viewer when present, otherwise to the grid form.
    ''' With neither, the getter returns an empty string and the setter does nothing.
    ''' </summary>
    Public Property Text As String
        Get
            If Not mfrmReportAR Is Nothing Then
                Return mfrmReportAR.Text

            ElseIf Not mfrmReportGrid Is Nothing Then
                Return mfrmReportGrid.Text

            Else
                Return String.Empty

            End If
        End Get
        Set(value As String)
            If Not mfrmReportAR Is Nothing Then
                mfrmReportAR.Text = value

            ElseIf Not mfrmReportGrid Is Nothing Then
                mfrmReportGrid.Text = value

            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same preference order as Text; with no form held the getter reports Manual.
    ''' </summary>
    Public Property StartPosition As System.Windows.Forms.FormStartPosition
        Get
            If Not mfrmReportAR Is Nothing Then
                Return mfrmReportAR.StartPosition

            ElseIf Not mfrmReportGrid Is Nothing Then
                Return mfrmReportGrid.StartPosition

            Else
                Return System.Windows.Forms.FormStartPosition.Manual

            End If
        End Get
        Set(value As System.Windows.Forms.FormStartPosition)
            If Not mfrmReportAR Is Nothing Then
                mfrmReportAR.StartPosition = value

            ElseIf Not mfrmReportGrid Is Nothing Then
                mfrmReportGrid.StartPosition = value

            End If
        End Set
    End Property

    ''' <summary>
    ''' With no form held, nothing is shown.
    ''' </summary>
    Public Sub Show()
        If Not mfrmReportAR Is Nothing Then
            mfrmReportAR.Show()

        ElseIf Not mfrmReportGrid Is Nothing Then
            mfrmReportGrid.Show()

        End If
    End Sub

    ''' <summary>
    ''' The form is kept in a local before showing because closing it fires FormClosed, which sets
    ''' the field to Nothing. Comparing the field with the local afterwards detects that close, and
    ''' the local is then used to dispose the form, since closing a modal form does not dispose it.
    ''' Returns None when no form is held.
    ''' </summary>
    Public Function ShowDialog() As System.Windows.Forms.DialogResult
        If Not mfrmReportAR Is Nothing Then
            Dim frmAR As frmReportViewer = mfrmReportAR
            Dim resAR As System.Windows.Forms.DialogResult = frmAR.ShowDialog()
            If mfrmReportAR IsNot frmAR Then frmAR.Dispose()
            Return resAR

        ElseIf Not mfrmReportGrid Is Nothing Then
            Dim frmGrid As frmReportGrid2 = mfrmReportGrid
            Dim resGrid As System.Windows.Forms.DialogResult = frmGrid.ShowDialog()
            If mfrmReportGrid IsNot frmGrid Then frmGrid.Dispose()
            Return resGrid

        Else
            Return System.Windows.Forms.DialogResult.None

        End If
    End Function

    ''' <summary>
    ''' Closes each held form that is still alive and drops both references. Closing also raises the
    ''' FormClosed handlers, which clear the same fields.
    ''' </summary>
    Private Sub ClearViewers()
        If Not mfrmReportAR Is Nothing Then
            If Not mfrmReportAR.IsDisposed Then mfrmReportAR.Close()
            mfrmReportAR = Nothing
        End If
        If Not mfrmReportGrid Is Nothing Then
            If Not mfrmReportGrid.IsDisposed Then mfrmReportGrid.Close()
            mfrmReportGrid = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Used when switching from a grid report to a section report, so an existing section-report
    ''' viewer is not touched.
    ''' </summary>
    Private Sub ClearGridViewer()
        If Not mfrmReportGrid Is Nothing Then
            If Not mfrmReportGrid.IsDisposed Then mfrmReportGrid.Close()
            mfrmReportGrid = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A new viewer is created when no live form exists or when a grid form was showing; otherwise
    ''' the current viewer is reused. A report still in the Created state is run here. Only a report
    ''' that ends in Completed is attached to the viewer and given the title, so a report in any
    ''' other state leaves the viewer's document and caption as they were.
    ''' </summary>
    Public Sub SetActiveReport(ByVal objReport As IAEActiveReport, _
                      Optional ByVal strTitle As String = "")

        If strTitle = String.Empty Then

        End If

        If IsDisposed Then
            ClearViewers()
            mfrmReportAR = New frmReportViewer()
        Else
            If mfrmReportGrid IsNot Nothing Then
                ClearGridViewer()
                mfrmReportAR = New frmReportViewer()
            End If
        End If

        If objReport.agxState = GrapeCity.ActiveReports.SectionReport.ReportState.Created Then
            ' The clone is handed to the viewer before the original is run, so the copy is taken
            ' from the report as it was before the run.
            If utlReport.ShowDrillDowns Then
                mfrmReportAR.Report = objReport.agxClone
            End If
            objReport.agxRun()
        End If

        ' Checked after the run so that a report passed in already completed is shown without
        ' being run again.
        If objReport.agxState = GrapeCity.ActiveReports.SectionReport.ReportState.Completed Then
            mfrmReportAR.Viewer1.Document = objReport.agxDocument

            mfrmReportAR.Text = strTitle
        End If

    End Sub

    ''' <summary>
    ''' Chooses the viewer the same way as SetActiveReport, but shows an already generated document
    ''' directly and always applies the title.
    ''' </summary>
    Public Sub SetActiveReportDocument(ByVal objDocument As GrapeCity.ActiveReports.Document.SectionDocument, _
                      Optional ByVal strTitle As String = "")


        If IsDisposed Then
            ClearViewers()
            mfrmReportAR = New frmReportViewer()
        Else
            If mfrmReportGrid IsNot Nothing Then
                ClearGridViewer()
                mfrmReportAR = New frmReportViewer()
            End If
        End If

        mfrmReportAR.Viewer1.Document = objDocument
        mfrmReportAR.Text = strTitle

    End Sub

    ''' <summary>
    ''' Any existing form, including an earlier grid form, is closed first. The passed form is then
    ''' held here and is closed by this wrapper on the next switch.
    ''' </summary>
    Public Sub SetGridReport(ByVal frm As frmReportGrid2)

        ClearViewers()
        mfrmReportGrid = frm

    End Sub

    ''' <summary>
    ''' Clearing the reference here is what lets IsDisposed and ShowDialog see that the user closed
    ''' the form.
    ''' </summary>
    Private Sub mfrmReportAR_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles mfrmReportAR.FormClosed
        mfrmReportAR = Nothing
    End Sub

    Private Sub mfrmReportGrid_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles mfrmReportGrid.FormClosed
        mfrmReportGrid = Nothing
    End Sub

End Class

''' <summary>
''' All members are shared; the saved state lives as an XML string in one clsGXReportOptions record
''' per report type.
''' </summary>
Public Class agxReportSettings

    ''' <summary>
    ''' A mutable pair with a parameterless constructor and settable properties, which XmlSerializer
    ''' needs to write the key and value and read them back.
    ''' </summary>
    Public Class MyKeyValuePair(Of Tkey, TValue)

        Public Property Key As Tkey

        Public Property Value As TValue

        Public Sub New()

        End Sub

        Public Sub New(key As Tkey, value As TValue)
            Me.Key = key
            Me.Value = value
        End Sub


    End Class

    Private Class AgxSerialize
        Implements IXmlSerializable

        Public Function GetSchema() As Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
            Return Nothing
        End Function

        Public Sub ReadXml(reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml


        End Sub

        Public Sub WriteXml(writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml

        End Sub

    End Class

    ''' <summary>
    ''' Property name/value pairs for one control. Order is kept, and it decides the order in which
    ''' LoadStateOfControl sets the properties.
    ''' </summary>
    Public Class StateofControl
        Inherits List(Of MyKeyValuePair(Of String, Object))

        Public Sub AddNew(ByVal key As String, ByVal value As Object)

            Dim Obj As New MyKeyValuePair(Of String, Object)
            Obj.Key = key
            Obj.Value = value
            MyBase.Add(Obj)

        End Sub

    End Class

    ''' <summary>
    ''' Holds one entry per saved control, keyed by control name. The string indexer scans the list
    ''' and returns the first match, so with duplicate names only the first entry is restored. A
    ''' missing name throws KeyNotFoundException, which LoadStateOfControl relies on to skip
    ''' controls that were never saved; the inherited integer indexer is still available.
    ''' </summary>
    Public Class StateofForm
        Inherits List(Of MyKeyValuePair(Of String, StateofControl))

        Public Sub AddNew(ByVal key As String, ByVal value As StateofControl)

            Dim Obj As New MyKeyValuePair(Of String, StateofControl)
            Obj.Key = key
            Obj.Value = value
            MyBase.Add(Obj)

        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As StateofControl
            Get
                For Each objPair In Me
                    If key = objPair.Key Then
                        Return objPair.Value
                    End If
                Next
                Throw New Collections.Generic.KeyNotFoundException
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Maps each grid found during a load to its saved check marks. LoadStateOfControl fills it,
    ''' LoadGridState reads it after every other control is restored, and LoadState clears it at the
    ''' start of each load.
    ''' </summary>
    Private Shared mGridState As Dictionary(Of System.Windows.Forms.Control, StateofControl) = New Dictionary(Of System.Windows.Forms.Control, StateofControl)

    Private Shared Property GridState() As Dictionary(Of System.Windows.Forms.Control, StateofControl)
        Get
            Return mGridState
        End Get
        Set(value As Dictionary(Of System.Windows.Forms.Control, StateofControl))
            mGridState = value
        End Set
    End Property

    ''' <summary>
    ''' Raised for the whole of LoadState so that code reading SuppressEvents can ignore change
    ''' events caused by the property writes.
    ''' </summary>
    Private Shared mblnSuppressEvents As Boolean = False

    Friend Shared ReadOnly Property SuppressEvents As Boolean
        Get
            Return mblnSuppressEvents
        End Get
    End Property


    ''' <summary>
    ''' Walks the tree depth first and calls act on each child before its parent, so the starting
    ''' control is visited last. Controls implementing one of the four value-control interfaces are
    ''' treated as leaves, and their inner controls are never visited. Example: form F holding panel
    ''' P, which holds text box T and then value control V, is visited as T, V, P, F.
    ''' </summary>
    Private Shared Sub EnumerateControls(ByVal ctrlStart As System.Windows.Forms.Control, _
                                         ByVal act As Action(Of System.Windows.Forms.Control))

        If TypeOf (ctrlStart) Is GARDENIA.IAEValueControlDate Or _
            TypeOf (ctrlStart) Is GARDENIA.IAEValueControlDecimal Or _
            TypeOf (ctrlStart) Is GARDENIA.IAEValueControlInteger Or _
            TypeOf (ctrlStart) Is GARDENIA.IAEValueControlString Then

            act.Invoke(ctrlStart)

        Else
            For Each c In ctrlStart.Controls
                EnumerateControls(c, act)
            Next
            act.Invoke(ctrlStart)
        End If

    End Sub

    Public Class Helpers


        ''' <summary>
        ''' Restores a form from the settings stored for intReportType, and changes nothing when no
        ''' record exists. A failure such as malformed XML is reported through glbError, and
        ''' controls already written before the failure keep their new values.
        ''' </summary>
        Public Shared Sub LoadState(ByVal f As Form, ByVal intReportType As Integer)
            Try
                mblnSuppressEvents = True
                'Restore state

                If GridState.Count > 0 Then
                    GridState.Clear()
                End If

                Dim objGXReportOptions As clsGXReportOptions = prvGXReportOptions.GetByKey(intReportType)
                If objGXReportOptions IsNot Nothing Then
                    Dim objStateofForm As StateofForm
                    Using reader As New System.IO.StringReader(objGXReportOptions.ReportSettings)
                        Dim serialize As New XmlSerializer(GetType(StateofForm))
                        objStateofForm = DirectCast(serialize.Deserialize(reader), StateofForm)
                    End Using

                    ' Each control looks itself up by name in the saved state. Grids are only
                    ' queued at this point, because their check marks are set in LoadGridState
                    ' once all other values are in place.
                    EnumerateControls(f, Sub(c) LoadStateOfControl(c, objStateofForm))
                    If GridState.Count > 0 Then
                        LoadGridState()
                    End If
                End If

            Catch ex As Exception
                Call glbError.SetError(ex, -1, "", "", "")
                Call glbError.ShowError()

            Finally

                ' Reset in Finally so that a failed load cannot leave events suppressed.
                mblnSuppressEvents = False

            End Try

        End Sub

        ''' <summary>
        ''' Captures the current control values of frm and stores them as XML under intReportType.
        ''' An existing record is updated and a missing one inserted, each only when the options
        ''' object passes its validity check. Errors are swallowed, so the caller is not told when a
        ''' save fails.
        ''' </summary>
        Public Shared Sub SaveState(ByVal frm As Form, ByVal intReportType As Integer)
            Try
                Dim objStateofForm As New StateofForm
                EnumerateControls(frm, Sub(c) SaveStateOfControl(c, objStateofForm))
                ' EnumerateControls visits the form last, so reversing puts the form's own entry
                ' first. LoadStateOfControl reads that entry back as item 0 to recognise the form
                ' by name.
                objStateofForm.Reverse()

                Dim objGXReportOptions As New clsGXReportOptions
                objGXReportOptions.ReportType = intReportType

                Dim strSettings As New StringBuilder

                Using writer As New IO.StringWriter(strSettings)
                    Dim serialize As New XmlSerializer(GetType(StateofForm))
                    serialize.Serialize(writer, objStateofForm)
                    objGXReportOptions.ReportSettings = writer.ToString
                End Using

                If prvGXReportOptions.Exists(intReportType) Then
                    If objGXReportOptions.IsValidForUpdate Then
                        prvGXReportOptions.Update(objGXReportOptions)
                    End If
                Else
                    If objGXReportOptions.IsValidForInsert Then
                        prvGXReportOptions.Insert(objGXReportOptions)
                    End If
                End If

            Catch ex As Exception
            End Try


        End Sub

    End Class

    ''' <summary>
    ''' Children of an agxDateRange, directly or one level deeper, are skipped because the range
    ''' control stores their values through AEValueList. Value controls store only AEValue, and date
    ''' ranges only AEValueList; the value is omitted when it is DBNull, but the entry is still
    ''' added. Every other control, containers and the form included, gets a fixed set of reflected
    ''' properties in a fixed order, which is also the order in which they are written back.
    ''' </summary>
    Private Shared Sub SaveStateOfControl(ByVal c As System.Windows.Forms.Control, objFormState As StateofForm)

        Dim objStateofControl As New StateofControl
        Dim objPInfo As System.Reflection.PropertyInfo
        Dim t As Type = c.GetType

        If TypeOf (c.Parent) Is agxDateRange OrElse
            (c.Parent IsNot Nothing AndAlso TypeOf (c.Parent.Parent) Is agxDateRange) Then
            ' Do Nothing
        ElseIf TypeOf (c) Is GARDENIA.IAEValueControlDate Or _
            TypeOf (c) Is GARDENIA.IAEValueControlDecimal Or _
            TypeOf (c) Is GARDENIA.IAEValueControlInteger Or _
            TypeOf (c) Is GARDENIA.IAEValueControlString Then
            objPInfo = t.GetProperty("AEValue")
            If Not objPInfo Is Nothing AndAlso Not System.DBNull.Value.Equals(objPInfo.GetValue(c, Nothing)) Then
                objStateofControl.AddNew("AEValue", objPInfo.GetValue(c, Nothing))
            End If
            objFormState.AddNew(c.Name, objStateofControl)
        ElseIf TypeOf (c) Is agxDateRange Then
            objPInfo = t.GetProperty("AEValueList")
            If Not objPInfo Is Nothing AndAlso Not System.DBNull.Value.Equals(objPInfo.GetValue(c, Nothing)) Then
                objStateofControl.AddNew("AEValueList", objPInfo.GetValue(c, Nothing))
            End If
            objFormState.AddNew(c.Name, objStateofControl)


        Else
            ' Matched by exact type name, so a subclass of agxFlexGrid is not handled here. Each
            ' row checked in column 1 is stored with the text of column 0 as key and the row
            ' number as value, and the nested list goes under the key "agxFlexGrid", which
            ' LoadStateOfControl looks for. Example: "North" checked at row 2 and "South" at row 4
            ' give the pairs ("North", 2) and ("South", 4).
            If t.Name = "agxFlexGrid" Then 'Save check marks

                Dim objGrid As New agxFlexGrid
                objGrid = c

                Dim objStateofControlNew As New StateofControl
                Dim r As Integer

                For r = objGrid.agxFirstRow To objGrid.agxLastRow
                    If objGrid.agxGetCellCheck(r, 1) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                        objStateofControlNew.AddNew(objGrid(r, 0).ToString, r)
                    End If

                Next
                objStateofControl.AddNew(c.GetType.Name, objStateofControlNew)
            End If

            ' The explicit from and to dates are stored only when the selection value is 0. A
            ' control without agxDateRangeSelectedValueInteger keeps the initial Custom value for
            ' this test.
            Dim AgxDateRangeSelItem As agxDateRange.menmDateRanges = agxDateRange.menmDateRanges.Custom
            objPInfo = t.GetProperty("agxDateRangeSelectedValueInteger")
            If Not objPInfo Is Nothing Then
                Dim objTemp As Object = objPInfo.GetValue(c, Nothing)
                objStateofControl.AddNew("agxDateRangeSelectedValueInteger", objTemp)
                AgxDateRangeSelItem = objTemp
            End If


            If AgxDateRangeSelItem = 0 Then
                objPInfo = t.GetProperty("agxDateFrom")
                If Not objPInfo Is Nothing Then
                    objStateofControl.AddNew("agxDateFrom", objPInfo.GetValue(c, Nothing))
                End If
                objPInfo = t.GetProperty("agxDateTo")
                If Not objPInfo Is Nothing Then
                    objStateofControl.AddNew("agxDateTo", objPInfo.GetValue(c, Nothing))
                End If
            End If

            objPInfo = t.GetProperty("agxSelectedIndex")
            If Not objPInfo Is Nothing Then
                objStateofControl.AddNew("agxSelectedIndex", objPInfo.GetValue(c, Nothing))
            End If

            ' Text is saved for every type except C1TextBox, though LoadStateOfControl writes it
            ' back only to TextBoxBase controls.
            If t.Name <> "C1TextBox" Then
                objPInfo = t.GetProperty("Text")
                If Not objPInfo Is Nothing Then
                    objStateofControl.AddNew("Text", objPInfo.GetValue(c, Nothing))
                End If

            End If
            objPInfo = t.GetProperty("Checked")
            If Not objPInfo Is Nothing Then
                objStateofControl.AddNew("Checked", objPInfo.GetValue(c, Nothing))
            End If
            objPInfo = t.GetProperty("SelectedIndex")
            If Not objPInfo Is Nothing Then
                objStateofControl.AddNew("SelectedIndex", objPInfo.GetValue(c, Nothing))
            End If
            objPInfo = t.GetProperty("Enabled")
            If Not objPInfo Is Nothing Then
                objStateofControl.AddNew("Enabled", objPInfo.GetValue(c, Nothing))
            End If
            objPInfo = t.GetProperty("Tag")
            If Not objPInfo Is Nothing Then
                Dim objTag As Object = objPInfo.GetValue(c, Nothing)
                If objTag IsNot Nothing Then objStateofControl.AddNew("Tag", objTag)
            End If
            objPInfo = t.GetProperty("Value")
            If Not objPInfo Is Nothing AndAlso Not System.DBNull.Value.Equals(objPInfo.GetValue(c, Nothing)) Then
                objStateofControl.AddNew("Value", objPInfo.GetValue(c, Nothing))
            End If

            objFormState.AddNew(c.Name, objStateofControl)
        End If

    End Sub

    ''' <summary>
    ''' Sets each stored property on the control by reflection, in stored order, and ignores stored
    ''' keys with no matching property. A missing entry, or a property that fails to set, ends the
    ''' work for that control through the empty Catch, so its remaining properties are not applied.
    ''' </summary>
    Private Shared Sub LoadStateOfControl(ByVal c As System.Windows.Forms.Control, objStateofForm As StateofForm)

        Dim objStateofControl As StateofControl
        Dim objPInfo As System.Reflection.PropertyInfo
        Dim t As Type = c.GetType

        Try
            objStateofControl = objStateofForm(c.Name)
            mblnSuppressEvents = True

            ' Item 0 is the form's own entry because SaveState reversed the list. On this one
            ' form, date edits keep their current values.
            If objStateofForm(0).Key = "frmIncExpRptDlg" Then
                If t.IsTypeOrSubclassOf(GetType(GARDENIA.AEDateEdit)) Then
                    Return
                End If
            End If

            If t.IsTypeOrSubclassOf(GetType(System.Windows.Forms.Label)) Then
                Return
            End If

            ' Removing entries changes only the deserialized copy in memory, not the stored
            ' settings.
            If t.IsTypeOrSubclassOf(GetType(GARDENIA.AEDateEdit)) Then
                'remove text and agxText from state ... dates don't need to be reset.
                objStateofControl.RemoveAll(Function(X) X.Key = "Text")
                objStateofControl.RemoveAll(Function(X) X.Key = "agxText")
            End If

            If Not t.IsTypeOrSubclassOf(GetType(TextBoxBase)) Then
                'Only reset the text for textboxbase
                objStateofControl.RemoveAll(Function(X) X.Key = "Text")
                objStateofControl.RemoveAll(Function(X) X.Key = "agxText")
            End If

            For Each j In objStateofControl
                If j.Key = "agxFlexGrid" Then 'agxGetCellCheck
                    'Keep the grid's check marks for LoadGridState
                    Dim objStateofControlNew As New StateofControl
                    objStateofControlNew.AddNew(j.Key, j.Value)
                    ' The grid control itself is the dictionary key, so LoadGridState can reach it
                    ' without another lookup.
                    GridState.Add(c, objStateofControlNew)
                Else
                    objPInfo = t.GetProperty(j.Key)
                    If Not objPInfo Is Nothing Then
                        objPInfo.SetValue(c, j.Value, Nothing)
                    End If
                End If

            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs as the second pass for grids and matches saved rows by the text in column 0, not by row
    ''' number, so check marks follow their rows even if the grid's order or length has changed.
    ''' Each row from the first to the last is set checked or unchecked, and scanning stops at the
    ''' first row whose column 0 is Nothing, leaving later rows untouched. Example: saved keys
    ''' "North" and "South" with rows North, East, South give checked, unchecked, checked.
    ''' </summary>
    Private Shared Sub LoadGridState()
        Dim objGrid As agxFlexGrid
        Dim objStateofControl As New StateofControl
        Dim objLst As New List(Of String)

        For Each kvp As KeyValuePair(Of System.Windows.Forms.Control, StateofControl) In GridState
            objGrid = kvp.Key
            ' The key list is rebuilt for each grid so that names saved for one grid do not check
            ' rows in another.
            objLst.Clear()
            For Each objPair In kvp.Value 'Get the value of grid from this list .. then search the grid for that value.
                objStateofControl = DirectCast(objPair.Value, StateofControl)
                For Each j In objStateofControl
                    objLst.Add(j.Key)
                Next
                Dim r As Integer
                For r = objGrid.agxFirstRow To objGrid.agxLastRow
                    If objGrid(r, 0) Is Nothing Then Exit For
                    Dim strRow As String = objGrid(r, 0).ToString
                    If strRow = objLst.Find(Function(x) x = strRow) Then
                        objGrid.agxSetCellCheck(r, 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
                    Else
                        objGrid.agxSetCellCheck(r, 1, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                    End If
                Next

            Next


        Next


    End Sub

    Private Shared mDateOptions As New List(Of System.Windows.Forms.Control)

End Class
