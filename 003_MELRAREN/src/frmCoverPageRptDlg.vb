''' <summary>
''' Dialog that builds a cover page report from business details the user can include or leave out.
''' InitializeReport fills the labels with localized text, sets input limits, then loads the saved
''' business information, a default title and today's date into the inputs. Generate later reads
''' those inputs into a new rptCoverPage, copying each section only when its check box is ticked and
''' blanking it otherwise, then hands the report to mfrmReportViewer. Check box change handlers
''' enable each section's inputs only while it is ticked, and clicking an address label flips the
''' address check box.
''' </summary>
Friend Class frmCoverPageRptDlg

#Region "Class Variables"

#End Region

#Region "Form Methods"

	''' <summary>
	''' Runs the setup steps in order: captions, then input limits, then data, so that values are
	''' loaded into inputs that already carry their limits and masks. Any exception is recorded
	''' through glbError with code -1 and reported as False; otherwise True is returned.
	''' </summary>
	Public Overrides Function InitializeReport() As Boolean

		Try

			Call SetGUIStrings()

			Call SetControls()

			Call MapToForm()

		Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
			Return False
		End Try

		Return True

	End Function


    Private Sub SetGUIStrings()

		Me.lblInfo.agxText = utlMsg.GetString(404981978, "", "", "")
		Me.lblTitle.agxText = utlMsg.GetString(-148180005, "", "", "")
		Me.chkName.Text = utlMsg.GetString(-1999000068, "", "", "")
		Me.chkAddress.Text = utlMsg.GetString(1026458364, "", "", "")
		Me.lblAddress2.agxText = utlMsg.GetString(1026458367, "", "", "")
		Me.lblCity.agxText = utlMsg.GetString(662626412, "", "", "")
		Me.lblProvince.agxText = utlMsg.GetString(1111200981, "", "", "")
		Me.lblPostalCode.agxText = utlMsg.GetString(900946291, "", "", "")
		Me.chkPhone.Text = utlMsg.GetString(2054392683, "", "", "")
		Me.chkFax.Text = utlMsg.GetString(790689402, "", "", "")
		Me.chkEmail.Text = utlMsg.GetString(732879587, "", "", "")
		Me.chkDate.Text = utlMsg.GetString(-842848869, "", "", "")
		Me.chkMessage.Text = utlMsg.GetString(-702252074, "", "", "")

	End Sub


	''' <summary>
	''' set control format and max length
	''' </summary>
    Private Sub SetControls()

		Me.txtTitle.agxMaxLength = 100
		Me.txtName.agxMaxLength = 60
		Me.txtAddress1.agxMaxLength = 50
		Me.txtAddress2.agxMaxLength = 50
		Me.txtCity.agxMaxLength = 50
		' Two characters holds only an abbreviated province code, not the full name.
		Me.txtProvince.agxMaxLength = 2
		' The postal code is limited by an input mask instead of a maximum length.
		utlC1.TextFmtNew(Me.txtPostalCode, utlC1.eMaskType.iPostalCode)
		Me.txtEmail.agxMaxLength = 50
		Me.txtMessage.agxMaxLength = 240

	End Sub


    ''' <summary>
    ''' Business details are read once from the stored settings. The title comes from localized text
    ''' rather than from the settings, and the date defaults to today.
    ''' </summary>
    Private Sub MapToForm()
        Dim vobjGXBusinessInformation As clsGXBusinessInformation

		vobjGXBusinessInformation = mgrGXBusinessInformation.Settings()

		Me.txtName.agxText = vobjGXBusinessInformation.CompanyName
		Me.txtAddress1.agxText = vobjGXBusinessInformation.Address1
		Me.txtAddress2.agxText = vobjGXBusinessInformation.Address2
		Me.txtCity.agxText = vobjGXBusinessInformation.City
		Me.txtProvince.agxText = vobjGXBusinessInformation.Province
		Me.txtPostalCode.agxText = vobjGXBusinessInformation.PostalCode

		' Phone and fax are set through Value rather than agxText; Generate later reads them back
		' through Text.
		Me.txtPhone.Value = vobjGXBusinessInformation.PhoneNumber
		Me.txtFax.Value = vobjGXBusinessInformation.FaxNumber
        Me.txtEmail.agxText = vobjGXBusinessInformation.EMail

        ' Only the reference is dropped; the inputs already hold copies of the values.
        vobjGXBusinessInformation = Nothing

		Me.txtTitle.agxText = utlMsg.GetString(-1097370294, "", "", "")	'Title default
		' Now.Date removes the time of day, so only the calendar date is shown.
		Me.txtDate.AEValue = Now.Date

	End Sub


    ''' <summary>
    ''' Builds a fresh report on each call from the current inputs. An unchecked section is always
    ''' sent as an empty string, or Nothing for the date, so the report prints nothing for it. The
    ''' result is whether the viewer reports content after loading the report.
    ''' </summary>
    Public Overrides Function Generate() As Boolean

		Dim rptCoverPage As New rptCoverPage


		rptCoverPage.Title = Me.txtTitle.agxText

		'  option Include Name
		If Me.chkName.AEValue Then
			rptCoverPage.BusinessName = Me.txtName.agxText
		Else
			rptCoverPage.BusinessName = String.Empty
        End If

		'  address option
		If Me.chkAddress.AEValue Then
			rptCoverPage.Address1 = Me.txtAddress1.agxText
			rptCoverPage.Address2 = Me.txtAddress2.agxText
            ' City, province and postal code go on one line, with a comma only when the city has
            ' text. For example, "Town", "AB", "T0A 0A0" gives "Town, AB  T0A 0A0", while an empty
            ' city gives "AB  T0A 0A0". The two spaces are always added, even when every field is
            ' empty.
            rptCoverPage.Address3 = Me.txtCity.agxText & If(Me.txtCity.TextLength > 0, ", ", String.Empty) & Me.txtProvince.agxText & "  " & Me.txtPostalCode.agxText
        Else
			rptCoverPage.Address1 = String.Empty
			rptCoverPage.Address2 = String.Empty
			rptCoverPage.Address3 = String.Empty
        End If

		'  option Phone
		If Me.chkPhone.AEValue Then
			' Each contact line is a localized label, a colon and the value, e.g. "<label>: "
			' followed by the phone text.
			rptCoverPage.Phone = utlMsg.GetString(-83107715, "", "", "") & ": " & Me.txtPhone.Text
		Else
			rptCoverPage.Phone = String.Empty
		End If

		'  option Fax
		If Me.chkFax.AEValue Then
			rptCoverPage.Fax = utlMsg.GetString(-114408052, "", "", "") & ": " & Me.txtFax.Text
		Else
			rptCoverPage.Fax = String.Empty
		End If

		'  option Email
		If Me.chkEmail.AEValue Then
			rptCoverPage.Email = utlMsg.GetString(-645363999, "", "", "") & ": " & Me.txtEmail.agxText
		Else
			rptCoverPage.Email = String.Empty
		End If

		'  option Date
		If Me.chkDate.AEValue Then
			rptCoverPage.CoverDate = Me.txtDate.AEValue
		Else
			rptCoverPage.CoverDate = Nothing
		End If

		'  option Message
		If Me.chkMessage.AEValue Then
			rptCoverPage.Message = Me.txtMessage.agxText
		Else
			rptCoverPage.Message = String.Empty
		End If

        ' Hands the report to the shared viewer together with a localized caption.
        mfrmReportViewer.SetActiveReport(rptCoverPage, utlMsg.GetString(1049683426, "", "", ""))
        Return mfrmReportViewer.HasContent
    End Function

