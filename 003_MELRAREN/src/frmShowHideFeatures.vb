''' <summary>
''' Presents a checkable tree of optional features grouped under top-level menu nodes, and copies
''' check states to and from a clsGXPreferences object. InitializeForm reads payroll activation;
''' SetControls drops the payroll top-level node when payroll is off and shifts the later top-level
''' indexes down; SetGUIStrings then captions nodes through those adjusted indexes. The mapping
''' methods, CheckAllTreeNodes and the read-only properties locate nodes by the same index fields
''' plus per-menu enum positions, so they stay aligned with the tree either way. The AfterCheck
''' handler cascades checks down and up and raises evnPrefsChanged for the cheque, point-of-sale and
''' statement nodes, and hovering a node shows its localized description.
''' </summary>
Friend Class frmShowHideFeatures
    Inherits MELRAREN.frmBase
    Implements MELRAREN.IAEForm

#Region "Private Members"
    Private mblnOptionFlag As Boolean = False
    ''' <summary>
    ''' True when payroll is activated. It is set in InitializeForm and tested before every access
    ''' to the payroll top-level node, because that node is removed from the tree when this is
    ''' False.
    ''' </summary>
    Private mblnPayroll As Boolean = False
    ''' <summary>
    ''' Positions of the top-level menu nodes in the tree's Nodes collection as laid out in the
    ''' designer. Setup, Transactions and Inventory sit before Payroll and never move. SetControls
    ''' decrements Taxes, Management and Tools when the payroll node is removed, so Taxes goes from
    ''' 4 to 3 and Tools from 6 to 5.
    ''' </summary>
    Dim mintLevel1NodesSetup As Integer = 0
    Dim mintLevel1NodesTransactions As Integer = 1
    Dim mintLevel1NodesInventory As Integer = 2
    ''' <summary>
    ''' After the payroll node is removed, index 3 names the Taxes node, which is why every use of
    ''' this field is guarded by mblnPayroll.
    ''' </summary>
    Dim mintLevel1NodesPayroll As Integer = 3
    Dim mintLevel1NodesTaxes As Integer = 4
    Dim mintLevel1NodesManagement As Integer = 5
    Dim mintLevel1NodesTools As Integer = 6
#End Region

#Region "Enumerations"
    ''' <summary> Controls order of setup nodes in tree </summary>
    Private Enum enmSetupNodes As Integer
        ''' <summary>
        ''' Each enum value is used directly as a child index under its top-level node, so the
        ''' values must match the order of the child nodes in the designer tree. Reordering either
        ''' side makes captions, check mapping and the exposed properties address the wrong feature.
        ''' </summary>
        intCapitalAssets = 0
        intEnterprises = 1
    End Enum

    ''' <summary> Controls order of transaction nodes in tree </summary>
    Private Enum enmTransactionsNodes As Integer
        intBankRec = 0
        intPOS = 1
        intPSA = 2
        intCheques = 3
        intStatements = 4
    End Enum

    ''' <summary> Controls order of inventory nodes in tree </summary>
    Private Enum enmInventoryNodes As Integer
        intAgriStability = 0
    End Enum

    ''' <summary> Controls order of taxes nodes in tree </summary>
    Private Enum enmTaxesNodes As Integer
        intOptMandInvAdj = 0
    End Enum

    ''' <summary> Controls order of management_tools nodes in tree </summary>
    Private Enum enmManagementToolsNodes As Integer
        intAssetDepreciation = 0
        intBenchmarking = 1
        intBudget = 2
        intCashFlow = 3
        intFMV = 4
    End Enum

    ''' <summary> Controls order of analytical tools nodes in tree </summary>
    Private Enum enmToolsNodes As Integer
        intDataExport = 0
        intDataImport = 1
        intLoanCalc = 2
    End Enum

