<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCDErase
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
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
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblFullEraseMessage As System.Windows.Forms.Label
	Public WithEvents lblQuickEraseMsg As System.Windows.Forms.Label
	Friend WithEvents optFull As System.Windows.Forms.RadioButton
	Friend WithEvents optQuick As System.Windows.Forms.RadioButton
	Public WithEvents lblStatus As System.Windows.Forms.Label
	Public WithEvents cmdCancel As GARDENIA.AEButton
	Public WithEvents cmdErase As GARDENIA.AEButton
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCDErase))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel = New GARDENIA.AEButton
		Me.cmdErase = New GARDENIA.AEButton
		Me.lblStatus = New System.Windows.Forms.Label
		Me.lblQuickEraseMsg = New System.Windows.Forms.Label
		Me.optQuick = New System.Windows.Forms.RadioButton
		Me.optFull = New System.Windows.Forms.RadioButton
		Me.lblFullEraseMessage = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.Appearance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.Appearance.ForeColor = System.Drawing.Color.Black
		Me.cmdCancel.Appearance.Options.UseFont = True
		Me.cmdCancel.Appearance.Options.UseForeColor = True
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Location = New System.Drawing.Point(317, 177)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "&Cancel"
		'
		'cmdErase
		'
		Me.cmdErase.Appearance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdErase.Appearance.ForeColor = System.Drawing.Color.Black
		Me.cmdErase.Appearance.Options.UseFont = True
		Me.cmdErase.Appearance.Options.UseForeColor = True
		Me.cmdErase.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdErase.Location = New System.Drawing.Point(236, 177)
		Me.cmdErase.Name = "cmdErase"
		Me.cmdErase.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdErase.Size = New System.Drawing.Size(75, 23)
		Me.cmdErase.TabIndex = 3
		Me.cmdErase.Text = "&Erase"
		'
		'lblStatus
		'
		Me.lblStatus.BackColor = System.Drawing.Color.WhiteSmoke
		Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStatus.Location = New System.Drawing.Point(8, 144)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStatus.Size = New System.Drawing.Size(384, 24)
		Me.lblStatus.TabIndex = 3
		Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblQuickEraseMsg
		'
		Me.lblQuickEraseMsg.BackColor = System.Drawing.Color.WhiteSmoke
		Me.lblQuickEraseMsg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblQuickEraseMsg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblQuickEraseMsg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblQuickEraseMsg.Location = New System.Drawing.Point(128, 16)
		Me.lblQuickEraseMsg.Name = "lblQuickEraseMsg"
		Me.lblQuickEraseMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblQuickEraseMsg.Size = New System.Drawing.Size(264, 48)
		Me.lblQuickEraseMsg.TabIndex = 2
		Me.lblQuickEraseMsg.Text = "A quick erase will erase the table of contents from the disc, but not the actual data."
		'
		'optQuick
		'
		Me.optQuick.Checked = True
		Me.optQuick.Location = New System.Drawing.Point(8, 16)
		Me.optQuick.Name = "optQuick"
		Me.optQuick.Size = New System.Drawing.Size(120, 16)
		Me.optQuick.TabIndex = 1
		Me.optQuick.TabStop = True
		Me.optQuick.Text = "Quick erase"
		'
		'optFull
		'
		Me.optFull.Location = New System.Drawing.Point(8, 64)
		Me.optFull.Name = "optFull"
		Me.optFull.Size = New System.Drawing.Size(120, 16)
		Me.optFull.TabIndex = 2
		Me.optFull.Text = "Full erase"
		'
		'lblFullEraseMessage
		'
		Me.lblFullEraseMessage.BackColor = System.Drawing.Color.WhiteSmoke
		Me.lblFullEraseMessage.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFullEraseMessage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFullEraseMessage.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFullEraseMessage.Location = New System.Drawing.Point(128, 64)
		Me.lblFullEraseMessage.Name = "lblFullEraseMessage"
		Me.lblFullEraseMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFullEraseMessage.Size = New System.Drawing.Size(264, 72)
		Me.lblFullEraseMessage.TabIndex = 7
		Me.lblFullEraseMessage.Text = "A full erase will erase the table of contents and all data from the disc.  This could take several minutes, but is recommended as the safest method."
		'
		'frmCDErase
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(402, 208)
		Me.Controls.Add(Me.lblFullEraseMessage)
		Me.Controls.Add(Me.optFull)
		Me.Controls.Add(Me.optQuick)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdErase)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.lblQuickEraseMsg)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCDErase"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Erase Rewritable CD or DVD"
		Me.ResumeLayout(False)

	End Sub
#End Region
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCDErase
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmCDErase
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCDErase()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCDErase)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
