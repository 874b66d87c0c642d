' Builds a printable statement for one contact over a date range. It fetches the rows and a
' previous balance, picks one of two report layouts from the statement-format preference, and sets
' the copies and printer. It then runs the report in the contact's language. Nothing is returned,
' with an error code set, when there is nothing to print, when the format is unknown, or when any
' step throws. The Finally block restores the earlier language and cursor on every path.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document

Friend Class utlStatements
    Public Shared Function GetDocument(ByVal objContact As clsGXContacts, ByVal intNumberOfCopies As Integer, ByVal dteDateFrom As Date, ByVal dteDateTo As Date, Optional ByVal blnShowPaid As Boolean = False) As GrapeCity.ActiveReports.Document.SectionDocument
        Dim strPrevLang As String = glbCulture.DbLanguage

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim decPreviousBalance As Decimal = 0.0
            ' The start date is moved back one day before the query, and this shifted date is also
            ' what the report receives as its previous date.
            dteDateFrom = dteDateFrom.AddDays(-1)
            Dim lst = utlRptLinq.GetReportData_StatementPrinting(objContact.ContactID, dteDateFrom, dteDateTo, blnShowPaid, decPreviousBalance)

            ' Nothing to print only when there are no rows and the previous balance is zero. A
            ' balance alone still yields a statement.
            If lst.Count = 0 And decPreviousBalance = 0 Then
                glbError.SetError(-9501905, "", "", "")
                Return Nothing
            End If

            Dim Report As GrapeCity.ActiveReports.SectionReport = Nothing

            ' Only the values "1" and "2" produce a report. Any other value is reported with the
            ' same code as an empty statement.
            Select Case mgrGXPreferences.Settings.StatementFormat

                Case "1"
                    Report = New rptStatementBlank With {.PreviousBalance = decPreviousBalance, .Customer = objContact, .StatementDate = dteDateTo, .PreviousDate = dteDateFrom}

                Case "2"
                    Report = New rptStatementUni11
                    With CType(Report, rptStatementUni11)
                        .Customer = objContact
                        .PreviousBalance = decPreviousBalance
                        .Message = mgrGXPreferences.Settings.StatementMessage
                        .GSTNumber = mgrGXBusinessInformation.Settings.GSTRegistrationNumber
                        .PreviousDate = dteDateFrom
                        .StatementDate = dteDateTo
                        If mgrGXPreferences.Settings.PrintCompanyNameOnStatement = True Then
                            .CompanyInfo = mgrGXBusinessInformation.Settings.LetterHead
                        Else
                            .CompanyInfo = String.Empty
                        End If
                    End With

                Case Else
                    glbError.SetError(-9501905, "", "", "")
                    Return Nothing
            End Select


            Report.DataSource = lst

            With Report
                ' CShort throws for more than 32767 copies, which ends in the Catch block.
                .Document.Printer.PrinterSettings.Copies = CShort(intNumberOfCopies)
                .Document.Printer.PrinterSettings.PrinterName = mgrGXPreferences.Settings.GetStatementPrinterOfDefault()
                ' The language is switched only around Run, so the report's text and formats
                ' follow the contact's language while the caller's language is kept.
                glbCulture.SetDbLanguage(objContact.Language)
                .Run()
                glbCulture.SetDbLanguage(strPrevLang)
                Return .Document
            End With

        Catch ex As Exception
            glbCulture.SetDbLanguage(strPrevLang)
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
        Finally
            glbCulture.SetDbLanguage(strPrevLang)
            Cursor.Current = Cursors.Default
        End Try

        ' Reached only after an exception has been shown.
        Return Nothing
    End Function

End Class