#End Region
    ''' <summary>
    ''' Raised only from the AfterCheck handler, when the cheques, point-of-sale or statements node
    ''' changes, so the calling form can re-read ShowCheques, ShowPOS and ShowStatements.
    ''' </summary>
    Public Event evnPrefsChanged()
    #Region "Initializing Form Values"
    ''' <summary>
    ''' Fixes mblnPayroll and, through SetControls, the top-level index fields that every other
    ''' member reads. It has no failure path and always returns True.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        '*******************************************************
        'Purpose: This function returns the initial values for a form.
        '
        '
        'Parameters: None
        'Returns: True
        '*******************************************************

        'get template data
        mblnPayroll = (mgrGXActivation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated)

        ' Order matters: SetControls uses mblnPayroll, computed just above, to decide whether to
        ' remove the payroll node. SetGUIStrings must follow it because it captions nodes through
        ' the indexes SetControls may have shifted.
        SetControls()
        SetGUIStrings()

        Return True
    End Function

    ''' <summary>
    ''' Prepares the tree's look and selection, then removes the payroll menu when payroll isn't
    ''' activated. The Setup node is selected before the removal, and the removal doesn't affect it
    ''' because index 0 precedes the payroll node.
    ''' </summary>
    Private Sub SetControls()

        lblShowHideDescription.agxText = String.Empty
        trvShowHideFeatures.ExpandAll()
        trvShowHideFeatures.SelectedNode = trvShowHideFeatures.Nodes(mintLevel1NodesSetup)
        lblShowHideDescription.agxText = String.Empty
        trvShowHideFeatures.ShowLines = True
        ' With the expand/collapse glyphs hidden and ExpandAll applied, every feature node is
        ' shown beneath its menu.
        trvShowHideFeatures.ShowPlusMinus = False
        trvShowHideFeatures.ExpandAll()

        'remove payroll menu if not activated
        If Not mblnPayroll Then
            ' Removing a node shifts every later top-level node one place left. The three indexes
            ' after Payroll are therefore decremented so they keep naming the same menus; for
            ' example Management moves from 5 to 4.
            trvShowHideFeatures.Nodes(mintLevel1NodesPayroll).Remove()
            mintLevel1NodesTaxes -= 1
            mintLevel1NodesManagement -= 1
            mintLevel1NodesTools -= 1

        End If

    End Sub

#End Region

#Region "Labels Captions and Strings"
    Private Sub SetGUIStrings()
        '*******************************************************
        'Purpose: This function loads captions and other strings
        '         (e.g. messages) from the language string file and
        '         puts them on the form and in the string variables.
        'Parameters: None
        'Returns: None
        '*******************************************************

        'Setup menu
        trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Text = utlMsg.GetString( _
                                "str0119-Setup menu", "", "", "")
        ' Statement order here doesn't matter, because each child is addressed by its enum index,
        ' so Enterprises (1) can be captioned before Capital assets (0).
        trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Nodes(enmSetupNodes.intEnterprises).Text = _
                utlMsg.GetString("str1530-Display enterprises in main window", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Nodes(enmSetupNodes.intCapitalAssets).Text = _
                utlMsg.GetString("str0120-Capital assets and CCA/depreciation", "", "", "")

        'Transactions menu
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Text = utlMsg.GetString( _
            "str0122-Transactions menu", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intBankRec).Text = _
                utlMsg.GetString("str0123-Bank reconciliation", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPSA).Text = _
                utlMsg.GetString("str0124-Purchase and sales analysis (PSA)", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPOS).Text = _
                utlMsg.GetString("str0391-Point of sale or use computerized invoices", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intCheques).Text = _
                utlMsg.GetString("str2617-Print cheques option", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intStatements).Text = _
                utlMsg.GetString("str0311-Print statements option", "", "", "")

        'Inventory menu
        trvShowHideFeatures.Nodes(mintLevel1NodesInventory).Text = utlMsg.GetString( _
            "str0125-Inventory menu", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesInventory).Nodes(enmInventoryNodes.intAgriStability).Text = _
                utlMsg.GetString("str0128-Detailed inventory and Agristability", "", "", "")

        'Payroll Menu
        If mblnPayroll Then
            ' Guarded because without the payroll node, index 3 would be the Taxes node. The Taxes
            ' caption is set just below through the shifted mintLevel1NodesTaxes.
            trvShowHideFeatures.Nodes(mintLevel1NodesPayroll).Text = _
                    utlMsg.GetString("str0958-Payroll menu", "", "", "")
        End If

        'Taxes menu
        trvShowHideFeatures.Nodes(mintLevel1NodesTaxes).Text = utlMsg.GetString( _
            "str0126-Taxes menu", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTaxes).Nodes(enmTaxesNodes.intOptMandInvAdj).Text = _
            utlMsg.GetString("str0129-Optional and mandatory inventory adjustments", "", "", "")

        'Management_tools
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Text = utlMsg.GetString( _
            "str0998-Management menu", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intBudget).Text = _
                utlMsg.GetString("str0130-Budget", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intCashFlow).Text = _
                utlMsg.GetString("str0131-Cash Flow", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intAssetDepreciation).Text = _
                utlMsg.GetString("str1445-Asset Depreciation", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intBenchmarking).Text = _
                utlMsg.GetString("str0134-Benchmarking", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intFMV).Text = _
                utlMsg.GetString("str0756-Fair market value", "", "", "")

        'Analytical tools
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Text = utlMsg.GetString( _
            "str1051-Tools menu", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intLoanCalc).Text = _
                utlMsg.GetString("str0347-Loan calculator", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intDataImport).Text = _
                utlMsg.GetString("str1437-Data import tools", "", "", "")
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intDataExport).Text = _
                utlMsg.GetString("str1438-Data export tools", "", "", "")

    End Sub
