<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowHideFeatures
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Node1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Capital Assets and CCA/Depreciation")
        Dim Node2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Enterprises")
        Dim Node3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Setup menu", New System.Windows.Forms.TreeNode() {Node1, Node2})
        Dim Node4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank reconciliation")
        Dim Node5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Point of sale / Use computer invoices")
        Dim Node6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase and sales analysis (PSA)")
        Dim Node7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Print cheques")
        Dim Node8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Print statements")
        Dim Node9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transactions menu", New System.Windows.Forms.TreeNode() {Node4, Node5, Node6, Node7, Node8})
        Dim Node10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Detailed inventory and Agristability")
        Dim Node11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventory menu", New System.Windows.Forms.TreeNode() {Node10})
        Dim Node12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payroll menu")
        Dim Node13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Optional and mandatory inventory adjustments")
        Dim Node14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Taxes menu", New System.Windows.Forms.TreeNode() {Node13})
        Dim Node15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Asset Depreciation")
        Dim Node16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Benchmarking")
        Dim Node17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Budget")
        Dim Node18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Flow")
        Dim Node19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fair market value")
        Dim Node20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Management menu", New System.Windows.Forms.TreeNode() {Node15, Node16, Node17, Node18, Node19})
        Dim Node21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Data export tools")
        Dim Node22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Data import tools")
        Dim Node23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Loan calculator")
        Dim Node24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tools menu", New System.Windows.Forms.TreeNode() {Node21, Node22, Node23})
        Me.AgxPanel2 = New System.Windows.Forms.Panel
        Me.lblShowHideDescription = New MELRAREN.agxLabel
        Me.pnlShowHide = New System.Windows.Forms.Panel
        Me.trvShowHideFeatures = New System.Windows.Forms.TreeView
        Me.lblDescription = New System.Windows.Forms.Label
        Me.AgxPanel2.SuspendLayout()
        Me.pnlShowHide.SuspendLayout()
        Me.SuspendLayout()
        '
        'AgxPanel2
        '
        Me.AgxPanel2.BackColor = System.Drawing.Color.Transparent
        Me.AgxPanel2.Controls.Add(Me.lblShowHideDescription)
        Me.AgxPanel2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.AgxPanel2.Location = New System.Drawing.Point(418, 4)
        Me.AgxPanel2.Name = "AgxPanel2"
        Me.AgxPanel2.Size = New System.Drawing.Size(197, 399)
        Me.AgxPanel2.TabIndex = 0
        '
        'lblShowHideDescription
        '
        Me.lblShowHideDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblShowHideDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblShowHideDescription.Location = New System.Drawing.Point(6, 8)
        Me.lblShowHideDescription.Name = "lblShowHideDescription"
        Me.lblShowHideDescription.Size = New System.Drawing.Size(184, 391)
        Me.lblShowHideDescription.TabIndex = 0
        '
        'pnlShowHide
        '
        Me.pnlShowHide.AutoScroll = True
        Me.pnlShowHide.BackColor = System.Drawing.Color.Transparent
        Me.pnlShowHide.Controls.Add(Me.trvShowHideFeatures)
        Me.pnlShowHide.Controls.Add(Me.lblDescription)
        Me.pnlShowHide.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.pnlShowHide.Location = New System.Drawing.Point(2, 1)
        Me.pnlShowHide.Name = "pnlShowHide"
        Me.pnlShowHide.Size = New System.Drawing.Size(415, 402)
        Me.pnlShowHide.TabIndex = 0
        '
        'trvShowHideFeatures
        '
        Me.trvShowHideFeatures.BackColor = System.Drawing.SystemColors.Control
        Me.trvShowHideFeatures.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvShowHideFeatures.CheckBoxes = True
        Me.trvShowHideFeatures.ItemHeight = 22
        Me.trvShowHideFeatures.Location = New System.Drawing.Point(10, 11)
        Me.trvShowHideFeatures.Name = "trvShowHideFeatures"
        Node1.Name = "nodCapitalAssets"
        Node1.Text = "Capital Assets and CCA/Depreciation"
        Node2.Name = "nodEnterprises"
        Node2.Text = "Enterprises"
        Node3.Name = "nodSetupMenu"
        Node3.Text = "Setup menu"
        Node4.Name = "nodBankRec"
        Node4.Text = "Bank reconciliation"
        Node5.Name = "nodPOS"
        Node5.Text = "Point of sale / Use computer invoices"
        Node6.Name = "nodPSA"
        Node6.Text = "Purchase and sales analysis (PSA)"
        Node7.Name = "nodCheques"
        Node7.Text = "Print cheques"
        Node8.Name = "nodStatements"
        Node8.Text = "Print statements"
        Node9.Name = "nodTransactionsMenu"
        Node9.Text = "Transactions menu"
        Node10.Name = "nodAgriStability"
        Node10.Text = "Detailed inventory and Agristability"
        Node11.Name = "nodInventoryMenu"
        Node11.Text = "Inventory menu"
        Node12.Name = "nodPayrollMenu"
        Node12.Text = "Payroll menu"
        Node13.Name = "nodOptMandInvAdj"
        Node13.Text = "Optional and mandatory inventory adjustments"
        Node14.Name = "nodTaxesMenu"
        Node14.Text = "Taxes menu"
        Node15.Name = "nodAssetDepreciation"
        Node15.Text = "Asset Depreciation"
        Node16.Name = "nodBenchmarking"
        Node16.Text = "Benchmarking"
        Node17.Name = "nodBudget"
        Node17.Text = "Budget"
        Node18.Name = "nodCashFlow"
        Node18.Text = "Cash Flow"
        Node19.Name = "nodFMV"
        Node19.Text = "Fair market value"
        Node20.Name = "nodManagementMenu"
        Node20.Text = "Management menu"
        Node21.Name = "nodExportDataTools"
        Node21.Text = "Data export tools"
        Node22.Name = "nodImportDataTools"
        Node22.Text = "Data import tools"
        Node23.Name = "nodLoanCalculator"
        Node23.Text = "Loan calculator"
        Node24.Name = "nodToolsMenu"
        Node24.Text = "Tools menu"
        Me.trvShowHideFeatures.Nodes.AddRange(New System.Windows.Forms.TreeNode() {Node3, Node9, Node11, Node12, Node14, Node20, Node24})
        Me.trvShowHideFeatures.ShowNodeToolTips = True
        Me.trvShowHideFeatures.Size = New System.Drawing.Size(397, 391)
        Me.trvShowHideFeatures.TabIndex = 1
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(3, -200)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(407, 23)
        Me.lblDescription.TabIndex = 7
        Me.lblDescription.Text = "Use this window to show or hide some of TorvaVex Analyst's advanced features."
        '
        'frmShowHideFeatures
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 408)
        Me.Controls.Add(Me.AgxPanel2)
        Me.Controls.Add(Me.pnlShowHide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmShowHideFeatures"
        Me.Text = "frmShowHideFeatures"
        Me.AgxPanel2.ResumeLayout(False)
        Me.pnlShowHide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlShowHide As System.Windows.Forms.Panel
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents AgxPanel2 As System.Windows.Forms.Panel
    Friend WithEvents lblShowHideDescription As MELRAREN.agxLabel

    Friend WithEvents trvShowHideFeatures As System.Windows.Forms.TreeView
End Class
