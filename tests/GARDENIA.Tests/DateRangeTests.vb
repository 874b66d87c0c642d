Imports GARDENIA
Imports Xunit

''' <summary>
''' Date ranges as the reports keep them, and the date editor limited to one.
''' </summary>
Public Class DateRangeTests

    <Fact>
    Public Sub DateRange_KeepsItsTwoDates_InOrder_ThroughItsSavedXml()
        ' The dates go in end first, and the range is expected to swap them so StartDate is the
        ' earlier; 4 is the range ID, checked again after the XML round trip.
        Dim objRange As New AEDateRange(4, New Date(2024, 12, 31), New Date(2024, 1, 1))
        Assert.Equal(New Date(2024, 1, 1), objRange.StartDate)
        Assert.Equal(New Date(2024, 12, 31), objRange.EndDate)

        Dim objBack = AEDateRange.Create(objRange.GetXML())
        ' Comparing one tuple checks the ID and both dates together, so the failure message shows
        ' all three values side by side.
        Assert.Equal((4, New Date(2024, 1, 1), New Date(2024, 12, 31)), (objBack.RangeID, objBack.StartDate, objBack.EndDate))
    End Sub

    <Fact>
    Public Sub DateRange_IncludesBothEnds_AndNothingOutside()
        Dim objRange As New AEDateRange(New Date(2024, 1, 1), New Date(2024, 12, 31))
        Assert.True(objRange.RangeIncludes(New Date(2024, 1, 1)))
        Assert.True(objRange.RangeIncludes(New Date(2024, 12, 31)))
        Assert.False(objRange.RangeIncludes(New Date(2023, 12, 31)))
        ' One second past midnight on Dec 31 is already outside, so the end date is compared with
        ' its time: only Dec 31 00:00:00 counts as inside, not the whole day.
        Assert.False(objRange.RangeIncludes(New Date(2024, 12, 31, 0, 0, 1)))
    End Sub

    <Fact>
    Public Sub DateEdit_ReportsAChangeOnlyForADateInsideItsRange()
        Dim ctl As New AEDateEdit
        ' The range covers 2024 and the control starts at June 1.
        ctl.AESetup(New AEDateRange(New Date(2024, 1, 1), New Date(2024, 12, 31)), New Date(2024, 6, 1))
        Dim intModified As Integer = 0
        AddHandler ctl.AEModified, Sub(s, e) intModified += 1

        ' Feb 1 2025 is after the range's Dec 31 end, so no AEModified is counted; the Feb 1 2024
        ' value inside the range raises exactly one.
        ctl.EditValue = New Date(2025, 2, 1)
        Assert.Equal(0, intModified)
        ctl.EditValue = New Date(2024, 2, 1)
        Assert.Equal(1, intModified)
    End Sub

    <Fact>
    Public Sub DateEdit_SetUpWithoutArguments_KeepsItsRange_AndRequiresADate()
        ' The accountant's copy sets up its divider date with no arguments.
        Dim objRange As New AEDateRange(New Date(2024, 1, 1), New Date(2024, 12, 31))
        Dim ctl As New AEDateEdit
        ctl.AESetup(objRange, False)

        ' The overload with no arguments, called after the ranged one, must keep the very same
        ' range object (Assert.Same, not an equal copy), refuse empty input and keep the range's
        ' end as MaxValue.
        Assert.True(ctl.AESetup())
        Assert.Same(objRange, ctl.AEValidDateRange)
        Assert.Equal(DevExpress.Utils.DefaultBoolean.False, ctl.Properties.AllowNullInput)
        Assert.Equal(New Date(2024, 12, 31), ctl.Properties.MaxValue)
    End Sub

End Class