#End Region

#Region "MaptoForm and MapToObject Functions"
    ''' <summary>Checks or unchecks all the tree nodes</summary>
    ''' <param name="blnCheck">Value to give to tree nodes.  True = checked.</param>
    Public Sub CheckAllTreeNodes(ByVal blnCheck As Boolean)

        ' Only top-level nodes are assigned. Each assignment that changes a state runs the
        ' AfterCheck handler, which pushes the same state to every child through
        ' CheckAllChildNodes.
        trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Checked = blnCheck
        trvShowHideFeatures.Nodes(mintLevel1NodesInventory).Checked = blnCheck

        'When payroll trans is off, this payroll node is removed.
        'No longer a child node for other nodes.
        If mblnPayroll Then
            trvShowHideFeatures.Nodes(mintLevel1NodesPayroll).Checked = blnCheck
        End If
        ' Checking Transactions also cascades to its cheques, point-of-sale and statements
        ' children, so this call can raise evnPrefsChanged.
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Checked = blnCheck
        trvShowHideFeatures.Nodes(mintLevel1NodesTaxes).Checked = blnCheck
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Checked = blnCheck
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Checked = blnCheck

    End Sub

    ''' <summary>
    ''' Only leaf feature nodes are assigned, apart from the payroll top-level node. Each child that
    ''' becomes checked also checks its parent through AfterCheck. A child set to False never
    ''' unchecks its parent, so a top-level node that was already checked stays checked.
    ''' </summary>
    Public Sub MaptoForm(ByVal objPref As clsGXPreferences)
        '*******************************************************
        'Purpose: Load the form.
        'Parameters: objPref as clsGXPreferences
        'Returns: None
        '*******************************************************
        trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Nodes(enmSetupNodes.intEnterprises).Checked = objPref.ShowEnterprises
        trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Nodes(enmSetupNodes.intCapitalAssets).Checked = objPref.ShowCapitalAssets
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intBankRec).Checked = objPref.ShowBankRec
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPSA).Checked = objPref.ShowPSA
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPOS).Checked = objPref.ShowPOS
        ' Assigning the cheques, point-of-sale and statements nodes can raise evnPrefsChanged
        ' while the form is being loaded.
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intCheques).Checked = objPref.ShowCheques
        trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intStatements).Checked = objPref.ShowStatements
        trvShowHideFeatures.Nodes(mintLevel1NodesInventory).Nodes(enmInventoryNodes.intAgriStability).Checked = objPref.ShowDetailedInventory
        If mblnPayroll Then
            ' Payroll is stored on the top-level node itself, and checking it cascades to any
            ' child nodes it has.
            trvShowHideFeatures.Nodes(mintLevel1NodesPayroll).Checked = objPref.ShowPayroll
        End If
        trvShowHideFeatures.Nodes(mintLevel1NodesTaxes).Nodes(enmTaxesNodes.intOptMandInvAdj).Checked = objPref.ShowOptMandInventory
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intBudget).Checked = objPref.ShowBudget
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intCashFlow).Checked = objPref.ShowCashflow
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intAssetDepreciation).Checked = objPref.ShowAssetDepreciation
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intBenchmarking).Checked = objPref.ShowBenchmarking
        trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intFMV).Checked = objPref.ShowFMV
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intLoanCalc).Checked = objPref.ShowLoanCalculator
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intDataImport).Checked = objPref.ShowDataImport
        trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intDataExport).Checked = objPref.ShowDataExport
    End Sub

    ''' <summary>
    ''' Writes into the same instance it receives and returns that instance, rather than a copy.
    ''' </summary>
    Public Function MapToObject(ByVal objPref As clsGXPreferences) As clsGXPreferences
        '*******************************************************
        'Purpose: This function maps the form values back to an object.
        'Parameters: objPref as clsGXPreferences
        'Returns: The updated clsGXPreferences
        '*******************************************************

        objPref.ShowEnterprises = trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Nodes(enmSetupNodes.intEnterprises).Checked
        objPref.ShowCapitalAssets = trvShowHideFeatures.Nodes(mintLevel1NodesSetup).Nodes(enmSetupNodes.intCapitalAssets).Checked
        objPref.ShowBankRec = trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intBankRec).Checked
        objPref.ShowPSA = trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPSA).Checked
        objPref.ShowPOS = trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPOS).Checked
        objPref.ShowCheques = trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intCheques).Checked
        objPref.ShowStatements = trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intStatements).Checked
        ' The Agristability node carries ShowDetailedInventory. Every node-to-property pairing
        ' here must mirror the one in MaptoForm, or saved values land on different features when
        ' they are reloaded.
        objPref.ShowDetailedInventory = trvShowHideFeatures.Nodes(mintLevel1NodesInventory).Nodes(enmInventoryNodes.intAgriStability).Checked
        If mblnPayroll Then
            ' When payroll isn't activated, ShowPayroll is left untouched, so the value already in
            ' objPref is kept.
            objPref.ShowPayroll = trvShowHideFeatures.Nodes(mintLevel1NodesPayroll).Checked
        End If
        objPref.ShowOptMandInventory = trvShowHideFeatures.Nodes(mintLevel1NodesTaxes).Nodes(enmTaxesNodes.intOptMandInvAdj).Checked
        objPref.ShowBenchmarking = trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intBenchmarking).Checked
        objPref.ShowBudget = trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intBudget).Checked
        objPref.ShowCashflow = trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intCashFlow).Checked
        objPref.ShowAssetDepreciation = trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intAssetDepreciation).Checked
        objPref.ShowFMV = trvShowHideFeatures.Nodes(mintLevel1NodesManagement).Nodes(enmManagementToolsNodes.intFMV).Checked
        objPref.ShowLoanCalculator = trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intLoanCalc).Checked
        objPref.ShowDataImport = trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intDataImport).Checked
        objPref.ShowDataExport = trvShowHideFeatures.Nodes(mintLevel1NodesTools).Nodes(enmToolsNodes.intDataExport).Checked
        Return (objPref)
    End Function


