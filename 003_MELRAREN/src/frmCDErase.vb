' Erases a rewritable CD, DVD or BD in a device handed in by the caller, inside a modal dialog.
' ShowErase stores the language, title and device, sets the localized captions and messages, and
' then shows the form. Clicking Erase checks that media is present, erasable and supported by the
' drive, hooks the device's erase events and starts the erase. Status and error events are moved
' onto the UI thread, where they update the label, the buttons and the erasing flag. While that
' flag is set, the form refuses to close.
Imports NuMediaSoft.NMSDVDNet

Friend Class frmCDErase
    Inherits frmBase

    Private WithEvents mobjDevice As IDevice
    Private mblnErasing As Boolean
    Private msLanguage As String
    Private msTitle As String
    ''' <summary>
    ''' There are 21 slots (0 to 20), but SetMessages fills only 0 through 8, and slot 4 is left
    ''' empty.
    ''' </summary>
    Private masMessages(20) As String

    Private Sub AssignEventHandlers()
        ' Clearing first means that each Erase click leaves the device holding only the two
        ' handlers assigned below.
        ReleaseEventHandlers()

        mobjDevice.OnEraseStatusEvent = New OnEraseStatusEventHandler(AddressOf OnEraseStatusHandler)
        mobjDevice.OnEraseErrorEvent = New OnEraseErrorEventHandler(AddressOf OnEraseErrorHandler)

    End Sub

    Private Sub ReleaseEventHandlers()
        mobjDevice.OnEraseStatusEvent = Nothing
        mobjDevice.OnEraseErrorEvent = Nothing

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

	Private Sub cmdErase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdErase.Click

        ' The device is refreshed before its disc info is read, so the checks below act on the
        ' media loaded now.
        mobjDevice.Refresh(False)

        Dim eType As IDiscInfo.eMediaType
        Dim objDiscInfo As IDiscInfo = mobjDevice.GetDiscInfo
        eType = objDiscInfo.GetMediaType
        ' A media type of zero is taken to mean that no disc is loaded.
        If eType = 0 Then
            'No Media...
            MsgBox(masMessages(5), MsgBoxStyle.Information, msTitle)
            Me.Close()

            Exit Sub
        End If

        If Not objDiscInfo.IsErasable Then
            'Not rewritable
            MsgBox(masMessages(7), MsgBoxStyle.Information, msTitle)
            Me.Close()

            Exit Sub
        End If

        ' The erase goes ahead only if one pair of drive feature and media type matches. For
        ' example, a CD-RW disc in a drive reporting CD-RW write passes, but a CD-RW disc in a
        ' drive reporting only DVD+RW write is rejected here.
        If Not ((mobjDevice.IsFeatureSupported(IDevice.eFeatures.eDveCDPlusRWWrite) And eType = IDiscInfo.eMediaType.eDveCDPlusRW) _
            OrElse (mobjDevice.IsFeatureSupported(IDevice.eFeatures.eDveCDRWWrite) And eType = IDiscInfo.eMediaType.eDveCDRW) _
            OrElse (mobjDevice.IsFeatureSupported(IDevice.eFeatures.eDveDVDPlusRWWrite2_4_7_y) And eType = IDiscInfo.eMediaType.eDvdPlusRW) _
            OrElse (mobjDevice.IsFeatureSupported(IDevice.eFeatures.eDveDVDRAMWrite) And eType = IDiscInfo.eMediaType.eDvdRam) _
            OrElse (mobjDevice.IsFeatureSupported(IDevice.eFeatures.eDveBDERWriteSequential) And eType = IDiscInfo.eMediaType.eBDERasable)) Then
			'Disc not Usable
			MsgBox(masMessages(6), MsgBoxStyle.Information, msTitle)
			Me.Close()

			Exit Sub
		End If

        ' Handlers are hooked only after every check passes, and before EraseDisc, so its first
        ' status event is caught.
        AssignEventHandlers()

        ' The quick option picks a quick or full erase, and the speed is always the drive's
        ' maximum. A False result means the erase never started.
        If Not mobjDevice.EraseDisc(optQuick.Checked, mobjDevice.GetMaxWriteSpeed) Then
			MsgBox(masMessages(3), MsgBoxStyle.Critical, msTitle)
			Me.Close()
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' The dialog is modal, so this call returns only after the form closes. mobjDevice is set only
	''' here, so this must run before Erase is clicked.
	''' </summary>
	Public Sub ShowErase(ByVal sLanguage As String, ByVal sTitle As String, ByRef objDevice As IDevice, ByVal icoIcon As Icon)
		msLanguage = sLanguage
		msTitle = sTitle
		mobjDevice = objDevice
		Me.Icon = icoIcon
		SetLanguage()
		SetMessages()
		SetBackgroundColour()
		cmdCancel.Enabled = True
		cmdErase.Enabled = True
		mblnErasing = False
		Me.ShowDialog()
	End Sub

	Private Sub SetBackgroundColour()
		' Only controls directly in Me.Controls are recoloured. Controls nested inside containers
		' keep their colour.
		If InStr(msTitle, "PRO") > 0 Or InStr(msTitle, "Commercial") > 0 Then
			Me.BackColor = System.Drawing.Color.WhiteSmoke
            For Each ctl As Control In Me.Controls
                ctl.BackColor = System.Drawing.Color.WhiteSmoke
            Next
        End If
	End Sub

	Private Sub OnEraseErrorHandler(ByVal eventSender As Object, ByVal eventArgs As OnEraseErrorEventArgs)
		' Device events may arrive on another thread, so the handler re-runs itself on the UI
		' thread before touching any controls.
		If Me.InvokeRequired Then
			Dim d As New OnEraseErrorEventHandler(AddressOf OnEraseErrorHandler)
			Me.Invoke(d, New Object() {eventSender, eventArgs})
			Exit Sub
		End If

		' Shows the device error code and context on the first line, then the sense string and its
		' message on the second.
		MsgBox(masMessages(8) & " (" & eventArgs.error.GetDeviceErrorCode() & ")   " & eventArgs.error.GetErrorContextMsg() & vbCrLf & "(" & eventArgs.error.GetSenseString() & ") " & eventArgs.error.GetSenseErrorMsg(), MsgBoxStyle.Critical)

		cmdCancel.Enabled = True
		cmdErase.Enabled = True
		' Clearing the flag lets the form close again after a failed erase.
		mblnErasing = False

	End Sub

	Private Sub OnEraseStatusHandler(ByVal eventSender As Object, ByVal eventArgs As OnEraseStatusEventArgs)
		If Me.InvokeRequired Then
			Dim d As New OnEraseStatusEventHandler(AddressOf OnEraseStatusHandler)
			Me.Invoke(d, New Object() {eventSender, eventArgs})
			Exit Sub
		End If

		Select Case eventArgs.status
			Case OnEraseStatusEventArgs.eEraseStatusCode.Erasing

				' While this flag is set, frmErase_Closing vetoes every close, until a Success,
				' Error or error event clears it.
				mblnErasing = True
				lblStatus.Text = masMessages(1)
				cmdCancel.Enabled = False
				cmdErase.Enabled = False

			Case OnEraseStatusEventArgs.eEraseStatusCode.Success
				' The disc is ejected before success is reported.
				mobjDevice.Eject(True)

				lblStatus.Text = masMessages(0)

				MsgBox(masMessages(0), MsgBoxStyle.Information, msTitle)
				cmdCancel.Enabled = True
				cmdErase.Enabled = True
				' The flag must be cleared before Close, or frmErase_Closing would cancel the
				' close.
				mblnErasing = False

				Me.Close()

			Case OnEraseStatusEventArgs.eEraseStatusCode.Error
				lblStatus.Text = masMessages(2)
				cmdCancel.Enabled = True
				cmdErase.Enabled = True
				' As with success, the flag is cleared first so that the Close below is not
				' vetoed.
				mblnErasing = False

				Me.Close()

		End Select

	End Sub

	Private Sub frmErase_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' This stops both the window's close box and code-driven closes while an erase is running.
		If mblnErasing Then e.Cancel = True
	End Sub

	''' <summary>
	''' Any culture that is not English gets the French texts.
	''' </summary>
	Private Sub SetMessages()
		'Texts and messages
		If glbCulture.IsEnglish Then
			'English
			masMessages(0) = "Erase complete."
			masMessages(1) = "Erasing disc. Please wait."
			masMessages(2) = "Error erasing disc."
			masMessages(3) = "Could not start erase operation."
			masMessages(4) = ""
			masMessages(5) = "No media loaded."
			masMessages(6) = "Selected drive does not support re-writable discs of this format."
			masMessages(7) = "The current media is not re-writable."
			masMessages(8) = "Device error: "

		Else
			'French
			masMessages(0) = "Effacement terminé"
			masMessages(1) = "Effacement du disque en cours. Veuillez patienter."
			masMessages(2) = "Un problème est survenu en effaçant le disque."
			masMessages(3) = "L'effacement n'a pu débuter."
			masMessages(4) = ""
			masMessages(5) = "Aucun média n'a été inséré."
			masMessages(6) = "Le lecteur sélectionné n'est pas compatible avec les disques réinscriptibles de ce format."
			masMessages(7) = "Le média n'est pas réinscriptible."
			masMessages(8) = "Erreur de l'unité : "

		End If

	End Sub

	''' <summary>
	''' For English, the captions are left as they already stand on the form.
	''' </summary>
	Private Sub SetLanguage()
		If Not glbCulture.IsEnglish Then
			Me.Text = "Effacer le contenu du CD ou DVD réinscriptible"
			optQuick.Text = "Effacement rapide"
			optFull.Text = "Effacement total"
			lblQuickEraseMsg.Text = "L'effacement rapide effacera la table des matières mais n'effacera pas les données du disque."
			lblFullEraseMessage.Text = "L'effacement total effacera la table des matières et toutes les données du disque. Cela pourrait prendre plusieurs minutes, mais cette méthode est recommandée car elle est la plus sécuritaire. "
            cmdErase.Text = "&Effacer"
            cmdCancel.Text = "&Annuler"
        End If
	End Sub
End Class
