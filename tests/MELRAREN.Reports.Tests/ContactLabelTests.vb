''' <summary>
''' Contact mailing labels: the dialog lists the data file's contacts and lays out a label
''' for the one ticked.
''' </summary>
Public Class ContactLabelTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh data file, disposed after the test.
    ''' </summary>
    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub LabelCarriesTheTickedContactsAddress()
        Dim objContact As New clsGXContacts With {.CompanyName = "Hay Buyer", .ChequeDisplayName = "Hay Buyer", .IsActiveCustomer = True, .Language = "E",
                                                  .Address1 = "12 Mill Road", .City = "Brandon"}
        ' The contact must be saved before InitializeForm, so that the dialog's list includes it.
        Assert.True(mgrGXContacts.InsertContact(objContact), glbError.ErrorCode & " " & glbError.ErrorField)
        Dim dlg As New frmContactLabelRptDlg
        Assert.True(dlg.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        dlg.optAvery8161.Checked = True
        With dlg.flxCards   ' columns: ID, tick, name
            ' Finds the one row whose ID column holds the new contact's ID and ticks that row's
            ' column 1.
            .SetCellCheck(Enumerable.Range(.agxFirstRow, .agxLastRow - .agxFirstRow + 1).Single(Function(r) CStr(.Item(r, 0)) = objContact.ContactID), 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
        End With
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        ' Equal, not Contains, shows that only the ticked contact got a label: name, street, city.
        Assert.Equal("Hay Buyer" & vbLf & "12 Mill Road" & vbLf & "Brandon", PaperText(dlg))
    End Sub

End Class
