''' <summary>
''' Dialog for editing a single unharvested-acres record, which is a commodity and an acreage for a
''' fiscal year. The caller supplies the record through ShowDialog(obj) or the
''' AgriStabilityAcresUnharvested property, and the fiscal year through FiscalYear. On Load the form
''' sets up the commodity selector, captions and the acres format, then MapToForm copies an existing
''' record into the controls. Save writes the controls back into the same held record and ends the
''' dialog with OK. The mbDirty flag decides whether closing first asks to save.
''' </summary>
Friend Class frmCAISCropUnsalEdit
    Inherits frmBase

    Private mbDirty As Boolean
    Private mobjAcresUnharvested As New clsGXAgriStabilityAcresUnharvested
    Private mobjFiscalYear As clsGXFiscalYears
    
    Public WriteOnly Property FiscalYear() As clsGXFiscalYears
        Set(ByVal value As clsGXFiscalYears)
            mobjFiscalYear = value
        End Set
    End Property

    Public Property AgriStabilityAcresUnharvested() As clsGXAgriStabilityAcresUnharvested
        Get
            Return mobjAcresUnharvested
        End Get
        Set(ByVal value As clsGXAgriStabilityAcresUnharvested)
            mobjAcresUnharvested = value
        End Set
    End Property
    
    Public Overloads Function ShowDialog(ByRef obj As clsGXAgriStabilityAcresUnharvested) As System.Windows.Forms.DialogResult
        ' MapToObject later writes into whatever record is held here, so this is the record that
        ' Save updates.
        mobjAcresUnharvested = obj
        Return MyBase.ShowDialog()
    End Function

    Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult
        Return MyBase.ShowDialog
    End Function

    Private Sub frmCaisCropUnsalEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)
        Call SetControls()
        FillFrenchCaptions()
        SetMasks()
        ' MapToForm runs last so that an existing record's commodity overrides the first entry
        ' chosen by SetControls.
        MapToForm()
    End Sub

    Private Sub FillFrenchCaptions()
        Me.Text = utlMsg.GetString(1368657704)
        Me.lblAcres.Text = utlMsg.GetString(-241797562)
        Me.lblCommodity.Text = utlMsg.GetString(1338992273)
        Me.btnCancel.Text = utlMsg.GetString(-227292745)
        Me.btnSave.Text = utlMsg.GetString(-952164610)
    End Sub

    Private Sub SetMasks()
        utlC1.NumberFmt(Me.ctxtAcres, 5, 2)
    End Sub

    Private Sub SetControls()
        Call Me.bizAgristabilityCommodityID.AESetup(1)
        Call Me.bizAgristabilityCommodityID.AESelectFirst()
    End Sub
    
    Private Sub MapToForm()
        With mobjAcresUnharvested
            ' An empty commodity ID counts as a new record, so the controls keep their defaults
            ' and the first commodity stays selected.
            If (.AgriStabilityCommodityID <> "") Then
                Me.bizAgristabilityCommodityID.AEValue = .AgriStabilityCommodityID
                Me.ctxtAcres.Value = .Acres
                ' Setting ctxtAcres.Value above raises ValueChanged, which marks the form dirty,
                ' so the flag is cleared after loading.
                mbDirty = False
            End If
        End With
    End Sub

    Private Sub MapToObject()
        With mobjAcresUnharvested
            .AgriStabilityCommodityID = Me.bizAgristabilityCommodityID.AEValue
            ' FiscalYear must be set before saving, because a Nothing mobjFiscalYear throws here.
            .FiscalYearID = mobjFiscalYear.FiscalYearID
            .Acres = ctxtAcres.Value
        End With
    End Sub
    
    Private Function Save() As Boolean
        Call MapToObject()
        ' The flag is cleared before closing so that the Closing handler does not prompt again
        ' after an explicit save.
        mbDirty = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Return True
    End Function

    Private Sub CardEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If mbDirty Then
            Me.BringToFront()
            ' Yes saves and closes with OK. Cancel keeps the form open. Any other answer closes
            ' without writing the edits into the record.
            Select Case utlMsg.ShowSaveConfirmation
                Case System.Windows.Forms.DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                    End If
                Case System.Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Else
                'Do Nothing
            End Select
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Save() Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' If edits are pending, Closing still prompts, and answering Yes there saves and changes
        ' the result to OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cboCommodity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mbDirty = True
    End Sub

    Private Sub ctxtAcres_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtAcres.ValueChanged
        ' Any change to the acres value, including one made by code, marks the form dirty.
        mbDirty = True
    End Sub
End Class
