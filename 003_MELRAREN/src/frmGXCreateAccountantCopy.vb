' Shows a dialog where the user picks a divider date and a target folder, then has mgrGXSyncUtils
' write an accountant's copy. InitializeForm runs the setup steps in a fixed order: base setup,
' captions, control setup, then default values. Any exception is recorded in glbError and reported
' as False. Save first runs a remittance check for the chosen date. It then creates the copy,
' reports the file's name and folder, broadcasts a preferences-changed message and closes the
' form.
Imports System.IO

Friend Class frmGXCreateAccountantCopy
    Implements IAEForm

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        ' Setup errors are stored in glbError and turned into a False result rather than thrown,
        ' so the caller decides how to report them.
        Try
            AESetupBase(Me)
            SetCaptions()
            SetControls()
            SetupForm()
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Private Sub SetCaptions()
        Me.Text = utlMsg.GetString(121777195) 'Create accountant copy
        lblDescription.Text = utlMsg.GetString(-774120973) 'Choose a date to divide the transactions from the ones that you can change to the ones the accountant can work on.
        lblDividerDate.Text = utlMsg.GetString(1380143900) 'Divider date
        btnSave.Text = utlMsg.GetString(-1153278512) 'Save
        btnCancel.Text = utlMsg.GetString(-942700859) 'Cancel
        lblBeforeHeader.Text = utlMsg.GetString(-1631388973) 'Before dividing date
        lblAfterHeader.Text = utlMsg.GetString(971230554) 'After dividing date
        lblBeforeDateDetails.Text = utlMsg.GetString(255128586) 'Before dividing date
        lblAfterDateDetails.Text = utlMsg.GetString(-105166433) 'After dividing date
        lblChooseDirectory.Text = utlMsg.GetString(547535057) 'Save to
    End Sub

    Private Sub SetControls()
        txtDividerDate.AESetup()
        ' The folder picker starts at the finance proxy's last opened directory.
        dirExtractTo.AESetup(prxFinance.LastOpenDirectory)
    End Sub

    Private Sub SetupForm()
        Dim ofyFiscalYear As clsGXFiscalYears

        ' The default divider date is the end of the fiscal year before the current one. With no
        ' previous year, today's date is used instead, and both are cut to the date part.
        ofyFiscalYear = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXFiscalYears.GetCurrentFiscalYear())

        utlForm.SetTabOnEnter(Me)

        If ofyFiscalYear IsNot Nothing Then
            txtDividerDate.AEValue = ofyFiscalYear.FiscalYearEnd.Date
        Else
            txtDividerDate.AEValue = Now.Date
        End If

        EnableForm(False)
    End Sub

    Private Sub EnableForm(ByVal blnComplete As Boolean)
        If blnComplete = False Then
            lblDescription.Visible = True
            lblDividerDate.Visible = True
            txtDividerDate.Visible = True
            btnSave.Visible = True
            btnCancel.Visible = True

            lblBeforeHeader.Visible = True
            lblAfterHeader.Visible = True
            lblVerticalLine.Visible = True
            lblHorizontalLine.Visible = True

            lblBeforeDateDetails.Visible = True
            lblAfterDateDetails.Visible = True

        End If

    End Sub

    Private Function CreateAccountantCopy() As Boolean
        Dim strFullFileName As String = String.Empty
        Dim ofmGXSyncUtils As New mgrGXSyncUtils

        ' If the manager call fails, no message or broadcast happens. strFullFileName is read
        ' afterwards to show where the copy was written.
        If Not ofmGXSyncUtils.CreateAccountantsCopy(txtDividerDate.AEValue, dirExtractTo.AEValue, strFullFileName) Then
            Return False
        End If

        ' The """" literals put the file name inside double quotes, and the folder is shown as a
        ' separate argument.
        utlMsg.ShowInformation(-690013705, """" & System.IO.Path.GetFileName(strFullFileName) & """", System.IO.Path.GetDirectoryName(strFullFileName))

        EnableForm(True)

        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iPreferencesChanged)

        Return True
    End Function

    Private Sub btnSave_agxClick(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A failed remittance check leaves the form open without creating anything.
        If Not mgrGXFiscalYears.CheckforOutstandingRemittances(txtDividerDate.AEValue, -941619448, 106144099, 81578046) Then
            Exit Sub
        End If

        If Not CreateAccountantCopy() Then
            ' The form stays open after a failure, so the user can change the date or folder and
            ' try again.
            glbError.ShowError()
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_agxClick(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lblPath1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Try
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
        Catch ex As Exception
            ' Do nothing!
        End Try
    End Sub

    Private Sub btnOK_agxClick(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
