Imports GARDENIA
Imports Xunit

''' <summary>
''' Value controls as the report dialogs save and restore them: found by their IAEValueControl*
''' interface, read and written through the AEValue property.
''' </summary>
Public Class ValueControlTests

    ''' <summary>
    ''' Writes and reads AEValue the way agxReports saves a dialog's state: by reflection.
    ''' </summary>
    Private Shared Function RoundTrip(ctl As Control, objValue As Object) As Object
        ' Looked up by name on the control's own type; a control without an AEValue property gives
        ' Nothing here and the next line fails.
        Dim objProp = ctl.GetType.GetProperty("AEValue")
        objProp.SetValue(ctl, objValue, Nothing)
        Return objProp.GetValue(ctl, Nothing)
    End Function

    <Fact>
    Public Sub EachValueControl_GivesBackWhatItWasSetTo()
        Dim dtm As New Date(2024, 3, 31)
        Dim ctlDate As New AEDateEdit
        Assert.IsAssignableFrom(Of IAEValueControlDate)(ctlDate)
        ' Assert.Equal(Of Object) compares the boxed values with Equals, so the Date read back
        ' must equal the Date set, time included.
        Assert.Equal(Of Object)(dtm, RoundTrip(ctlDate, dtm))

        Dim ctlCheck As New AECheckEdit
        Assert.IsAssignableFrom(Of IAEValueControlBoolean)(ctlCheck)
        Assert.Equal(Of Object)(True, RoundTrip(ctlCheck, True))

        Dim ctlInteger As New AEDropDownInteger
        ' Each item is built from an ID and a text; the value written must be one of the IDs, here
        ' 4.
        ctlInteger.AESetup(New List(Of AEListItemInteger) From {New AEListItemInteger(3, "Three"), New AEListItemInteger(4, "Four")})
        Assert.IsAssignableFrom(Of IAEValueControlInteger)(ctlInteger)
        Assert.Equal(Of Object)(4, RoundTrip(ctlInteger, 4))

        Dim ctlString As New AEDropDownString
        ctlString.AESetup(New List(Of AEListItemString) From {New AEListItemString("M", "Monthly"), New AEListItemString("Q", "Quarterly")})
        Assert.IsAssignableFrom(Of IAEValueControlString)(ctlString)
        Assert.Equal(Of Object)("Q", RoundTrip(ctlString, "Q"))
    End Sub

    <Fact>
    Public Sub DateEdit_GivesBackTheDayWithoutItsTime_AndShowsTheEmptyDateBlank()
        Dim ctl As New AEDateEdit
        Dim ctlValue As IAEValueControlDate = ctl

        ctlValue.AEValue = New Date(2024, 3, 31, 14, 30, 0)
        ' The 14:30 time is dropped: the value read back is midnight of the same day.
        Assert.Equal(New Date(2024, 3, 31), ctlValue.AEValue)

        ' New Date is Date.MinValue (Jan 1 of year 1), which the control is expected to show blank
        ' with EditValue Nothing.
        ctlValue.AEValue = New Date
        Assert.Null(ctl.EditValue)
    End Sub

    <Fact>
    Public Sub DropDownInteger_WithNothingChosen_ReadsZeroButHasNoValue()
        Dim ctl As New AEDropDownInteger
        ' The item with ID 0 makes 0 both the reading with nothing chosen and a real choice; only
        ' AEHasValue tells the two apart.
        ctl.AESetup(New List(Of AEListItemInteger) From {New AEListItemInteger(0, "None"), New AEListItemInteger(1, "One")})

        Assert.Equal(0, ctl.AEValue)
        Assert.False(ctl.AEHasValue())
        ctl.AEValue = 0
        ' Setting 0 explicitly selects the None item, so AEHasValue turns True and the text shows
        ' None.
        Assert.True(ctl.AEHasValue())
        Assert.Equal("None", ctl.Text)
    End Sub

End Class