#End Region

#Region "Form control actions"

    ''' <summary>
    ''' Each of these handlers keeps a section's inputs enabled only while its check box is ticked,
    ''' so disabled inputs match what Generate leaves out.
    ''' </summary>
    Private Sub chkName_agxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkName.AEModified
        Me.txtName.agxEnabled = Me.chkName.AEValue
    End Sub
    Private Sub chkAddress_agxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAddress.AEModified

        Me.txtAddress1.agxEnabled = Me.chkAddress.AEValue
        Me.txtAddress2.agxEnabled = Me.chkAddress.AEValue
        Me.txtCity.agxEnabled = Me.chkAddress.AEValue
        Me.txtProvince.agxEnabled = Me.chkAddress.AEValue
        Me.txtPostalCode.agxEnabled = Me.chkAddress.AEValue

    End Sub

    ''' <summary>
    ''' Clicking any address label inverts the address check box, so the labels act as part of that
    ''' check box.
    ''' </summary>
    Private Sub Address_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblCity.Click, lblProvince.Click, lblPostalCode.Click, lblAddress2.Click

        Me.chkAddress.AEValue = Not Me.chkAddress.AEValue

    End Sub
    Private Sub chkPhone_agxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPhone.AEModified

        Me.txtPhone.agxEnabled = Me.chkPhone.AEValue

    End Sub
    Private Sub chkFax_agxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFax.AEModified

        Me.txtFax.agxEnabled = Me.chkFax.AEValue

    End Sub
    Private Sub chkEmail_agxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEmail.AEModified

        Me.txtEmail.agxEnabled = Me.chkEmail.AEValue

    End Sub

    Private Sub chkDate_agxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDate.AEModified

        ' The date input is toggled through Enabled, not agxEnabled as the other inputs are.
        Me.txtDate.Enabled = Me.chkDate.AEValue

    End Sub
    Private Sub chkMessage_agxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMessage.AEModified

        Me.txtMessage.agxEnabled = Me.chkMessage.AEValue

    End Sub

    Private Sub Address_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub Address_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub Address_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub Address_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

#End Region

End Class