#End Region
#Region "Properties Exposed for Calling Form to Verify or Update Current Settings"
    ''' <summary>
    ''' These read the live check state of the tree, which can differ from the stored preferences
    ''' until MapToObject copies it back.
    ''' </summary>
    Public ReadOnly Property ShowCheques() As Boolean
        Get
            Return trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intCheques).Checked
        End Get
    End Property


    Public ReadOnly Property ShowPOS() As Boolean
        Get
            Return trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPOS).Checked
        End Get
    End Property

    Public ReadOnly Property ShowStatements() As Boolean
        Get
            Return trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intStatements).Checked
        End Get
    End Property
#End Region
#Region "Explanatory Labels for Tree Nodes"
    ''' <summary>
    ''' Matches on the node's Name set in the designer, not on its index or caption, so payroll
    ''' removal and translation don't affect it. Names with no case, including the top-level menu
    ''' nodes, leave the string empty, and that clears the label.
    ''' </summary>
    Private Sub Node_NodeMouseHover(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseHoverEventArgs) Handles trvShowHideFeatures.NodeMouseHover
        Dim strNodeDescription As String = String.Empty

        Select Case e.Node.Name

            ' Setup menu
            Case "nodEnterprises"
                strNodeDescription = utlMsg.GetString("str1531-Use enterprises to assign sales income, expenses, etc by enterprise in the main window.", "", "", "")

            Case "nodCapitalAssets"
                strNodeDescription = utlMsg.GetString("1574-Use capital assets to classify purchases as assets and to track" _
                                & "depreciation and agristability coverage values for your assets.", "", "", "")

                ' Transactions menu
            Case "nodBankRec"
                strNodeDescription = utlMsg.GetString("str0821-Bank reconciliation feature lets you balance your cash accounts.", "", "", "")

            Case "nodPOS"
                strNodeDescription = utlMsg.GetString("str0673-Point of sale feature lets you quickly enter transactions.", "", "", "")

            Case "nodPSA"
                strNodeDescription = utlMsg.GetString("str0676-PSA lets you book repetitive purchases/sales and restricted purchases.", "", "", "")

            Case "nodCheques"
                strNodeDescription = utlMsg.GetString("str2621-Print cheques lets you print cheques with integrated cheque vouchers.", "", "", "")

            Case "nodStatements"
                strNodeDescription = utlMsg.GetString("str0706-Print statements lets you print or email statements to customers.", "", "", "")


            ' Inventory menu
            Case "nodAgriStability"
                strNodeDescription = utlMsg.GetString("str0996-Allocate inventory by crop (croplands) and livestock pooling by market.", "", "", "")


            ' Taxes menu
            Case "nodOptMandInvAdj"
                strNodeDescription = utlMsg.GetString("str0854-If this check is turned off, the Optional and mandatory inventory adjustments screen isn't available" &
                                                      vbCrLf &
                                                      "in the Taxes menu for years later the 2004 income tax year.", "", "", "")

            ' Management Tools menu
            Case "nodBudget"
                strNodeDescription = utlMsg.GetString("str0677-Budgeting lets you project revenue, expenses, and other values by month.", "", "", "")

            Case "nodCashFlow"
                strNodeDescription = utlMsg.GetString("str0678-Cash Flow management lets you project expected inflows and outflows of cash.", "", "", "")

            Case "nodAssetDepreciation"
                strNodeDescription = utlMsg.GetString("str1582-Asset Depreciation Report lists all capital assets with depreciation for a selected date range.", "", "", "")

            Case "nodBenchmarking"
                strNodeDescription = utlMsg.GetString("str0424-Benchmarking lets you compare your revenues & costs with your peers and industry trends", "", "", "")

            Case "nodFMV"
                strNodeDescription = utlMsg.GetString("str0892-Fair market value adjustments report on sales and purchases exchanged with a corporation" &
                                                       vbCrLf &
                                                      "where the business owner or an associate has an interest.", "", "", "")

            'Tools menu
            Case "nodLoanCalculator"
                strNodeDescription = utlMsg.GetString("str0718-Loan Calculator can perform loan balance and payment calculations.", "", "", "")

            Case "nodImportDataTools"
                strNodeDescription = utlMsg.GetString("str0103-Birst Reports (Cloud Reports with modifications) lets you import", "", "", "") &
                                     utlMsg.GetString(vbCrLf & "data into Birst.", "", "", "")

            Case "nodExportDataTools"
                strNodeDescription = utlMsg.GetString("str1954-Data export tools lets export your data into Birst, Fin Pro and DairyRecords.net.", "", "", "")

        End Select
        lblShowHideDescription.agxText = strNodeDescription
    End Sub
    Private Sub chkCCA_MouseLeave(sender As Object, e As EventArgs)
        ' Clean label description
        lblShowHideDescription.agxText = String.Empty
    End Sub
#End Region
    ''' <summary>
    ''' Depth-first walk that gives every descendant of node the same state. Each assignment that
    ''' changes a state also runs the AfterCheck handler for that child, because the handler is
    ''' still attached at this point. Descendants are therefore reached both through this recursion
    ''' and through the handler.
    ''' </summary>
    Private Sub CheckAllChildNodes(ByVal node As TreeNode, ByVal blnChecked As Boolean)
        Dim n As TreeNode
        For Each n In node.Nodes
            n.Checked = blnChecked
            If n.Nodes.Count > 0 Then
                ' If the current node has child nodes, call the CheckAllChildNodes method recursively.
                Me.CheckAllChildNodes(n, blnChecked)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Steps run in order: cascade down first, then mark the parent checked, then notify.
    ''' Unchecking a node never unchecks its parent, so unchecking Budget leaves the Management menu
    ''' checked.
    ''' </summary>
    Private Sub trvShowHideFeatures_AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles trvShowHideFeatures.AfterCheck
        ' Call the CheckAllChildNodes method, passing in the sender
        ' node and the state that the node is changing to.
        CheckAllChildNodes(e.Node, e.Node.Checked)
        ' Detaching the handler stops the parent's own AfterCheck from running. Without this,
        ' checking Budget would check Management, whose handler would then cascade and check Cash
        ' Flow, FMV and every other management feature.
        RemoveHandler trvShowHideFeatures.AfterCheck, AddressOf trvShowHideFeatures_AfterCheck
        If e.Node.Parent IsNot Nothing AndAlso e.Node.Checked = True Then
            e.Node.Parent.Checked = True
        End If
        ' Re-attached before the notification test so that later checks keep cascading.
        AddHandler trvShowHideFeatures.AfterCheck, AddressOf trvShowHideFeatures_AfterCheck

        ' Compares node identity through the current indexes, so changes made in code count as
        ' well as user clicks. Checking the Transactions menu cascades to its five children and
        ' raises the event once for each of the three watched ones.
        If e.Node Is trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intCheques) Or e.Node Is trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intPOS) _
            Or e.Node Is trvShowHideFeatures.Nodes(mintLevel1NodesTransactions).Nodes(enmTransactionsNodes.intStatements) Then
            RaiseEvent evnPrefsChanged()
        End If
    End Sub
End Class
