Partial Friend Class frmChequeEditAdvance
    Inherits MELRAREN.frmBase


#Region "Class level variables"

    ''' <summary>
    ''' The form is in edit mode unless CreateCheque has run.
    ''' </summary>
    Private mblnAddMode As Boolean = False ' If True, then adding else editing.
    Private mblnDirty As Boolean

    ' The pay cheque to be edited on the form.
    Private mobjPayCheque As clsGXPayCheques
    Private mobjPayChequeDetails As clsGXPayChequeDetails

    Private mobjEmployee As clsGXEmployees

#End Region

#Region "Display"

    Public Overloads Function ShowDialog(ByVal dteChequeDate As Date, ByVal dtePayPeriodEndDate As Date, ByVal objEmployee As clsGXEmployees) As System.Windows.Forms.DialogResult

        If Not CreateCheque(dteChequeDate, dtePayPeriodEndDate, objEmployee) Then
            Return System.Windows.Forms.DialogResult.Abort
        End If

        Return Me.ShowDialog

    End Function

    Public Overloads Function ShowDialog(ByVal objPayCheque As clsGXPayCheques) As System.Windows.Forms.DialogResult

        mobjPayCheque = objPayCheque.Clone()
        mobjEmployee = mobjPayCheque.GetEmployee()

        ' Get the pay cheque details
        Dim objPayChequeDetailsList As List(Of clsGXPayChequeDetails) = mgrGXPayCheques.GetDetailsListByPayChequeIDAndDetailType(mobjPayCheque.PayChequeID, "A")
        ' Only the first detail of type "A" is edited and saved back; if none exists, a new
        ' detail of that type stands in, so the cheque itself can still be saved.
        If objPayChequeDetailsList.Count > 0 Then
            mobjPayChequeDetails = objPayChequeDetailsList.Item(0)
        Else
            mobjPayChequeDetails = New clsGXPayChequeDetails()
            mobjPayChequeDetails.PayChequeID = mobjPayCheque.PayChequeID
            mobjPayChequeDetails.DetailType = "A"
        End If

        objPayChequeDetailsList = Nothing
        Return Me.ShowDialog()

    End Function

    ''' <summary>
    ''' Creates a new default paycheque for the specified employee without showing the form.
    ''' Used for batch generating advance cheques.
    ''' </summary>
    Public Function CreateDefaultCheque(ByVal dteChequeDate As Date, ByVal dtePayPeriodEndDate As Date, ByVal objEmployee As clsGXEmployees) As Boolean

        ' Create the new check
        If Not CreateCheque(dteChequeDate, dtePayPeriodEndDate, objEmployee) Then
            Return False
        End If

        ' The form is initialized even though it is never shown, because SaveData reads every
        ' value back from the controls, so MapToForm must fill them first.
        If Not InitializeForm() Then
            Return False
        End If

        Return SaveData()

    End Function

    ''' <summary>
    ''' Creates the default cheque.
    ''' </summary>
    Private Function CreateCheque(ByVal dteChequeDate As Date, ByVal dtePayPeriodEndDate As Date, ByVal objEmployee As clsGXEmployees) As Boolean

        ' Add mode picks the window title in SetGUIStrings and the insert path in SaveData.
        mblnAddMode = True

        mobjPayCheque = New clsGXPayCheques()

        mobjPayCheque.ChequeType = "A"
        ' The next number is taken when the cheque is created, and the user can overwrite it in
        ' the reference field.
        mobjPayCheque.ChequeNumber = CStr(mgrGXPayCheques.GetNextChequeNumber())
        mobjPayCheque.ChequeDate = dteChequeDate
        mobjPayCheque.PayPeriodEndDate = dtePayPeriodEndDate
        mobjPayCheque.EmployeeID = objEmployee.EmployeeID

        mobjPayChequeDetails = New clsGXPayChequeDetails()
        mobjPayChequeDetails.DetailType = "A"

        mobjEmployee = objEmployee

        Return True

    End Function

    Private Overloads Function ShowDialog() As System.Windows.Forms.DialogResult

        If Not InitializeForm() Then
            Return System.Windows.Forms.DialogResult.Abort
        End If

        Return MyBase.ShowDialog()

    End Function

    Private Function InitializeForm() As Boolean

        Try

            ' Set up the base class first so everything is centrally controlled.
            AESetupBase(Me)

            ' Initialize the GUI
            SetGUIStrings()
            SetMasks()
            GetData()
            MapToForm()

            ' Setting the amount controls in MapToForm raises TextChanged, which marks the form
            ' dirty, so the flag is cleared only after mapping.
            mblnDirty = False

        Catch ex As Exception
            ' The error is recorded for later display, and False makes the callers return Abort or
            ' False.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "Display Setup"

    ''' <summary>
    ''' Assign all text strings in the GUI.
    ''' </summary>
    Private Sub SetGUIStrings()

        If mblnAddMode Then
            Me.Text = utlMsg.GetString(928844967, "", "", "")
        Else
            Me.Text = utlMsg.GetString(-1594470660, "", "", "")
        End If

        lblChequeNumberLabel.Text = utlMsg.GetString(-2110796904, "", "", "")  'Reference:
        lblChequeDateLabel.Text = utlMsg.GetString(1364309861, "", "", "")  'Date:
        lblAdvancePayLabel.Text = utlMsg.GetString(735345982, "", "", "")  'Net amount:
        lblAccruedAdvancesLabel.Text = utlMsg.GetString(-1470424268, "", "", "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "") '&Save
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "") ' &Cancel
        lblMemo.agxText = utlMsg.GetString(258675685, "", "", "") 'Memo:
    End Sub

    ''' <summary>
    ''' Set up masks on c1 controls
    ''' </summary>
    Private Sub SetMasks()
        utlForm.FormatC1Currency(ctxtAccruedAdvances)
        utlForm.FormatC1Currency(ctxtAdvancePay)
        ' These limits cap what MapToObjects can copy into the memo and cheque number.
        txtMemo.agxMaxLength = 50
        ctxtChequeNumber.agxMaxLength = 10
    End Sub

    ''' <summary>
    ''' Refresh the data based on the current data in the form.
    ''' </summary>
    Private Sub GetData()

    End Sub

    ''' <summary>
    ''' Map all entities to the form.  This form does not bind to the underlying entity,
    ''' so whenever the underlying entity changes, you need to map to the form.
    ''' </summary>
    Private Sub MapToForm()

        ' Map the objects to the form
        Me.lblEmployeeName.Text = mobjEmployee.GetFullName()
        Me.lblChequeDate.Text = mobjPayCheque.ChequeDate.ToShortDateString()
        Me.ctxtChequeNumber.agxText = mobjPayCheque.ChequeNumber
        Me.txtMemo.agxText = mobjPayCheque.Memo
        Me.ctxtAdvancePay.agxValue = mobjPayCheque.GrossAmount
        ' Accrued advances come from the employee and are shown only, since MapToObjects never
        ' writes them back.
        Me.ctxtAccruedAdvances.agxValue = mobjEmployee.AccruedAdvances

    End Sub

    ''' <summary>
    ''' Map form back to objects.
    ''' </summary>
    Private Sub MapToObjects()

        mobjPayCheque.ChequeNumber = ctxtChequeNumber.agxText
        mobjPayCheque.Memo = txtMemo.agxText
        ' Advance cheques are saved with gross equal to net, and the detail line carries the same
        ' value, e.g. 250.00 entered gives gross 250.00, net 250.00 and detail 250.00.
        mobjPayCheque.GrossAmount = ctxtAdvancePay.agxValue
        mobjPayCheque.NetAmount = ctxtAdvancePay.agxValue

        ' Map to details
        mobjPayChequeDetails.Amount = ctxtAdvancePay.agxValue

    End Sub

    ''' <summary>
    ''' If there is a validation error, set the focus to the correct control,
    ''' preferably the tab on which the control resides.
    ''' </summary>
    Private Sub SetErrorFocus()
    End Sub

    ''' <summary>
    ''' Save the data.
    ''' </summary>
    Private Function SaveData() As Boolean

        MapToObjects()

        ' Collect Details
        Dim lstDetails As New List(Of clsGXPayChequeDetails)
        lstDetails.Add(mobjPayChequeDetails)

        If mblnAddMode Then
            ' Add a new item
            If Not mgrGXPayCheques.InsertPayChequeAndDetails(mobjPayCheque, lstDetails) Then
                glbError.ShowError()
                Me.SetErrorFocus()
                Return False
            End If
        Else
            ' Edit an existing pay cheque
            If Not mgrGXPayCheques.UpdatePayChequeAndDetails(mobjPayCheque, lstDetails) Then
                glbError.ShowError()
                SetErrorFocus()
                Return False
            End If
        End If

        ' Cleared before btnSave_Click closes the form, so Form_Closing does not ask to save
        ' again.
        mblnDirty = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Return True

    End Function

    ''' <summary>
    ''' Only the amount and memo fields mark the form dirty, so editing the reference alone closes
    ''' without a save prompt.
    ''' </summary>
    Private Sub Dirty(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtAccruedAdvances.TextChanged, ctxtAdvancePay.TextChanged, txtMemo.TextChanged
        mblnDirty = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SaveData() Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Do not allow the form to close without validating.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If mblnDirty Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case System.Windows.Forms.DialogResult.Yes
                    ' If saving fails, the close is cancelled so the user can correct the entry.
                    If Not SaveData() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                ' Cancel keeps the form open, and No closes it without saving.
                Case System.Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case System.Windows.Forms.DialogResult.No
            End Select
        End If

    End Sub

#End Region


End Class
