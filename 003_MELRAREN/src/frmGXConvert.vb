' Converts an older .aga data file into a new .agex file through a form where the user picks the
' source, picks or accepts a destination, then starts the conversion. Choosing a source also fills
' in a default destination, so the two path labels are the state shared by the dialogs and the
' conversion. The conversion connects to the source, checks its version and year end, and runs
' AEDB.AEImport.Convert. Convert raises progress events that drive a progress form held in a
' field, and any problems it reports are shown in a report viewer built from the returned rows.
Imports System.IO

Friend Class frmGXConvert
    Inherits MELRAREN.frmBase

    ''' <summary>
    ''' Declared WithEvents so its UpdateProgressBegin, UpdateProgress and UpdateProgressDone events
    ''' reach the handlers below; it exists only during one DoConvert call and is cleared in that
    ''' call's Finally block.
    ''' </summary>
    Private WithEvents mobjConvert As AEDB.AEImport = Nothing
    ''' <summary>
    ''' Created by the begin event and cleared by the done event or by the exception handler in
    ''' DoConvert, so it is Nothing between conversions.
    ''' </summary>
    Private mfrmProgress As frmProgress = Nothing

    ''' <summary>
    ''' Returns False after recording the error with glbError when setup, string loading or control
    ''' reset throws, leaving the caller to report it.
    ''' </summary>
    Public Function InitializeForm() As Boolean
        Try
            AESetupBase(Me)
            Call SetGUIStrings()
            Call SetControls()
        Catch excep As Exception
            Call glbError.SetError(excep, -1, "", "", "")
            InitializeForm = False
            Exit Function
        End Try
        InitializeForm = True
    End Function

    Private Sub SetGUIStrings()
        Me.Text = utlMsg.GetString(727079456, "", "", "")

        Me.lblOld.agxText = utlMsg.GetString(606887961, "", "", "")
        Me.lblNew.agxText = utlMsg.GetString(-1315426390, glbConstants.CurrentVersionString, "", "")

        btnOld.Text = utlMsg.GetString(2131775703, "", "", "")
        btnNew.Text = utlMsg.GetString(921922108, "", "", "")
        btnConvert.Text = utlMsg.GetString(-1719518605, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
    End Sub

    Private Sub SetControls()
        ' Both paths start empty, and GetFileSavePath, OpenDialog and SaveDialog test their length
        ' to choose between a preset file name and the local data folder.
        lblOldPath.agxText = String.Empty
        lblNewPath.agxText = String.Empty
    End Sub

    ''' <summary>
    ''' With a source chosen, proposes the source path passed through ChangeExtension with .agex;
    ''' otherwise falls back to the local data path.
    ''' </summary>
    Private Function GetFileSavePath() As String
        If lblOldPath.agxText.Length > 0 Then
            GetFileSavePath = utlCmn.ChangeExtension(lblOldPath.agxText, ".agex")
        Else
            GetFileSavePath = utlLocal.GetLocalDataPath(String.Empty)
        End If
    End Function

    ''' <summary>
    ''' Both arguments are replaced from the path labels before use, so the button passes empty
    ''' strings. The source goes to Convert as a bare file name while the destination keeps its full
    ''' path.
    ''' </summary>
    Private Sub DoConvert(ByVal strSource As String, ByVal strDestFile As String)

        If Not (IO.File.Exists(lblOldPath.agxText)) Then
            Call utlMsg.ShowMessage(-2006065377, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Exit Sub
        End If

        strSource = Path.GetFileName(lblOldPath.agxText)
        strDestFile = lblNewPath.agxText

        ' SaveDialog turns off its overwrite prompt, so this check is what stops the conversion
        ' from writing over an existing destination.
        If IO.File.Exists(strDestFile) Then
            Call utlMsg.ShowMessage(1842907945, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Exit Sub
        End If

        Dim objDataView As DataView = Nothing
        Dim blnSuccess As Boolean
        Dim blnProblem As Boolean
        Dim strError As String

        ' When the connection fails nothing further happens and no message is shown.
        If AEDB.AEImport.ConnectAGA(lblOldPath.agxText) Then

            Try

                mobjConvert = New AEDB.AEImport

                ' Returning from inside the Try still runs the Finally block, so the source
                ' connection is dropped when the file is rejected.
                If Not (mobjConvert.IsValidVersion()) Then
                    utlMsg.ShowMessage(-2006065377, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                    Exit Sub
                ElseIf Not (mobjConvert.IsValidYearEnd()) Then
                    utlMsg.ShowMessage(-30448285, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                    Exit Sub
                End If

                strError = String.Empty

                ' When Convert itself returns False, no message or report follows. Otherwise
                ' blnSuccess chooses between opening the new database and showing the stored
                ' error, and blnProblem adds the problem report in either case.
                If (mobjConvert.Convert(strSource, strDestFile, glbCulture.Language, blnSuccess, blnProblem, strError, objDataView)) Then

                    If (blnSuccess = True) Then
                        Call utlGXDatabase.OpenDatabase(strDestFile, False, False)
                        If (blnProblem) Then
                            GenerateConversionErrorReport(objDataView, blnSuccess, strError, strDestFile)
                        Else
                            Call utlMsg.ShowMessage(-807871852, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                        End If
                    Else
                        Call glbError.ShowError()
                        If (blnProblem) Then
                            GenerateConversionErrorReport(objDataView, blnSuccess, strError, strDestFile)
                        End If
                    End If

                End If

            Catch excep As Exception
                ' An exception can interrupt the conversion before the done event fires, so any
                ' progress form still open is closed here.
                If mfrmProgress IsNot Nothing Then
                    Call mfrmProgress.Close()
                    mfrmProgress = Nothing
                End If
                Call glbError.SetError(excep, -1, "", "", "")
                Call glbError.ShowError()
            Finally
                ' Runs on every exit from the Try, including the early returns above, closing the
                ' database opened after a successful conversion and releasing the source
                ' connection.
                Call utlGXDatabase.CloseDatabase()
                Call AEDB.AEImport.DisconnectAGA()
                mobjConvert = Nothing
            End Try

        End If

    End Sub

    Private Sub mobjConvert_UpdateProgressBegin() Handles mobjConvert.UpdateProgressBegin
        mfrmProgress = New frmProgress()
        Call mfrmProgress.InitializeForm(-1946059914, 41, modProg.ProgressBarTypeEnum.ImportTypeProgBar)
        Call mfrmProgress.Show()
    End Sub

    Private Sub mobjConvert_UpdateProgress(ByVal strMessage As String) Handles mobjConvert.UpdateProgress
        Call mfrmProgress.SetMessage(strMessage)
        Call mfrmProgress.UpdateProgress()
    End Sub

    ''' <summary>
    ''' Closes the progress form and clears the field so the next conversion's begin event creates a
    ''' fresh one.
    ''' </summary>
    Private Sub mobjConvert_UpdateProgressDone(ByVal strMessage As String) Handles mobjConvert.UpdateProgressDone
        Call mfrmProgress.SetMessage(strMessage)
        Call mfrmProgress.UpdateProgressDone()
        Call mfrmProgress.Close()
        mfrmProgress = Nothing
    End Sub

    ''' <summary>
    ''' Builds the report from the rows returned by Convert, shows it modally, and disposes both the
    ''' report and the viewer even when running the report throws.
    ''' </summary>
    Friend Sub GenerateConversionErrorReport(ByVal objData As DataView, ByVal blnSuccess As Boolean, ByVal strErrorMessage As String, ByVal strFileName As String)

        Dim objReport As rptConversionReport
        Dim frmViewer As frmReportViewer

        objReport = New rptConversionReport()
        frmViewer = New frmReportViewer()

        objReport.ConversionSuccessful = blnSuccess
        objReport.ErrorExpMessage = strErrorMessage
        objReport.FileLocation = utlMsg.GetString(-477993753, strFileName, "", "")

        objReport.DataSource = objData
        objReport.DataMember = "Table"

        Try
            ' The report is run first so its Document holds the generated pages before it is
            ' handed to the viewer.
            objReport.Run()

            frmViewer.Text = utlMsg.GetString(-774874683, "", "", "")
            frmViewer.Viewer1.Document = objReport.Document
            frmViewer.ShowDialog()

        Catch excep As Exception
            Call glbError.SetError(excep, -1, "", "", "")
            Call glbError.ShowError()
        Finally
            frmViewer.Dispose()
            objReport.Dispose()
        End Try

    End Sub

    Private Sub OpenDialog()
        Using frmFile As New OpenFileDialog()
            frmFile.Filter = utlMsg.GetString(-1112013133, "", "", "") & " " & _
                            utlCmn.FileFilter(".aga")

            frmFile.Title = utlMsg.GetString(140573147, "", "", "")

            If lblOldPath.agxText.Length > 0 Then
                'Show the file name if we clicked to change the value'
                frmFile.FileName = lblOldPath.agxText
            Else
                'Directory is the same each time if we cancel that is until a new file is Imported successfully.'
                frmFile.InitialDirectory = utlLocal.GetLocalDataPath(String.Empty)
            End If

            ' Cancelling leaves both path labels unchanged, and leaving through Exit Sub inside
            ' Using still disposes the dialog.
            If Not frmFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then Exit Sub

            lblOldPath.agxText = frmFile.FileName

            ' Picking a new source always resets the destination to the proposed default,
            ' discarding any earlier choice made in SaveDialog.
            lblNewPath.agxText = GetFileSavePath()
        End Using
        Exit Sub

    End Sub

    Private Sub SaveDialog()
        Using frmFile As New SaveFileDialog()
            frmFile.Filter = utlMsg.GetString(-1996526840, glbConstants.CurrentVersionString, "", "") & " " & _
                            utlCmn.FileFilter(".agex")

            frmFile.Title = utlMsg.GetString(85071456, glbConstants.CurrentVersionString, "", "")
            frmFile.DefaultExt = ".agex"

            If lblNewPath.agxText.Length > 0 Then
                frmFile.FileName = lblNewPath.agxText
            Else
                frmFile.InitialDirectory = utlLocal.GetLocalDataPath(String.Empty)
            End If

            frmFile.OverwritePrompt = False

            If frmFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                lblNewPath.agxText = frmFile.FileName
            End If
        End Using

    End Sub

    Private Sub btnConvert_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        DoConvert(String.Empty, String.Empty)
    End Sub

    Private Sub btnOld_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOld.Click
        OpenDialog()
    End Sub

    Private Sub btnNew_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        SaveDialog()
    End Sub

    Private Sub btnClose_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
