''' <summary>
''' Adds AgriStability commodities in two ways, passing the chosen commodity ID back through strID.
''' Each returns False only when its dialog fails to initialize. One edits a single new commodity.
''' The other saves every picked item, updating a stored commodity with the same type, description
''' and code instead of inserting it again.
''' </summary>
Friend Class utlAgriStabilityCommodity

	Public Shared Function AddAgriStabilityCommodityNotFromList(intCommodityType As mgrGXStatic.genmAgriStabilityCommodityType, ByRef strID As String) As Boolean
		Using frmEdit As New frmAgriStabilityCommodityEdit

		If frmEdit.InitializeForm(intCommodityType) = False Then Return False

		' If the dialog is not confirmed, strID is left unchanged but True is still returned.
		If frmEdit.ShowDialog() = DialogResult.OK Then strID = frmEdit.AgriStabilityCommodity.AgriStabilityCommodityID
		End Using

		Return True
	End Function


	Public Shared Function AddAgriStabilityCommodityFromList(intCommodityType As mgrGXStatic.genmAgriStabilityCommodityType, ByRef strID As String) As Boolean
		Using frmPicker As New frmAgriStabilityCommodityPicker

		If frmPicker.InitializeForm(intCommodityType) = False Then Return False

		' Cancelling the picker still counts as success and leaves strID untouched.
		If frmPicker.ShowDialog() = DialogResult.Cancel Then Return True

		For Each objAgriStabilityCommodity In frmPicker.SelectedItems
			Dim objExisting As clsGXAgriStabilityCommodities

			objExisting = mgrGXAgriStabilityCommodities.GetByTypeDescriptionAndCode(objAgriStabilityCommodity.CommodityType, objAgriStabilityCommodity.Description, objAgriStabilityCommodity.AgriStabilityCode)
			If objExisting Is Nothing Then
				If mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(objAgriStabilityCommodity) = False Then glbError.ShowError()
			Else
				objAgriStabilityCommodity.RowID = objExisting.RowID
				objAgriStabilityCommodity.AgriStabilityCommodityID = objExisting.AgriStabilityCommodityID
				If mgrGXAgriStabilityCommodities.UpdateAgriStabilityCommodity(objAgriStabilityCommodity) = False Then glbError.ShowError()
			End If

			' strID keeps the first ID it gets. A non-empty strID passed in by the caller is never
			' replaced.
			If strID = String.Empty Then strID = objAgriStabilityCommodity.AgriStabilityCommodityID
		Next
		End Using

		Return True
	End Function

End Class
