''' <summary>
''' The small dialogs: the starting label of a contact label sheet
''' (frmContactLabelSetup) and the date range dialog (frmDateSelectRange).
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub LabelSetupStartsOnTheGivenLabelOfTheSheetAndCountsAcrossThenDown()
        Using objFile As New NewDataFile
            ' 8162 sheets hold 14 labels: 15 is off the sheet.
            Using frm As New frmContactLabelSetup(frmContactLabelRptDlg.enmCardLabelTypes.intAvery8162)
                frm.LabelPosition = 15
                Assert.Equal(1, frm.LabelPosition)
            End Using

            ' 8160 sheets are 3 across: label 5 is row 2, column 2.
            Using frm As New frmContactLabelSetup(frmContactLabelRptDlg.enmCardLabelTypes.intAvery8160)
                frm.LabelPosition = 5
                frm.Show()
                Assert.Equal(5, frm.LabelPosition)
                Assert.Equal({1, 1}, {frm.cflxLabels.Row, frm.cflxLabels.Col})
                Assert.Equal("30", CStr(frm.cflxLabels(9, 2)))
                frm.cflxLabels.Select(2, 0)
                Assert.Equal(7, frm.LabelPosition)
                frm.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DateRangeDialogOpensOnTheDatesGiven()
        Using objFile As New NewDataFile
            Using frm As New frmDateSelectRange
                Assert.True(frm.InitializeForm(New Date(2025, 2, 1), New Date(2025, 3, 31), False))
                frm.Show()
                Assert.Equal({New Date(2025, 2, 1), New Date(2025, 3, 31)}, {frm.StartDate, frm.EndDate})
                frm.Close()
            End Using
        End Using
    End Sub

End Class
