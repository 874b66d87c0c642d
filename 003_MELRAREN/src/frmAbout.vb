' Fills an About dialog with localized captions and with version, licensing, payroll, data-file,
' repair and backup details, all while the form loads. The System tab is filled later, only once
' per form instance, the first time that tab is selected, because it queries machine details
' through mgrGXSystemInfo. Buttons open fixed data folders in Explorer or open a separate
' file-search form, and any error from starting Explorer goes to the shared glbError handler.
Imports System.Diagnostics
Imports System.ComponentModel
Imports mgr = MELRAREN.mgrGXStatic

Friend Class frmAbout
    Inherits frmBase

    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AESetupBase(Me)
        Cursor.Current = Cursors.WaitCursor
        SetGUIStrings()
        ' This runs after SetGUIStrings, so it replaces the window title that SetGUIStrings set.
        Text = utlMsg.GetString(1272807496, "", "", "")

        ' The custom numeric format inserts a hyphen before the last two digits, so 202603 is
        ' shown as "2026-03".
        lblVersion.Text = 202603.ToString("####-##")
        lblBuild.Text = Application.ProductVersion
        lblSerialNo.Text = mgrGXActivation.FullSerialNumber

        ' Payroll module
        If mgrGXActivation.PayrollActivationMode = mgr.genmPayrollActivationMode.Activated Then
            lblPayrollModule.Text = mgr.StText(mgr.genmSStatic.YesNo, "Y")

            ' If no versions are available, the latest-version label keeps its designer text.
            If prxCRA.HasVersions Then
                lblLatestPayrollVersion.Text = prxCRA.LatestVersion.ToString("d")
            End If
        Else
            lblPayrollModule.Text = mgr.StText(mgr.genmSStatic.YesNo, "N")
            lblLatestPayrollVersion.Text = String.Empty
        End If

        lblAppDir.Text = utlCmn.GetExecutablePath
        lblCurrDataFile.Text = glbConnections.Connection.FileName
        Dim dtmLastRepairedTime As DateTime
        ' In a beta build, a localized tag in square brackets is added after the data file name.
        If mgrGXSystemSettings.Settings.IsBetaVersion Then lblCurrDataFile.Text &= " [" & utlMsg.GetString(-420061054, "", "", "") & "]"

        dtmLastRepairedTime = prvGXRepairLog.GetLastRepairedDate()
        ' cndtEmptyDate serves as the "never repaired" value, and in that case the repaired-date
        ' label is left unchanged.
        If dtmLastRepairedTime <> glbConstants.cndtEmptyDate Then
            lblRepairedDate.Text = dtmLastRepairedTime.ToShortDateString
        End If

        '   Set divider date label and value based on application mode.
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            ' The Accountant mode and the client mode with a dividing date fill the same three
            ' labels and differ only in the status string. There is no Case Else, so any other
            ' mode leaves all three labels as designed.
            Case mgrGXStatic.genmApplicationMode.Accountant
                lblStatus.Text = utlMsg.GetString(1836746627, "", "", "")
                lblDividerDate.Text = mgrGXSystemSettings.Settings.DividerDate.ToString("d")
                lblGuid.Text = mgrGXSystemSettings.Settings.AccountantCopyID

            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                lblStatus.Text = utlMsg.GetString(1951889530, "", "", "")
                lblDividerDate.Text = mgrGXSystemSettings.Settings.DividerDate.ToString("d")
                lblGuid.Text = mgrGXSystemSettings.Settings.AccountantCopyID

            ' With no dividing date, the divider date label is not assigned and the copy ID is
            ' cleared.
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
                lblStatus.Text = utlMsg.GetString(1951889530, "", "", "")
                lblGuid.Text = String.Empty
        End Select

        ' The date and time are shown only when a backup time has been recorded. Otherwise both
        ' the time and location labels keep their designer text.
        If mgrGXSystemSettings.Settings().LastBackedUpTime <> glbConstants.cndtEmptyDate Then
            ' Gets the File last backed up date and time.
            lblLastBackupTime.Text = mgrGXSystemSettings.Settings().LastBackedUpTime.ToShortDateString() + " " +
                               mgrGXSystemSettings.Settings().LastBackedUpTime.ToShortTimeString()

            ' Gets the File last backed up location.
            lblLastBackupLocation.Text = mgrGXSystemSettings.Settings().LastBackedUpLocation
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Close()
    End Sub

    Private Sub BaseForm_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' This runs on every close, including closes started by btnOK_Click.
        utlForm.SetPosition(Me)
    End Sub

    Private Sub tabMain_TabIndexChanged(sender As Object, e As EventArgs) Handles tabMain.SelectedIndexChanged
        ' In an instance method, a Static local belongs to each form instance, so a newly opened
        ' About form queries the system again.
        Static blnSystemTabHasBeenLoaded As Boolean = False

        ' The wait cursor is set on any tab change until the System tab has loaded. The flag is
        ' set only once the System tab itself is selected, so visiting other tabs first does not
        ' use up the one-time load.
        If Not blnSystemTabHasBeenLoaded Then
            Cursor.Current = Cursors.WaitCursor
            If Me.tabMain.SelectedTab Is Me.tbpSystem Then
                PopulateSystemTab()
                blnSystemTabHasBeenLoaded = True
            End If
        End If
    End Sub

    Private Sub PopulateSystemTab()
        Dim mgrSystemInfo As New mgrGXSystemInfo
        Try
            ' Line breaks become ", " and each pair of spaces is removed, then the ends are
            ' trimmed. For example, "X" & vbCrLf & "  Y" becomes "X,   Y" and then "X, Y".
            lblCPU.Text = Trim(Replace(Replace(mgrSystemInfo.CPU, vbCrLf, ", "), "  ", ""))
            lblWindows.Text = mgrSystemInfo.OsName & ", " & mgrSystemInfo.OSVersion
            lblDiskSpace.Text = mgrSystemInfo.DiskSpace
            lblFreeMemory.Text = mgrSystemInfo.FreeMemory
            lblInstalledRAM.Text = mgrSystemInfo.TotalPhysicalMemory
        Catch
            'Don't display anything if any error
        End Try
    End Sub

    Private Sub SetGUIStrings()
        ' Windows, Controls, MenuItems
        Text = utlMsg.GetString(204692014, "", "", "")
        tbpVersion.Text = utlMsg.GetString(1256222066, "", "", "")
        lblBuildCaption.Text = utlMsg.GetString(-542554252, "", "", "")
        lblVersionCaption.Text = utlMsg.GetString(1009480696, "", "", "")
        lblLatestPayrollCaption.Text = utlMsg.GetString(-1792454648, "", "", "")
        lblPayrollModuleCaption.Text = utlMsg.GetString(-1238795683, "", "", "")
        lblSerialNumCaption.Text = utlMsg.GetString(1709730996, "", "", "")

        lblDividerDateLabel.Text = utlMsg.GetString(-2134128921, "", "", "")
        tbpDataFile.Text = utlMsg.GetString(-1403325548, "", "", "")
        lblLastBackedUpTo.Text = utlMsg.GetString(-696269976, "", "", "")
        lblCurrentDataFileCaption.Text = utlMsg.GetString(696957577, "", "", "")
        lblLastBackedUp.Text = utlMsg.GetString(-1768456083, "", "", "")
        lblInstallDirCaption.Text = utlMsg.GetString(388596318, "", "", "")
        lblDatabaseID.Text = utlMsg.GetString(865822378, "", "", "")
        lblStatusCaption.Text = utlMsg.GetString(-30411226, "", "", "")
        lblRepairedCaption.Text = utlMsg.GetString(896019092, "", "", "")

        tbpSystem.Text = utlMsg.GetString(-783171759, "", "", "")
        lblInstalledRAMCaption.Text = utlMsg.GetString(-1753235314, "", "", "")
        lblFreeDiskSpace.Text = utlMsg.GetString(-94062023, "", "", "")
        lblWindowsVerCaption.Text = utlMsg.GetString(1897429090, "", "", "")
        lblCPUCaption.Text = utlMsg.GetString(-865590022, "", "", "")
        lblFreeMemoryCaption.Text = utlMsg.GetString(-796463069, "", "", "")

        tbpSummary.Text = utlMsg.GetString(1511431606, "", "", "")

        btnOk.Text = utlMsg.GetString(380182474, "", "", "")
        btnLicenseFile.Text = utlMsg.GetString(1294436931, "", "", "")
        btnSettingsFile.Text = utlMsg.GetString(-1887865351, "", "", "")
        btnSearchForFiles.Text = utlMsg.GetString(1324423974, "", "", "")
        ' Labels
        lblSummary.Text = utlMsg.GetString(-1021903158, "2026", "", "")
    End Sub

    Private Sub btnLicenseFile_Click(sender As Object, e As EventArgs) Handles btnLicenseFile.Click
        Try
            ' Explorer opens the machine-wide application data folder. Failures, such as Explorer
            ' not starting, are reported through glbError rather than thrown.
            Process.Start("explorer.exe", Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
        End Try
    End Sub

    Private Sub btnSettingsFile_Click(sender As Object, e As EventArgs) Handles btnSettingsFile.Click
        Try
            ' The path is built by joining the per-user local application data folder with a fixed
            ' subfolder.
            Process.Start("explorer.exe", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\DALRIREN\Analyst")
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
        End Try
    End Sub

    Private Sub btnSearchForFiles_Click(sender As Object, e As EventArgs) Handles btnSearchForFiles.Click
        Dim lForm As New frmSearchForFiles
        ' The search form is shown without a modal wait, and only when InitializeForm returns
        ' True. Otherwise it is never displayed.
        If lForm.InitializeForm Then
            lForm.Show()
        End If
    End Sub

End Class
