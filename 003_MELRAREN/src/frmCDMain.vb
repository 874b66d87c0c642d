' Runs a dialog that burns one data file to CD or DVD through the DVD engine library.
' InitializeForm must be called first: it sets the texts, creates the engine, data image and file
' layout, fills the device, speed and volume-type combos, and wires the library callbacks.
' Clicking write builds the image from the disc's session plus the file, checks free space,
' applies the chosen options and starts the write. Controls are then disabled and closing is
' blocked. Status callbacks update the progress bar and re-enable the form on completion, cancel
' or error, and completion also closes it.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms.Form
Imports NuMediaSoft.NMSDVDNet
Imports NuMediaSoft.NMSDVDNet.DVDEngine
Imports NuMediaSoft.NMSDVDNet.IDataImage
Imports NuMediaSoft.NMSDVDNet.IWriteError
Imports NuMediaSoft.NMSDVDNet.IWriteStatus

Friend Class frmCDMain
	Inherits frmBase
	
	''' <summary>
	''' Combo item that shows Key in the list and carries a numeric Value: a device index, a write
	''' speed or a volume-type enum. The value is stored as Integer, so CInt raises
	''' OverflowException for a Long outside the Int32 range.
	''' </summary>
	Private Class ValuePair
		
		Private mstrKey As String
		Private mlngValue As Integer
		
		Sub New()
			mstrKey = ""
			mlngValue = 0
		End Sub
		
		Sub New(ByVal strKey As String, ByVal lngValue As Long)
			mstrKey = strKey
			mlngValue = CInt(lngValue)
		End Sub
		
		Public Property Key() As String
			Get
				Key = mstrKey
			End Get
			Set(ByVal Value As String)
				mstrKey = Value
			End Set
		End Property
		
		Public Property Value() As Long
			Get
				Value = mlngValue
			End Get
			Set(ByVal Value As Long)
				mlngValue = CInt(Value)
			End Set
		End Property
		
		''' <summary>
		''' The combo boxes call ToString for display, so this makes each item show its key text.
		''' </summary>
		Public Overrides Function ToString() As String
			Return mstrKey
		End Function
	End Class
	
	Private Shared m_vb6FormDefInstance As frmCDMain
	Private Shared m_InitializingDefInstance As Boolean
	
	''' <summary>
	''' Indices 0 to 9 are filled by SetMessages and read by index throughout the form; 6 holds
	''' placeholders that CheckWriteDisc replaces.
	''' </summary>
	Private masMessages(20) As String 'if over 21 increase array
	Private mblnLoadingform As Boolean
	''' <summary>
	''' Checked by the Closing handler; EnableForm sets it, so the form can only close while its
	''' controls are enabled.
	''' </summary>
	Private mblnUnloadOk As Boolean
	
	Private mobjDVDEngine As DVDEngine
	Private mobjDevice As IDevice
	Private mobjDataImage As IDataImage
	Private mobjFileLayout As IFileLayout
	
	Private msFileName As String
	Private msVolName As String
	Private msLanguage As String
	Private msTitle As String
	
	Private mbExpanded As Boolean = False
	
	''' <summary>
	''' When DefInstance is building the shared instance, the flag makes this constructor register
	''' itself. Otherwise it registers only if this form type declares the program's entry point.
	''' </summary>
	Public Sub New()
		MyBase.New()
		mblnLoadingform = True
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As frmCDMain
		Get
			' Creates a new shared form on first use or after the previous one was disposed; the
			' flag around New lets the constructor store Me itself.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCDMain()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCDMain)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Returns False if engine initialisation fails, no writer is found or any exception occurs,
	''' showing a message each time; True once the form is ready to burn sFileName.
	''' </summary>
	Public Function InitializeForm(ByVal sFileName As String, _
	ByVal sVolName As String, _
	ByVal sLanguage As String, _
	ByVal sTitle As String, _
	Optional ByVal icoIcon As Icon = Nothing) As Boolean
		
		Dim oItem As ValuePair
		Dim blnEnable As Boolean
		
		Try
			
			msFileName = sFileName
			msVolName = sVolName
			msLanguage = sLanguage
			msTitle = sTitle
			
			If Not icoIcon Is Nothing Then
				Me.Icon = icoIcon
			End If
			
			' Messages must be filled before the engine starts, since the failure branches below
			' show entries from masMessages.
			SetLanguage()
			SetBackgroundColour()
			SetMessages()
			
			mblnLoadingform = False
			
			lblFile.Text = System.IO.Path.GetFileName(msFileName)
			
			mobjDVDEngine = New DVDEngine
			mobjDVDEngine.LicenseCode = "YOUR-LICENSE-CODE"
			If Not mobjDVDEngine.Initialize(False) Then
				MsgBox(masMessages(0))
				Return False
			End If
			
			mobjDataImage = mobjDVDEngine.CreateDataImage()
			mobjFileLayout = mobjDataImage.GetFileLayout()
			
			' Selecting the first device fires cboDevices_SelectedIndexChanged, which sets
			' mobjDevice and fills the speed combo. EnableForm below reads mobjDevice, so this
			' call must come first.
			If Not LoadDeviceCombo() Then
				Return False
			End If
			
			cboVolumeType.Items.Add(New ValuePair("ISO9660", IDataImage.eVolumeType.eVolumeType_ISO9660))
			cboVolumeType.Items.Add(New ValuePair("UDF", IDataImage.eVolumeType.eVolumeType_UDF))
			cboVolumeType.Items.Add(New ValuePair("ISO9660/Joliet Bridge", IDataImage.eVolumeType.eVolumeType_ISO9660_Joliet))
			cboVolumeType.Items.Add(New ValuePair("ISO9660/UDF (DVDVideo) Bridge", IDataImage.eVolumeType.eVolumeType_ISO9660_UDF_Video))
			cboVolumeType.Items.Add(New ValuePair("ISO9660/Joliet/UDF Bridge", IDataImage.eVolumeType.eVolumeType_ISO9660_Joliet_UDF))
			' Index 4 is the fifth item added, the ISO9660/Joliet/UDF bridge, which becomes the
			' image's starting volume type.
			cboVolumeType.SelectedIndex = 4
			
			oItem = cboVolumeType.Items(cboVolumeType.SelectedIndex)
			mobjDataImage.VolumeType = oItem.Value
			mobjDataImage.ISOLevel = IDataImage.eISOLevel.eISOLevel_Level2
			mobjDataImage.UseFileDates = True
			
			' Hooked up only after the data image exists, since the handlers are stored on that
			' object.
			AssignDelegateHandlers()
			
			txtVolIdentifier.Text = msVolName
			
			blnEnable = True
			EnableForm(blnEnable)
			
			' mbExpanded starts False, so the dialog opens in its short layout with the device and
			' option controls hidden.
			ExpandForm()
			
		Catch ex As Exception
			MsgBox(ex.ToString)
			Return False
		End Try
		Return True
		
	End Function
	' --------------------------------------------------------------------
	' Name.............: AssignDelegateHandlers
	' Description......: Assign the event handlers to AddressOf within
	'                    this routine.
	' --------------------------------------------------------------------
	Private Sub AssignDelegateHandlers()
		
		' The library calls these delegates directly; the write, error, warning and verify
		' handlers check InvokeRequired and re-run themselves on the UI thread.
		mobjDataImage.OnWriteStatusEvent = AddressOf OnWriteStatusHandler
		mobjDataImage.OnWriteErrorEvent = AddressOf OnWriteErrorHandler
		mobjDataImage.OnTrackFileWarningEvent = AddressOf OnTrackFileWarningHandler
		mobjDataImage.OnFileVerifyEvent = AddressOf OnFileVerifyHandler
		
		mobjDataImage.FileLayout_OnItemReplaceFileEnumEvent = AddressOf OnItemReplaceFileHandler
		
	End Sub
	' --------------------------------------------------------------------
	' Name.............: SetBackgroundColour
	' Description......: Tinkers with colours.
	' --------------------------------------------------------------------
	Private Sub SetBackgroundColour()
		
		' Only the form and its top-level controls are recoloured; controls nested inside
		' containers such as Panel1 keep their colour.
		If InStr(msTitle, "PRO") > 0 Or InStr(msTitle, "Commercial") > 0 Then
			Me.BackColor = Color.WhiteSmoke
			Dim ctl As System.Windows.Forms.Control
			For Each ctl In Me.Controls
				ctl.BackColor = Color.WhiteSmoke
			Next ctl
		End If
		
	End Sub
	
	Private Sub chkUseFileDates_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkUseFileDates.CheckStateChanged
		If Not mblnLoadingform Then
			mobjDataImage.UseFileDates = chkUseFileDates.CheckState = CheckState.Checked
		End If
	End Sub
	
	Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
		
		' Blocks closing, including through cmdCancel, until EnableForm(True) has run, so the
		' dialog stays open while a burn is in progress.
		e.Cancel = Not mblnUnloadOk
		
	End Sub
	
	Private Sub OnFileVerifyHandler(ByVal eventSender As Object, ByVal eventArgs As DataImage_OnFileVerifyEventArgs)
		If Me.InvokeRequired Then
			Dim d As New OnFileVerifyEventHandler(AddressOf OnFileVerifyHandler)
			Me.Invoke(d, New Object() {eventSender, eventArgs})
		Else
			
			' These two paths are read but not used by the rest of this handler.
			Dim lImagePath As String = eventArgs.dataItem.GetImagePath()
			Dim lSourcePath As String = eventArgs.dataItem.GetSourceFilePath()
			
			Select Case eventArgs.fvStatus
				Case DataImage_OnFileVerifyEventArgs.eFileVerifyStatusCode.eFileVerifyStatusCode_CheckSumInvalid, DataImage_OnFileVerifyEventArgs.eFileVerifyStatusCode.eFileVerifyStatusCode_Corrupted, DataImage_OnFileVerifyEventArgs.eFileVerifyStatusCode.eFileVerifyStatusCode_FileSizeInvalid, DataImage_OnFileVerifyEventArgs.eFileVerifyStatusCode.eFileVerifyStatusCode_SectorCorrupted
					MsgBox(masMessages(1))
			End Select
			
			' The / operator yields a Double, so no integer truncation happens: file 3 of 12 gives
			' 0.25 * 100 = 25 for the progress bar.
			Dim iPercent As Short = CShort(eventArgs.fileIndex / eventArgs.fileCount * 100)
			prgTotal.Value = iPercent
		End If
	End Sub
	
	Private Sub OnItemReplaceFileHandler(ByVal eventSender As Object, ByVal eventArgs As FileLayout_ItemReplaceFileEventArgs)
		' Sets replace to True only when the user answers Yes to the overwrite question in
		' masMessages(9).
		eventArgs.replace = IIf(DialogResult.Yes = utlMsg.ShowMessage(masMessages(9), msTitle, utlMsg.MessageButtons.YesNo, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None), True, False)
	End Sub
	' --------------------------------------------------------------------
	' Name.............: handle the write status change
	' Description......: Prepare the program and alert the user
	' --------------------------------------------------------------------
	Private Sub OnWriteStatusHandler(ByVal eventSender As Object, ByVal eventArgs As OnWriteStatusEventArgs)
		If Me.InvokeRequired Then
			Dim d As New OnWriteStatusEventHandler(AddressOf OnWriteStatusHandler)
			Me.Invoke(d, New Object() {eventSender, eventArgs})
		Else
			' use the current write status event code to determine
			' the status of the write process - i.e. in progress
			' or not
			Dim blnEnable As Boolean
			
			Select Case eventArgs.status.GetWriteStatusCode()
				Case IWriteStatus.eWriteStatusCode.eWriteStatusCode_DataProgress
					Dim lProgress As Integer = eventArgs.status.GetImageProgress
					' Data, audio and merge progress are all clamped to 100 so the progress bar
					' never gets a value above its maximum.
					prgTotal.Value = System.Math.Min(lProgress, 100)
				Case IWriteStatus.eWriteStatusCode.eWriteStatusCode_AudioProgress
					Dim lProgress As Integer = eventArgs.status.GetImageProgress()
					prgTotal.Value = System.Math.Min(lProgress, 100)
				Case IWriteStatus.eWriteStatusCode.eWriteStatusCode_MergeProgress
					Dim lProgress As Integer = eventArgs.status.GetImageProgress()
					prgTotal.Value = System.Math.Min(lProgress, 100)
				Case IWriteStatus.eWriteStatusCode.eWriteStatusCode_Completed
					' if verification took place alert the user
					mobjDevice.Eject(True)
					' VerifyData reads back the option set from chkAutoVerify, choosing between
					' the write-and-verify and write-only messages.
					If mobjDataImage.VerifyData() Then
						MsgBox(masMessages(2), MsgBoxStyle.Information, msTitle)
					Else
						MsgBox(masMessages(3), MsgBoxStyle.Information, msTitle)
					End If
					' EnableForm(True) must run before Close, because it sets mblnUnloadOk;
					' otherwise the Closing handler would cancel the close.
					blnEnable = True
					EnableForm(blnEnable)
					Me.DialogResult = System.Windows.Forms.DialogResult.OK
					Me.Close()
				Case IWriteStatus.eWriteStatusCode.eWriteStatusCode_Cancelled
					MsgBox(masMessages(4), MsgBoxStyle.Information, msTitle)
					blnEnable = True
					EnableForm(blnEnable)
				Case IWriteStatus.eWriteStatusCode.eWriteStatusCode_Error
					' An error only re-enables the form; its message is shown separately by
					' OnWriteErrorHandler.
					blnEnable = True
					EnableForm(blnEnable)
			End Select
		End If
	End Sub
	' --------------------------------------------------------------------
	' Name.............: handle track file warning during write
	' Description......: Prepare the program and alert the user
	' --------------------------------------------------------------------
	Private Sub OnTrackFileWarningHandler(ByVal eventSender As Object, ByVal eventArgs As OnTrackFileWarningEventArgs)
		If Me.InvokeRequired Then
			Dim d As New OnTrackFileWarningEventHandler(AddressOf OnTrackFileWarningHandler)
			Me.Invoke(d, New Object() {eventSender, eventArgs})
		Else
			' Setting ignoreWarning lets the write carry on; the warning is then only shown to the
			' user.
			eventArgs.ignoreWarning = True
			utlMsg.ShowMessage("File Warning(" & eventArgs.error.GetFileErrorCode() & "):" & eventArgs.error.GetFileName() & Microsoft.VisualBasic.vbCrLf & eventArgs.error.GetErrorMsg(), System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, utlMsg.MessageButtons.OK, utlMsg.MessageIcons.Exclamation, "", "", "", mgrGXStatic.genmCeresLinks.None)
		End If
	End Sub
	' --------------------------------------------------------------------
	' Name.............: OnWriteErrorHandler
	' Date.............: 11/30/2005 3:43:10 PM
	' Exceptions.......: None
	' Parameters.......: eventSender :   Reference to the producer of the event
	'                    eventArgs   :   Additional information about the event
	' --------------------------------------------------------------------
	Private Sub OnWriteErrorHandler(ByVal eventSender As Object, ByVal eventArgs As OnWriteErrorEventArgs)
		If Me.InvokeRequired Then
			Dim d As New OnWriteErrorEventHandler(AddressOf OnWriteErrorHandler)
			Me.Invoke(d, New Object() {eventSender, eventArgs})
		Else
			Dim lImageID As Integer = eventArgs.imageID
			' The image ID is passed along, but GetWriteErrorMsg builds its text from the error
			' object alone.
			MsgBox(GetWriteErrorMsg(eventArgs.error, lImageID))
		End If
	End Sub
	
	' ************************************************************************************************
	' * Form Events
	' ************************************************************************************************
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Function IsMediaPresent() As Boolean
		
		Dim objDiscInfo As IDiscInfo
		
		mobjDevice.Refresh((True))
		objDiscInfo = mobjDevice.GetDiscInfo()
		' Or evaluates both tests; a disc with no media type or one that is not open counts as
		' absent, and the user gets masMessages(5).
		If objDiscInfo.GetMediaType() = IDiscInfo.eMediaType.eMediaType_Null Or Not objDiscInfo.IsOpen() Then
			MsgBox(masMessages(5), MsgBoxStyle.Information, msTitle)
			Return False
		Else
			Return True
		End If
		
	End Function
	
	Private Function CheckWriteDisc() As Boolean
		
		Dim dblFreeSpace As Double
		Dim dblRequired As Double
		
		mobjDevice.Refresh((True))
		Dim di As New System.IO.DriveInfo(mobjDevice.GetDriveLetter)
		
		' Free blocks times the image's block size gives bytes; with 1000 free blocks and a block
		' size of 2048, that is 2,048,000 bytes.
		dblFreeSpace = mobjDevice.GetFreeSpaceBlocks(True)
		dblFreeSpace = dblFreeSpace * mobjDataImage.GetBlockSize()
		
		' The image size already includes the file added in cmdWriteDisc_Click, which is why that
		' click calls this check only after AddItem.
		dblRequired = mobjDataImage.GetImageSizeBytes
		If dblFreeSpace < dblRequired Then
			MsgBox(Replace(Replace(masMessages(6), "<Free>", ConvertBytesToMBString(dblFreeSpace)), "<Required>", ConvertBytesToMBString(dblRequired)), MsgBoxStyle.Information, msTitle)
			Return False
		ElseIf System.IO.File.Exists(utlCmn.PathCombine(di.RootDirectory.FullName, lblFile.Text)) Then
			If utlMsg.ShowConfirmation(2135064687, "", "", "") = Windows.Forms.DialogResult.No Then
				Return False
			End If
		End If
		
		Return True
		
	End Function
	
	Private Sub cmdWriteDisc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWriteDisc.Click
		
		Dim oItem As ValuePair
		
		' The order matters. The media check comes first; then the disc session is imported and
		' the file added under the root path, such as \data.bak; only then can the free-space
		' check measure the full image size.
		If Not IsMediaPresent Then Exit Sub
		
		mobjDevice.Refresh(False)
		mobjDataImage.ImportDiscSession((mobjDevice))
		mobjDataImage.GetVolumeInfo.VolumeID = txtVolIdentifier.Text
		mobjFileLayout.AddItem(msFileName, System.IO.Path.DirectorySeparatorChar & System.IO.Path.GetFileName(msFileName))
		If Not CheckWriteDisc() Then Exit Sub
		
		' allow the user to modify this volume ID.
		txtVolIdentifier.Text = mobjDataImage.GetVolumeInfo().VolumeID
		mobjDataImage.GetVolumeInfo.VolumeID = txtVolIdentifier.Text
		
		With mobjDataImage
			' determine if the write speed has been selected
			.ImageID = 1
			oItem = cboWriteSpeed.Items(cboWriteSpeed.SelectedIndex)
			.WriteSpeed = oItem.Value
			
			oItem = cboVolumeType.Items(cboVolumeType.SelectedIndex)
			.VolumeType = oItem.Value
			.VerifyData = CBool(chkAutoVerify.CheckState = CheckState.Checked)
			.Mode2XA = CBool(chkUseMode2XA.CheckState = CheckState.Checked)
			.CacheMode = CBool(chkCacheImage.CheckState = CheckState.Checked)
			.TestMode = CBool(chkTestWrite.CheckState = CheckState.Checked)
			.CloseDisc = CBool(chkFinalizeDisc.CheckState = CheckState.Checked)
			.BufferProtect = CBool(chkUseBufferProtect.CheckState = CheckState.Checked)
			' Disc-at-once when checked; otherwise session-at-once.
			If chkDiscAtOnce.CheckState = CheckState.Checked Then
				.DataWriteMode = IDataImage.eDataWriteMode.eDataWriteMode_DiscAtOnce
			Else
				.DataWriteMode = IDataImage.eDataWriteMode.eDataWriteMode_SessionAtOnce
			End If
		End With
		
		If Not mobjDataImage.WriteDisc(mobjDevice) Then
			MsgBox(masMessages(7), MsgBoxStyle.Critical, msTitle)
			Exit Sub
		Else
			' update the windows state of the controls
			Dim blnEnable As Boolean
			' blnEnable is never assigned and so is False: this disables the controls and blocks
			' closing until a status callback re-enables the form.
			EnableForm(blnEnable)
		End If
		
	End Sub
	
	Private Function LoadDeviceCombo() As Boolean
		
		Dim iLoop As Short
		Dim DVD As IDevice
		
		cboDevices.Items.Clear()
		' Only writers are listed, and each item stores the engine's device index, not its combo
		' position. If device 0 is a reader and device 1 a writer, combo item 0 holds 1.
		For iLoop = 0 To mobjDVDEngine.GetDeviceCount() - 1
			DVD = mobjDVDEngine.GetDevice(iLoop)
			If DVD.IsWriter() Then
				cboDevices.Items.Add(New ValuePair(DVD.GetDeviceString(), iLoop))
			End If
		Next
		If cboDevices.Items.Count > 0 Then
			cboDevices.SelectedIndex = 0
		Else
			' With no writer, the list stays empty and InitializeForm returns False.
			MsgBox(masMessages(8), MsgBoxStyle.Information, msTitle)
			Return False
		End If
		
		Return True
		
	End Function
	
	Private Sub cboDevices_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDevices.SelectedIndexChanged
		
		Dim oItem As ValuePair
		
		oItem = cboDevices.Items(cboDevices.SelectedIndex)
		' Resolves the engine index stored in the item and reloads the write speeds for that
		' device.
		mobjDevice = mobjDVDEngine.GetDevice(CShort(oItem.Value))
		LoadWriteSpeedCombo()
		
		' Buffer-underrun protection is checked and enabled only when the device supports it;
		' otherwise it is cleared and locked.
		If mobjDevice.IsFeatureSupported(IDevice.eFeatures.eFeatures_BufferUnderrunProtection) Then
			chkUseBufferProtect.Enabled = True
			chkUseBufferProtect.CheckState = CheckState.Checked
		Else
			chkUseBufferProtect.Enabled = False
			chkUseBufferProtect.CheckState = CheckState.Unchecked
			
		End If
	End Sub
	
	Private Sub LoadWriteSpeedCombo()
		
		Dim iLoop As Short
		Dim lSpeed As Integer
		Dim dMultiplier As Double
		
		cboWriteSpeed.Items.Clear()
		mobjDevice.Refresh((False))
		Dim iCount As Short
		iCount = mobjDevice.GetWriteSpeedCount()
		' A device that reports no speeds gets one MAX entry with value 0, so a speed can always
		' be selected in cmdWriteDisc_Click.
		If iCount = 0 Then
			cboWriteSpeed.Items.Add(New ValuePair("MAX", 0))
		Else
			For iLoop = 0 To iCount - 1
				lSpeed = mobjDevice.GetWriteSpeedValue(iLoop)
				dMultiplier = mobjDevice.CalculateDisplaySpeed(CUInt(lSpeed))
				' The label uses the display multiplier while the raw speed is stored as the
				' value; a multiplier of 8 shows 8.0x, and 0.5 shows .5x because # drops the
				' leading zero.
				cboWriteSpeed.Items.Add(New ValuePair(CStr(String.Format("{0:#.0}x", dMultiplier)), lSpeed))
			Next
		End If
		If cboWriteSpeed.Items.Count > 0 Then
			cboWriteSpeed.SelectedIndex = 0
		End If
	End Sub
	
	Private Sub EnableForm(ByRef blnEnable As Boolean)
		
		cboDevices.Enabled = blnEnable
		cboWriteSpeed.Enabled = blnEnable
		cmdWriteDisc.Enabled = blnEnable
		cmdErase.Enabled = blnEnable
		cmdExpand.Enabled = blnEnable
		chkCacheImage.Enabled = blnEnable
		chkFinalizeDisc.Enabled = blnEnable
		chkTestWrite.Enabled = blnEnable
		cboVolumeType.Enabled = blnEnable
		txtVolIdentifier.Enabled = blnEnable
		chkUseMode2XA.Enabled = blnEnable
		chkAutoVerify.Enabled = blnEnable
		chkUseFileDates.Enabled = blnEnable
		chkDiscAtOnce.Enabled = blnEnable
		' The buffer-protect box follows the device feature rather than blnEnable, and its check
		' state is reset on every call.
		If mobjDevice.IsFeatureSupported(IDevice.eFeatures.eFeatures_BufferUnderrunProtection) Then
			chkUseBufferProtect.Enabled = True
			chkUseBufferProtect.CheckState = CheckState.Checked
		Else
			chkUseBufferProtect.Enabled = False
			chkUseBufferProtect.CheckState = CheckState.Unchecked
			
		End If
		
		cmdCancel.Enabled = blnEnable
		' Ties closing to the same flag as the controls, so the Closing handler refuses to close
		' while they are disabled.
		mblnUnloadOk = blnEnable
		If blnEnable Then
			Me.Cursor = Windows.Forms.Cursors.Default
		Else
			Me.Cursor = Windows.Forms.Cursors.WaitCursor
		End If
		
		' -15934 refresh states.
		System.Windows.Forms.Application.DoEvents()
		
	End Sub
	
	Private Sub SetMessages()
		
		' The English texts are chosen when the culture is English, and the French ones otherwise.
		If glbCulture.IsEnglish Then
			masMessages(0) = "Devices cannot be initialized."
			masMessages(1) = "Verify failed. The cd should not be used as a safe backup."
			masMessages(2) = "Write and verify complete."
			masMessages(3) = "Write complete."
			masMessages(4) = "Write cancelled."
			masMessages(5) = "Please insert writable media before continuing."
			masMessages(6) = "Free space on the loaded disc is <Free>." & vbCrLf & "This data image requires <Required> of free space."
			masMessages(7) = "Burn could not be started."
			masMessages(8) = "There are no compatible devices reported." & vbCrLf & "Some older devices are not currently supported."
			masMessages(9) = "A file with the same name already exists." & vbCrLf & vbCrLf & "Do you want to overwrite it?"
		Else
			masMessages(0) = "Le dispositif n'a pu être démarré."
			masMessages(1) = "La vérification a échoué. Le CD ne devrait pas être utilisé comme sauvegarde."
			masMessages(2) = "Écriture et vérification terminées"
			masMessages(3) = "Écriture terminée"
			masMessages(4) = "Écriture annulée"
			masMessages(5) = "Insérez un média inscriptible avant de continuer."
			masMessages(6) = "L'espace libre sur le disque est de <Free>." & vbCrLf & "Cette image requiert <Required> d'espace libre."
			masMessages(7) = "La gravure n'a pu être initiée."
			masMessages(8) = "Aucun dispositif compatible n'a été décelé." & vbCrLf & "Certains anciens dispositifs ne sont plus reconnus."
			masMessages(9) = "Un fichier avec ce même nom existe déjà." & vbCrLf & vbCrLf & "Voulez-vous l’écraser?"
		End If
		
	End Sub
	
	Private Sub SetLanguage()
		
		' Set the caption here
		If Not glbCulture.IsEnglish Then
			Me.Text = "Sauvegarder le fichier sur un CD ou DVD"
			Me.lblFileLabel.Text = "Fichier de données :"
			Me.lblVolIdentifier.Text = "Nom du CD :"
			Me.lblDevice.Text = "Dispositif :"
			Me.lblVolType.Text = "Procédé de gravure :"
			Me.lblWriteSpeed.Text = "Vitesse de gravure :"
			Me.chkFinalizeDisc.Text = "Verrouiller le disque après la gravure"
			Me.chkAutoVerify.Text = "Vérifier le contenu après la gravure"
			Me.cmdCancel.Text = "&Annuler"
			Me.cmdWriteDisc.Text = "&Graver"
			Me.cmdExpand.Text = "Ag&randir"
			Me.cmdErase.Text = "&Effacer..."
		End If
	End Sub

	Private Sub cmdExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExpand.Click
		' Toggles the layout; the button text is switched to match in ExpandForm.
		mbExpanded = Not mbExpanded
		ExpandForm()
	End Sub

	Private Sub ExpandForm()

		If mbExpanded Then
			' The expanded height of 318 leaves room for the device and option controls, and
			' Panel1 moves below them. The collapsed height of 166 pulls Panel1 up to 60.
			Me.Size = New Size(Me.Width, 318)
			Panel1.Location = New Point(4, 211)
			ShowExtra(True)
			cmdExpand.Text = IIf(glbCulture.IsEnglish, "&Collapse", "&Réduire")
		Else
			Me.Size = New Size(Me.Width, 166)
			Panel1.Location = New Point(4, 60)
			ShowExtra(False)
			cmdExpand.Text = IIf(glbCulture.IsEnglish, "E&xpand", "Ag&randir")
		End If
		' Reapplied on each toggle so the dialog keeps a fixed border after its size changes.
		Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

	End Sub

	Private Sub ShowExtra(ByVal blnvisible As Boolean)

		lblDevice.Visible = blnvisible
		lblVolType.Visible = blnvisible
		lblWriteSpeed.Visible = blnvisible
		cboDevices.Visible = blnvisible
		cboVolumeType.Visible = blnvisible
		cboWriteSpeed.Visible = blnvisible
		chkAutoVerify.Visible = blnvisible
		chkFinalizeDisc.Visible = blnvisible

	End Sub

	Private Sub cmdErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdErase.Click
		
		' Hands the shared erase form the currently selected device, along with the language,
		' title and icon.
		frmCDErase.DefInstance.ShowErase(msLanguage, msTitle, mobjDevice, Me.Icon)

	End Sub
	
	Private Function ConvertBytesToMBString(ByVal dblBytes As Double) As String
		
		' Divides by 1,048,576 bytes per megabyte, so 1,572,864 bytes becomes 1.5 before
		' formatting with an MB suffix.
		ConvertBytesToMBString = Format(dblBytes / (1024 * 1024), "#########0.#0 MB")
		
	End Function
	
	''' <summary>
	''' Builds one display line from the error's category. Device errors add the context and sense
	''' texts, file and merge-file errors add the quoted file name, and any other code falls back to
	''' code plus message.
	''' </summary>
	Public Function GetWriteErrorMsg(ByRef objError As IWriteError, ByRef lImageID As Integer) As String
		
		Dim strMsg As String
		Dim objDeviceError As IDeviceError
		Dim objFileError As IFileError


        Select Case objError.GetWriteErrorCode
            Case IWriteError.eWriteErrorCode.eWriteErrorCode_DeviceError
                objDeviceError = objError.GetDeviceError()
                strMsg = CStr(objDeviceError.GetDeviceErrorCode()) & " - " & objDeviceError.GetErrorContextMsg() & vbCrLf & objDeviceError.GetSenseErrorMsg() & " - " & objDeviceError.GetSenseString()
            Case IWriteError.eWriteErrorCode.eWriteErrorCode_FileError
                objFileError = objError.GetFileError()
                strMsg = CStr(objFileError.GetFileErrorCode()) & " - " & objFileError.GetErrorMsg() & vbCrLf & "'" & objFileError.GetFileName() & "'"
            Case IWriteError.eWriteErrorCode.eWriteErrorCode_MergeFileError
                objFileError = objError.GetFileError()
                strMsg = CStr(objFileError.GetFileErrorCode()) & " - " & objFileError.GetErrorMsg() & vbCrLf & "'" & objFileError.GetFileName() & "'"
            Case IWriteError.eWriteErrorCode.eWriteErrorCode_SystemError
                strMsg = CStr(objError.GetSystemErrorCode()) & " - " & objError.GetErrorMsg()
            Case Else
                strMsg = CStr(objError.GetWriteErrorCode()) & " - " & objError.GetErrorMsg()
        End Select

        GetWriteErrorMsg = strMsg

    End Function
	
End Class
