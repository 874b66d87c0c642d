Imports GrapeCity.ActiveReports.Document

''' <summary>
''' Preferences, Cheques: frmGXChequeTemplate saves a layout through
''' mgrGXChequeTemplate, and its test print previews a cheque through frmChequePrintRptDlg.
''' </summary>
Public Class ChequeTemplateTests

    <Fact>
    Public Sub LayoutIsSavedAndItsTestChequePreviewed()
        Using objFile As New NewDataFile
            Using frm As New frmGXChequeTemplate
                frm.InitializeForm("", String.Empty)
                frm.Show()
                frm.txtChequeTemplateName.Text = "Settler"
                ' Preview in the dialog the test print opens: the report goes to the viewer.
                Using objAnswer As New FormAnswer(Of frmChequePrintRptDlg)(Sub(dlg) dlg.btnPreview.PerformClick())
                    frm.btnPrintTest.PerformClick()
                    Assert.Equal(1, objAnswer.Count)
                End Using
                Dim frmViewer As frmReportViewer = Application.OpenForms.OfType(Of frmReportViewer)().Single()
                Dim objDocument As SectionDocument = frmViewer.Viewer1.Document
                frmViewer.Close()
                Assert.Equal(1, objDocument.Pages.Count)
                Assert.Contains("1,650.00", objDocument.Pages(0).ToString())

                frm.btnSave.PerformClick()
            End Using
            Dim objSaved As clsGXChequeTemplates = mgrGXChequeTemplate.GetByKey(mgrGXChequeTemplate.GetTemplatesAsListItems().Single(Function(x) x.Text = "Settler").ID)
            Assert.Equal("SCS", objSaved.ChequePaperType)

            ' A name is required and unique; the layout's own name is no clash on update.
            Dim objOther As New clsGXChequeTemplates
            mgrGXChequeTemplate.SetDefaults(objOther)
            Assert.False(mgrGXChequeTemplate.InsertChequeTemplate(objOther))
            Assert.Equal(CInt(utlMsgBase.Setup.ErChequeTemplateNameRequired), glbError.ErrorCode)
            objOther.ChequeTemplateName = "Settler"
            Assert.False(mgrGXChequeTemplate.InsertChequeTemplate(objOther))
            Assert.Equal(CInt(utlMsgBase.Setup.ErChequeTemplateUniqueName), glbError.ErrorCode)
            Assert.True(mgrGXChequeTemplate.UpdateChequeTemplate(objSaved), CStr(glbError.ErrorCode))
            Assert.True(mgrGXChequeTemplate.DeleteChequeTemplate(objSaved.ChequeTemplateID), CStr(glbError.ErrorCode))
            Assert.Empty(mgrGXChequeTemplate.GetTemplatesAsListItems().Where(Function(x) x.Text = "Settler"))
        End Using
    End Sub

    ''' <summary>The test print's Print button puts the test cheque on the printer.</summary>
    <Fact>
    Public Sub TestChequePrintsOnThePrinter()
        Using objFile As New NewDataFile
            Using frm As New frmGXChequeTemplate
                frm.InitializeForm("", String.Empty)
                frm.Show()
                Using objAnswer As New FormAnswer(Of frmChequePrintRptDlg)(Sub(dlg) dlg.btnPrint.PerformClick()), objMessage As New MessageAnswer(DialogResult.OK)
                    Assert.Contains("****1,650.00", PrintedPdf.TextOf(Sub() frm.btnPrintTest.PerformClick()))
                End Using
            End Using
        End Using
    End Sub

End Class
