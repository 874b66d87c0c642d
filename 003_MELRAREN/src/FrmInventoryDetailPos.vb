''' <summary>
''' A modal dialog for picking an AgriStability commodity, and for some accounts an inventory
''' transaction type, for one account. The caller runs InitializeForm first: it works out the
''' transaction type and commodity type from the account and its inventory account, builds the
''' controls and pre-fills them from the passed details or from the account's last-used commodity.
''' OK builds a new details object with one detail and keeps the chosen commodity ID and text, which
''' the caller then reads through the read-only properties. Cancel closes without changing anything.
''' On load, the captions are replaced when the language is not English.
''' </summary>
Friend Class frmInventoryDetailPos : Inherits frmBase

    ''' <summary>
    ''' Derived from the account's TypeCode in InitializeForm. Codes other than "I" and "E" leave it
    ''' Nothing. It becomes the transaction type whenever the combo is hidden.
    ''' </summary>
    Private mstrType As String
    ''' <summary>
    ''' True only when the commodity type is 4 and mstrType is "S". It decides whether the
    ''' transaction-type combo is shown and filled, and where MapToObjects reads the type from.
    ''' </summary>
    Private mblnShowYear As Boolean
    Private mobjAccount As clsGXAccounts
    Private mobjInventoryAccount As clsGXAccounts
    Private mintCommodityType As Integer
    Private mobjInventoryDetails As clsGXInventoryDetails
    Private mstrAgriStabilityCommodityID As String
    Private mstrAgriStabilityCommodityDescription As String

    ''' <summary>
    ''' Returns the object passed to InitializeForm until OK is pressed. After that it returns a new
    ''' object that holds exactly one detail.
    ''' </summary>
    Public ReadOnly Property InventoryDetails() As clsGXInventoryDetails
        Get
            Return mobjInventoryDetails
        End Get
    End Property
    ''' <summary>
    ''' Set only by MapToObjects, so it stays Nothing after Cancel.
    ''' </summary>
    Public ReadOnly Property AgriStabilityCommodityID As String
        Get
            Return mstrAgriStabilityCommodityID
        End Get
    End Property
    Public ReadOnly Property AgriStabilityCommodityDescription As String
        Get
            Return mstrAgriStabilityCommodityDescription
        End Get
    End Property

    ''****************************************************************
    '' Procedure : InitializeForm
    ''****************************************************************
    Public Function InitializeForm(objAccount As clsGXAccounts, objInventoryDetails As clsGXInventoryDetails) As Boolean

        AESetupBase(Me)

        mobjAccount = objAccount
        ' For example, TypeCode "I" gives "S". If the inventory account's commodity type is 4, the
        ' year combo is then shown.
        Select Case mobjAccount.TypeCode
            Case "I"
                mstrType = "S"
            Case "E"
                mstrType = "P"
        End Select

        mobjInventoryAccount = mobjAccount.GetInventoryAccount
        mintCommodityType = mobjInventoryAccount.AgriStabilityCommodityType
        If mintCommodityType = 4 And mstrType = "S" Then mblnShowYear = True

        mobjInventoryDetails = objInventoryDetails

        ' The order matters. SetupForm and LoadCombos read mblnShowYear and mintCommodityType,
        ' which must already be set. MapToForm assigns control values, so it must run after
        ' LoadCombos has filled the lists.
        SetupForm()
        SetCaptions()
        LoadCombos()
        MapToForm()

        Return True

    End Function
    ''****************************************************************
    '' Procedure : SetupForm
    '' Purpose   : Add design variations here
    ''****************************************************************
    Private Sub SetupForm()
        If mblnShowYear = False Then
            cboInvTransType.Visible = False
            lblInvTransType.Visible = False
        End If
    End Sub

    ''****************************************************************
    '' Procedure : SetCaptions
    ''****************************************************************
    Private Sub SetCaptions()
        If Not mobjAccount Is Nothing Then
            lblAccount.Text = mobjAccount.ToString
        Else
            lblAccount.Text = mobjInventoryAccount.ToString
        End If
    End Sub

    ''****************************************************************
    '' Procedure : LoadCombos
    ''****************************************************************
    Private Sub LoadCombos()
        ' The commodity list is set up with the inventory account's commodity type, so only
        ' matching commodities are offered.
        If mblnShowYear = True Then cboInvTransType.AESetup(mgrGXStatic.StListInventoryTransactionTypePerishableSale)
        bizAgristabilityCommodityID.AESetup(mintCommodityType, True)
    End Sub
    ''****************************************************************
    '' Procedure : MapToForm
    '' Purpose   : Bind to db
    ''****************************************************************
    Private Sub MapToForm()

        ' With no existing details, the form pre-selects the commodity this inventory account used
        ' last. An empty result leaves the control's default selection.
        If mobjInventoryDetails Is Nothing Then

            'Attempt to use previous description for the commodity
            Dim strLastCommodityID As String = mgrGXTransactions.GetLastAgriStabilityCommodityIDUsedByAccountID(mobjInventoryAccount.AccountID)
            If strLastCommodityID <> String.Empty Then
                bizAgristabilityCommodityID.AEValue = strLastCommodityID
            End If
        Else
            ' Only the first detail is read, so a passed details object must hold at least one
            ' entry.
            If mblnShowYear = True Then
                cboInvTransType.AEValue = mobjInventoryDetails.Details(0).InventoryTransactionType
            End If

            ' A Nothing commodity ID leaves the control at its default rather than assigning
            ' Nothing.
            If Not mobjInventoryDetails.Details(0).AgriStabilityCommodityID Is Nothing Then
                bizAgristabilityCommodityID.AEValue = mobjInventoryDetails.Details(0).AgriStabilityCommodityID
            End If
        End If
    End Sub
    ''****************************************************************
    '' Procedure : MapToObjects
    ''****************************************************************
    Private Sub MapToObjects()
        ' A new detail is built instead of editing the passed one, so this code never changes the
        ' caller's original details object.
        Dim objInventoryDetail As New clsGXInventoryDetail

        If mblnShowYear = True Then
            objInventoryDetail.InventoryTransactionType = cboInvTransType.AEValue
        Else
            ' When the combo is hidden, the type comes from the account. For example, an "E"
            ' account stores "P".
            objInventoryDetail.InventoryTransactionType = mstrType
        End If

        objInventoryDetail.AgriStabilityCommodityID = bizAgristabilityCommodityID.AEValue

        mobjInventoryDetails = New clsGXInventoryDetails
        mobjInventoryDetails.Details.Add(objInventoryDetail)

        ' The selected text is kept next to the ID so the caller can show the description without
        ' another lookup.
        mstrAgriStabilityCommodityID = bizAgristabilityCommodityID.AEValue
        mstrAgriStabilityCommodityDescription = bizAgristabilityCommodityID.SelectedText


    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Save always returns True at present, so pressing OK always maps the values and closes
        ' the dialog.
        If Save() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' MapToObjects is skipped, so InventoryDetails still returns the object originally passed
        ' in.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''****************************************************************
    '' Procedure : Save
    ''****************************************************************
    Private Function Save() As Boolean

        MapToObjects()

        Return True

    End Function

    ''****************************************************************
    '' Procedure : FillFrenchCaptions
    ''****************************************************************
    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles Me.Load
        ' Only non-English sessions are changed; English keeps the captions set in the designer.
        If prxLanguage.IsEnglish = False Then
            Me.Text = "Détails de stock"
            Me.btnOk.Text = "&OK"
            Me.btnCancel.Text = "A&nnuler"
            Me.lblDetailLabel.Text = "Grade :"
            Me.lblInvTransType.Text = "Année :"

        End If
    End Sub

End Class
