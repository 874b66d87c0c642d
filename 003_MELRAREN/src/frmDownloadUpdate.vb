Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Windows.Forms.Application

''' <summary>
''' Form that offers an update, downloads it to a temporary .exe through objWebClient with progress
''' shown, then starts that file and exits the application; InitializeForm(strDownloadURI) must run
''' before the form is shown.
''' </summary>
Friend Class frmDownloadUpdate
	Implements IAEForm

	Private Shared mobjActivation As clsActivation

	''' <summary>
	''' Its progress and completion events are handled below; it is cancelled and disposed when the
	''' form closes.
	''' </summary>
	Private WithEvents objWebClient As New WebClient()
	Private mstrDownloadURI As String = String.Empty
    ''' <summary>
    ''' Path of the downloaded installer, set in InitializeForm to a temp-file name with an .exe
    ''' extension.
    ''' </summary>
    Private mstrTempFile As String = String.Empty
    ''' <summary>
    ''' Download size in MB, rounded to two decimals, taken from the Content-Length header; 0 means
    ''' the size could not be read.
    ''' </summary>
    Private mdecMBTotal As Decimal = 0
	Private WithEvents mtimTimeout As System.Windows.Forms.Timer
	''' <summary>
	''' Milliseconds counted by the timer while the network is reported unavailable.
	''' </summary>
	Private mintNetworkTimeout As Integer = 0

	Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

		MessageBox.Show("Use other initializeform.")
	End Function

	''' <summary>
	''' Returns False when the temp name cannot be made or the size lookup gives 0; the size is read
	''' before SetGUIStrings because the description label shows it.
	''' </summary>
	Public Function InitializeForm(ByVal strDownloadURI As String) As Boolean
		AESetupBase(Me)

		mobjActivation = mgrGXActivation.Activation
		mstrDownloadURI = strDownloadURI

		mdecMBTotal = GetFileSize()

		SetControls()
		SetGUIStrings()

		Try
            ' GetTempFileName creates an empty file; only its name is kept, with the extension
            ' changed to exe, and the created file is deleted.
            Dim strTempName As String = Path.GetTempFileName()
            mstrTempFile = Path.ChangeExtension(strTempName, "exe")
            File.Delete(strTempName)
        Catch exIO As IOException
            Return False
        End Try

        ' A size of 0 covers a failed request, a missing header and an empty file alike.
        If mdecMBTotal = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Sends a request with a 2-second timeout and scans the response headers for Content-Length,
    ''' compared in lower case; any exception gives 0.
    ''' </summary>
    Private Function GetFileSize() As Decimal
        Dim strLength As String = "0"
        Dim decLength As Decimal = 0

        Try
            Dim objWebRequest As HttpWebRequest = DirectCast(HttpWebRequest.Create(mstrDownloadURI), HttpWebRequest)
            objWebRequest.Timeout = 2000
            Dim objWebResponce As HttpWebResponse = DirectCast(objWebRequest.GetResponse(), HttpWebResponse)

            Dim objHeaders As WebHeaderCollection = objWebResponce.Headers

            For loopCounter As Integer = 0 To objHeaders.Count - 1
                Dim key As String = objHeaders.GetKey(loopCounter)
                Dim values As String() = objHeaders.GetValues(key)

                If values.Length > 0 AndAlso key.ToLower = "content-length" Then strLength = values(0)
            Next

            objWebResponce.Close()
            ' Round to two decimals
            Decimal.TryParse(strLength, decLength)
            ' Bytes to MB, for example 5,242,880 / 1024 / 1024 = 5.00.
            Return Math.Round(((decLength / 1024) / 1024), 2)
        Catch
            Return 0
        End Try
    End Function

	Private Sub SetControls()
		Me.StartPosition = FormStartPosition.CenterParent
		utlForm.SetIcon(Me.Icon)
		utlForm.icoIcon = Me.Icon
		prgDownloadProgress.Minimum = 0
		prgDownloadProgress.Maximum = 100
	End Sub

    Private Sub SetGUIStrings()

        Me.Text = utlMsg.GetString(-22243628, "", "", "") 'Download Update

		lblDownloadDescription1.Text = utlMsg.GetString(1151320407, mdecMBTotal.ToString & " MB", "", "") 'A new update is available to download. The size of the download is [PARAM]. Do you want to download and install it now?
		lblDownloadDescription2.Text = utlMsg.GetString(1151320404, "", "", "") 'Click Download Now to start the download. When it's complete, AgExpert Analyst will close and the update will install.

		btnYesDownloadNew.Text = utlMsg.GetString(-1634111822, "", "", "") 'Download Now
		btnNoDownloadNew.Text = utlMsg.GetString(-1816583111, "", "", "") 'Remind Me Later

		lblTotalBytes.Text = String.Empty
		lblBytesReceived.Text = String.Empty
		lblInstallingText.Text = String.Empty
	End Sub

    ''' <summary>
    ''' The network handler is attached here and removed in FormClosing; the timer is created here
    ''' so it exists before IsNetworkAvailable can start it.
    ''' </summary>
    Private Sub BeginDownload()
		AddHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf IsNetworkAvailable
		mtimTimeout = New System.Windows.Forms.Timer
        ' Runs asynchronously so the form stays responsive; progress and completion arrive as
        ' objWebClient events.
        objWebClient.DownloadFileAsync(New Uri(mstrDownloadURI), mstrTempFile)
	End Sub

    Private Sub DownloadProgress(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles objWebClient.DownloadProgressChanged
        Try
			lblInstallingText.Text = utlMsg.GetString(756704925, "", "", "") 'Installing Update...

			' ProgressPercentage fits the 0 to 100 range set in SetControls.
			prgDownloadProgress.Value = e.ProgressPercentage

			Dim mdecMB As Decimal = (e.BytesReceived / 1024 / 1024)
			lblBytesReceived.Text = FormatNumber(mdecMB, 2) & " MB"

			Dim decMBTotal As Decimal

			' TotalBytesToReceive is -1 when the server sends no length, so the size from
			' GetFileSize is shown instead.
			If e.TotalBytesToReceive = -1 Then
				decMBTotal = mdecMBTotal
			Else
				decMBTotal = (e.TotalBytesToReceive / 1024 / 1024)
			End If

			lblTotalBytes.Text = " / " & FormatNumber(decMBTotal, 2) & " MB"

		Catch ex As Exception
			lblBytesReceived.Text = String.Empty
			lblTotalBytes.Text = String.Empty
			lblInstallingText.Text = String.Empty
		End Try
	End Sub

	Private Sub Client_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles objWebClient.DownloadFileCompleted
		' A cancelled download, from the timeout or from closing the form, takes no action here.
		If Not e.Cancelled Then
			Try
				If e.Error Is Nothing Then
					lblInstallingText.Text = utlMsg.GetString(-288244879, "", "", "") 'Update Installing...
					objWebClient.Dispose()
					utlMsg.ShowInformation(utlMsg.GetString(-1731759422, "", "", "")) 'AgExpert Analyst will now close and install the update. The computer will automatically restart after installation is complete.

					Process.Start(New ProcessStartInfo() With {.FileName = mstrTempFile, .WindowStyle = ProcessWindowStyle.Normal, .Arguments = String.Empty})
				Else
					' A download error is raised as an exception so the same Catch shows its
					' message and Finally closes the form.
					Throw New Exception(utlMsg.GetString(-1274924003, "", "", "")) 'A network error occurred while downloading the update. Please ensure that your network connection is available.
				End If
			Catch ex As Exception
				' Process.Start throws Win32Exception when the file cannot be run; no message is
				' shown for that case.
				If Not TypeOf (ex) Is Win32Exception Then
					utlMsg.ShowInformation(ex.Message)
				End If
            Finally
                ' With no download error the whole application exits, even when starting the file
                ' threw; after an error only this form closes.
                If e.Error Is Nothing Then
                    System.Windows.Forms.Application.Exit()
                Else
                    Me.Close()
                End If
			End Try
		End If
	End Sub

	Private Sub btnYesDownloadNew_Click(sender As Object, e As EventArgs) Handles btnYesDownloadNew.Click
		' Both buttons are disabled so a second download cannot start and the form cannot be
		' dismissed through them mid-download.
		btnYesDownloadNew.Enabled = False
		btnNoDownloadNew.Enabled = False
		Me.BeginDownload()
	End Sub

	Private Sub btnNoDownloadNew_Click(sender As Object, e As EventArgs) Handles btnNoDownloadNew.Click
		Me.Close()
    End Sub

	Private Sub IsNetworkAvailable(sender As Object, e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) 'Value of e tells you if the network is available or not
		' When the network drops the count restarts and the timer starts; when it returns the
		' timer stops and the count resets.
		If e.IsNetworkAvailable = False Then
			mintNetworkTimeout = 0
			mtimTimeout.Start()
			'Interval is 5 seconds
			mtimTimeout.Interval = 5000
		Else
			mintNetworkTimeout = 0
			mtimTimeout.Stop()
		End If
	End Sub

	Private Sub mtimTimer_Tick(sender As Object, e As EventArgs) Handles mtimTimeout.Tick
		' Each tick adds 5000 ms, so the sixth tick reaches 30000, cancels the download and closes
		' the form; the completion handler then sees Cancelled.
		mintNetworkTimeout += mtimTimeout.Interval
		'Timeout value of 30 seconds
		If mintNetworkTimeout = 30000 Then
			mtimTimeout.Stop()
			utlMsg.ShowErrorMessage(utlMsg.GetString(-1274924003, "", "", "")) 'A network error occurred while downloading the update.  Please ensure that your network connection is available.
			objWebClient.CancelAsync()
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Detaching the handler keeps the shared network event from calling into a closed form.
	''' </summary>
	Private Sub frmDownloadUpdate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		RemoveHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf IsNetworkAvailable
		objWebClient.CancelAsync()
		objWebClient.Dispose()
	End Sub

End Class
