Imports MELRAREN.utlMsg

Friend Class frmEagleExport
    Implements IAEForm
    ''' <summary>
    ''' Read once when the form is created, so later changes to the setting are not seen.
    ''' </summary>
    Dim mstrEmail As String = mgrGXBusinessInformation.Settings.EMail

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Try
            If Not CheckEmail() Then
                Return False
            End If
 
            AESetupBase(Me)
            SetGUIStrings()
            SetControls()
            If Not ValidateUser() Then
                Return False
            End If 
        Catch ex As Exception
            ' Error
            glbError.SetError(ex)
            Return False
        End Try

        Return True

    End Function

    Private Function CheckEmail() As Boolean
        If mstrEmail.Length = 0 Then
            glbError.SetError(-1353043839) 'The system option No. 11 (Default E-Mail add) is not defined..
            Return False
        End If
        Return True
    End Function

    Private Sub SetGUIStrings()

        Text = GetString(329086505) 'Export to Backswath EAGLE
        btnSubmit.Text = GetString(1728013617) 'Submit
        btnClose.Text = GetString(-317986589) 'Close
     
    End Sub

    Private Sub SetControls()
        ' Without HTML strings the <href> tag from SetInfoLabel would show as plain text and
        ' HyperlinkClick would not be raised.
        lblInfo.AllowHtmlString = True
    End Sub

    Private Sub SetInfoLabel(strMessage As String, strUrl As String)
        ' An empty URL leaves any |URL| placeholder in the text as it is; otherwise every
        ' occurrence is replaced.
        strMessage = strMessage.Replace("|EMAIL|", mstrEmail)
        If strUrl.Length > 0 Then
            strMessage = strMessage.Replace("|URL|", "<href=" & strUrl & ">" & strUrl & "</href>")
        End If
        lblInfo.Text = strMessage
    End Sub

    Private Function ValidateUser() As Boolean

        ' Cleared first so HasError reflects only this call.
        glbError.ClearError
        Dim response As utlExportEagle.EagleResponse = utlExportEagle.ValidateUser(mstrEmail)
        If glbError.HasError Then
            Return False
        End If

        If response.Success Then
            btnSubmit.Visible = True
            SetInfoLabel(GetString(-183016326), response.Url) 'We will process your request and send an email to |EMAIL| within |HOURS| hours with the download link.
        Else
            btnSubmit.Visible = False
            SetInfoLabel(response.ErrorMessage, response.Url)
        End If

        ' A refusal from the service still opens the form, showing its message with Submit hidden;
        ' only errors reported through glbError stop it.
        Return True

    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim response As utlExportEagle.EagleResponse = utlExportEagle.Export()
            If response.Success Then
                ' Hidden so the same request cannot be submitted twice.
                btnSubmit.Visible = False
                SetInfoLabel(GetString(1329611527), response.Url) 'Your request is successfully submitted. We will process your request and email you at |EMAIL| within |HOURS| Hours with download link.
            Else
                glbError.ShowError()
            End If
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lblInfo_HyperlinkClick(sender As Object, e As DevExpress.Utils.HyperlinkClickEventArgs) Handles lblInfo.HyperlinkClick
        Process.Start(e.Link) ' Open in browser
    End Sub

End Class
