' Exports the selected fiscal year's books into a set of dBASE tables in the Drill layout. Export
' creates or empties a folder beside the open data file, copies ten template .dbf files into it
' and opens them through one Jet OLE DB connection. Each Export* writer then fills one table with
' INSERT statements built from business settings, accounts, transactions or contacts. All writers
' share the connection in mcn, the chosen year in mobjYear and the progress bar, and each calls
' UserCancelled so a Cancel click can stop the run and delete the folder. Contacts are keyed by
' their position in mlstContacts, and the payable and receivable writers record which keys are
' suppliers or customers, so those writers must run before ExportCapfour and ExportCarClien, which
' write only the recorded contacts.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports LibGlobals.MasterController
Imports LibUtils
Imports LibGlobals.MasterView
Imports LibGlobals.Database.DAL
Imports LibDatabase.mgrGXDatabaseUtils

Partial Friend Class frmDrillExport
    ''' <summary>
    ''' Connection to the export folder, opened by ConnectDBF and used by Execute for every insert;
    ''' it is Nothing whenever no connection is open, which is how DisconnectDBF knows whether to
    ''' close it.
    ''' </summary>
    Private mcn As OleDbConnection
    ''' <summary>
    ''' Folder that receives the .dbf files; it is set in Export and is also what CancelExport
    ''' deletes.
    ''' </summary>
    Private msExportFolder As String
    ''' <summary>
    ''' Fiscal year being exported. Load sets it to the current year, and Export replaces it with
    ''' the combo box choice before any table is written.
    ''' </summary>
    Private mobjYear As clsGXFiscalYears
    ''' <summary>
    ''' Mandatory receivable account; ExportCarTrans writes it in place of the account on receivable
    ''' ("G") detail lines and as the CompteARec value.
    ''' </summary>
    Private mobjMandRecvAcct As clsGXAccounts
    ''' <summary>
    ''' Mandatory payable account; ExportCapTrans writes it in place of the account on payable ("X")
    ''' detail lines and as the CmptAPayer value.
    ''' </summary>
    Private mobjMandPaybAcct As clsGXAccounts
    ''' <summary>
    ''' Set only by the Cancel button and read by UserCancelled and Export; nothing resets it to
    ''' False.
    ''' </summary>
    Private mbCancel As Boolean = False
    ''' <summary>
    ''' Full contact list loaded once per export. A contact's index in this list is the key written
    ''' to every Drill table, so the list must not change order during a run.
    ''' </summary>
    Private mlstContacts As List(Of clsGXContacts) = Nothing
    ''' <summary>
    ''' Keys of contacts seen on receivable transactions or payments; ExportCarClien writes only
    ''' these contacts.
    ''' </summary>
    Private mlstCustomers As List(Of String) = Nothing
    ''' <summary>
    ''' Keys of contacts seen on payable transactions or payments; ExportCapfour writes only these
    ''' contacts.
    ''' </summary>
    Private mlstSuppliers As List(Of String) = Nothing

#Region " Form Events "
    ''' <summary>
    ''' Prepares the form, shows the destination folder that Export will use, and caches the
    ''' mandatory accounts so every transaction writer reads the same account objects.
    ''' </summary>
    Private Sub frmDrillExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load
        AESetupBase(Me)
        SetGUIStrings()
        cboFiscalYear.AESetup()

        ' The folder shown here comes from the same helper Export calls, so the label matches
        ' where the files are actually written.
        lblDestFolder.Text = utlMsg.GetString(824695071, GetDrillExportDirectory())

        'Get the mandatory accounts receivable account.
        mobjMandRecvAcct = mgrGXMandatoryAccountSettings.Settings.GetAccountsReceivableAccount
        'Get the mandatory accounts payable account.
        mobjMandPaybAcct = mgrGXMandatoryAccountSettings.Settings.GetAccountsPayableAccount

        mobjYear = mgrGXFiscalYears.GetCurrentFiscalYear

    End Sub
#End Region

#Region "Contact Keys"
    ''' <summary>
    ''' Returns the contact's one-based position in mlstContacts as text; for example, the third
    ''' contact gives "3". A contact ID not in the list gives FindIndex -1, so the key is "0".
    ''' </summary>
    Private Function GetKeyForContact(ByVal strContactID As String) As String
        Return CStr(mlstContacts.FindIndex(Function(x) x.ContactID = strContactID) + 1)
    End Function

    ''' <summary>
    ''' Computes the same key as the one-argument overload and also records it as a customer or
    ''' supplier, which is what later decides whether ExportCarClien or ExportCapfour writes that
    ''' contact.
    ''' </summary>
    Private Function GetKeyForContact(ByVal strContactID As String, intType As mgrGXStatic.genmContactType) As String
        Dim strKey As String = CStr(mlstContacts.FindIndex(Function(x) x.ContactID = strContactID) + 1)

        ' Only the two contact types are recorded; any other value returns the key without adding
        ' it to a list.
        Select Case intType
            Case mgrGXStatic.genmContactType.Customer
                ' Contains stops the same key from being added twice when a contact appears on
                ' several transactions.
                If Not mlstCustomers.Contains(strKey) Then mlstCustomers.Add(strKey)

            Case mgrGXStatic.genmContactType.Supplier
                If Not mlstSuppliers.Contains(strKey) Then mlstSuppliers.Add(strKey)
        End Select

        Return strKey
    End Function
#End Region

    ''' <summary>
    ''' Runs the whole export synchronously and then closes the form whatever the outcome, including
    ''' after an error message or a cancel.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Export()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drives the run: it prepares the folder and template files, connects, loads contacts, then
    ''' calls the table writers in a fixed order, checking the cancel flag after each one.
    ''' </summary>
    Private Sub Export()

        ' Folder holding the empty template tables; every table written later must exist here,
        ' because inserts only add rows to copied files.
        Dim sSource As String = utlLocal.GetDrillTemplatePath()
        ' The year picked in the combo box replaces the one set at load, so every writer uses the
        ' user's choice.
        mobjYear = cboFiscalYear.AEGetFiscalYear()

        ' Work out the export folder based on file name. 
        msExportFolder = GetDrillExportDirectory()

        ' Create folder.
        Try
            ' MkDir raises an error when the folder already exists; the handler below turns that
            ' case into clearing out the old files.
            MkDir(msExportFolder)
        Catch oExc As Exception
            ' Err.Number is read because MkDir and Kill report their failures through the Visual
            ' Basic error numbers as well as the exception.
            Select Case Err.Number
                Case 75 ' Folder exists.
                    ' Just blow away the dbf files.
                    Try
                        ' Removes the previous run's tables so fresh template copies can replace
                        ' them. Errors other than a file in use, such as no matching files, are
                        ' ignored and the export continues.
                        Kill(utlCmn.PathCombine(msExportFolder, "*.dbf"))
                    Catch oExc2 As Exception
                        Select Case Err.Number
                            ' Stops before copying, so files held open elsewhere are not
                            ' overwritten.
                            Case 55 ' File in use. This points to another instance running.
                                utlMsg.ShowErrorMessage(1387132362, msExportFolder, oExc2.Message)
                                Exit Sub
                        End Select
                    End Try
            End Select
        End Try

        ' Copy the template files there.
        Try
            ' Each template is copied under the same name; ConnectDBF then treats each .dbf file
            ' in the folder as a table of that name.
            FileCopy(utlCmn.PathCombine(sSource, "societe.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "societe.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "capfour.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "capfour.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "compte.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "compte.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "captrans.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "captrans.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "cappmt.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "cappmt.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "carclien.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "carclien.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "carpmt.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "carpmt.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "cartrans.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "cartrans.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "produit.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "produit.dbf"))
            FileCopy(utlCmn.PathCombine(sSource, "transgl.dbf"), _
                        utlCmn.PathCombine(msExportFolder, "transgl.dbf"))

        Catch oExc As Exception
            ' A missing template reports the source folder, and any other copy failure reports the
            ' destination folder; either way the export stops before connecting.
            Select Case Err.Number
                Case 53 ' File not found.
                    utlMsg.ShowErrorMessage(1056727796, sSource, oExc.Message)
                    Exit Sub
                Case Else
                    utlMsg.ShowErrorMessage(1387132362, msExportFolder, oExc.Message)
                    Exit Sub
            End Select
        End Try

        ' Connect to the database.
        If Not ConnectDBF(msExportFolder) Then
            Exit Sub
        End If

        ' Start export.
        mlstContacts = mgrGXContacts.GetListAll
        mlstCustomers = New List(Of String)
        mlstSuppliers = New List(Of String)

        ' Order matters: ExportCapPmt and ExportCapTrans record supplier keys before ExportCapfour
        ' reads them, and ExportCarTrans and ExportCarPmt record customer keys before
        ' ExportCarClien reads them. After a cancel, CancelExport has already closed the
        ' connection and deleted the folder, so Export simply returns.
        Try
            ExportSociete()
            If mbCancel Then Exit Sub
            ExportCompte()
            If mbCancel Then Exit Sub
            ExportTransGL()
            If mbCancel Then Exit Sub
            ExportCapPmt()
            If mbCancel Then Exit Sub
            ExportCapTrans()
            If mbCancel Then Exit Sub
            ExportCapfour()
            If mbCancel Then Exit Sub
            ExportCarTrans()
            If mbCancel Then Exit Sub
            ExportCarPmt()
            If mbCancel Then Exit Sub
            ExportCarClien()
            If mbCancel Then Exit Sub
            ExportProduit()
            If mbCancel Then Exit Sub

        Catch exc As Exception
            glbError.ShowError()
        End Try

        DisconnectDBF()

    End Sub

    ''' <summary>
    ''' Opens the export folder as a dBASE IV database through the Jet OLE DB provider, where the
    ''' data source is the folder and each .dbf file in it is a table. Returns False after showing a
    ''' message only for OleDbException; any other exception from Open is not caught here.
    ''' </summary>
    Private Function ConnectDBF(ByVal sDatabaseName As String) As Boolean

        mcn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & sDatabaseName & ";" & _
            "Extended Properties=dBASE IV;" & _
            "User ID=Admin;" & _
            "Password=")

        Try
            mcn.Open()
        Catch ex As OleDb.OleDbException
            utlMsg.ShowErrorMessage(1509419035, sDatabaseName, ex.Message)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Safe to call more than once: the Nothing check skips the close once CancelExport or Export
    ''' has already disconnected.
    ''' </summary>
    Private Sub DisconnectDBF()
        If mcn IsNot Nothing Then
            mcn.Close()
            mcn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs one statement on the shared connection and returns the number of rows affected. An
    ''' OleDbException is swallowed and 0 is returned, and each writer treats 0 as a failed insert.
    ''' </summary>
    Private Function Execute(ByVal sSQL As String) As Integer
        Dim oComm As New OleDbCommand(sSQL, mcn)

        Try
            Return oComm.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Lets pending window messages run so a click on Cancel can set mbCancel during a long loop.
    ''' When the flag is set it deletes the partial export and returns True; otherwise it falls
    ''' through to the default False.
    ''' </summary>
    Private Function UserCancelled() As Boolean

        Application.DoEvents()

        If mbCancel Then
            CancelExport()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Closes the connection first so the provider releases the .dbf files, then deletes them and
    ''' the folder. Any error, such as a file still in use, is ignored and leaves whatever could not
    ''' be removed.
    ''' </summary>
    Private Sub CancelExport()
        Try
            DisconnectDBF()
            Kill(utlCmn.PathCombine(msExportFolder, "*.dbf"))
            RmDir(msExportFolder)
        Catch oExc As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the single company row: business settings plus the fiscal year's begin and end dates
    ''' and a fixed count of 12 periods.
    ''' </summary>
    Private Sub ExportSociete()
        Dim oRecBusiness As clsGXBusinessInformation
        Dim sSQL As String

        oRecBusiness = mgrGXBusinessInformation.Settings()

        ' A maximum of 1 because this table gets exactly one row.
        barProgress.Maximum = 1
        barProgress.Value = 0
        lblFileName.Text = "Societe.dbf"

        sSQL = "INSERT INTO Societe "
        sSQL += "("
        sSQL += "Version,"
        sSQL += "Nom,"
        sSQL += "Adresse,"
        sSQL += "Ville,"
        sSQL += "CodePostal,"
        sSQL += "Telephone,"
        sSQL += "Fax,"
        sSQL += "AdresseWeb,"
        sSQL += "Email,"
        sSQL += "DateOuvre,"
        sSQL += "DateFerme,"
        sSQL += "NBPeriode,"
        sSQL += "LogiCompta"
        sSQL += ")"
        sSQL += " VALUES ("
        sSQL += "'0100'," ' DRILL version.
        sSQL += utlCmn.DbfString(oRecBusiness.CompanyName, 40) & ","
        ' Address1 is trimmed and joined to Address2 with a space, because the table has one
        ' 30-wide address field.
        sSQL += utlCmn.DbfString(Trim(oRecBusiness.Address1) & " " & oRecBusiness.Address2, 30) & ","
        sSQL += utlCmn.DbfString(oRecBusiness.City, 30) & ","
        sSQL += utlCmn.DbfString(oRecBusiness.PostalCode, 11) & ","
        ' Phone and fax numbers go through DrillPhoneFormat, which strips brackets and dashes and
        ' adds a leading 1.
        sSQL += utlCmn.DbfString(DrillPhoneFormat(oRecBusiness.PhoneNumber)) & ","
        sSQL += utlCmn.DbfString(DrillPhoneFormat(oRecBusiness.FaxNumber)) & ","
        sSQL += "''," ' No web address.
        sSQL += utlCmn.DbfString(oRecBusiness.EMail, 80) & ","
        sSQL += utlCmn.DbfString(mobjYear.FiscalYearBegin) & ","
        sSQL += utlCmn.DbfString(mobjYear.FiscalYearEnd) & ","
        sSQL += "12,"
        sSQL += utlCmn.DbfString("AgExpert Analyst " & 202603.ToString("####-##"), 40)
        sSQL += ")"
        ' Zero rows means the insert failed or was rejected; the stored error names the table and
        ' the throw ends the run through Export's handler.
        If Execute(sSQL) = 0 Then
            glbError.SetError(-2044834608, "Societe.dbf", , )
            Throw New Exception()
        End If

        barProgress.Increment(1)

        ' The result is ignored here; Export checks mbCancel straight after this writer returns.
        UserCancelled()

    End Sub

    ''' <summary>
    ''' Writes one row per account, with its Drill category and its opening balance for the chosen
    ''' year.
    ''' </summary>
    Private Sub ExportCompte()

        Dim lstAccounts As List(Of clsGXAccounts)
        Dim dicBalances As Dictionary(Of String, clsGXAccountBalance)
        Dim oRecAccount As clsGXAccounts
        Dim sSQL As String
        Dim intDrillCategory As Integer

        lstAccounts = mgrGXAccounts.GetAllAccounts
        ' Opening balances keyed by account ID; every account in lstAccounts needs an entry,
        ' because Item throws on a missing key and that ends the run through Export's handler.
        dicBalances = mgrGXBalances.GetOpeningBalances(mobjYear)

        barProgress.Maximum = lstAccounts.Count
        barProgress.Value = 0
        lblFileName.Text = "Compte.dbf"

        For Each oRecAccount In lstAccounts
            ' Maps the five account categories to Drill categories 1 to 6. Assets split on
            ' TypeCode: "B" gives 1 and every other asset gives 2, then liabilities 3, equity 4,
            ' income 5 and expense 6.
            Select Case oRecAccount.AccountCategory
                Case mgrGXStatic.genmAccountCategory.Assets
                    If oRecAccount.TypeCode = "B" Then
                        intDrillCategory = 1
                    Else
                        intDrillCategory = 2
                    End If
                Case mgrGXStatic.genmAccountCategory.Liabilities
                    intDrillCategory = 3
                Case mgrGXStatic.genmAccountCategory.Equity
                    intDrillCategory = 4
                Case mgrGXStatic.genmAccountCategory.Income
                    intDrillCategory = 5
                Case mgrGXStatic.genmAccountCategory.Expense
                    intDrillCategory = 6
            End Select

            sSQL = "INSERT INTO Compte "
            sSQL += "("
            sSQL += "Numero,"
            sSQL += "Categorie,"
            sSQL += "Descript,"
            sSQL += "Ouv_DTCT,"
            sSQL += "GIFI"
            sSQL += ") VALUES ("
            sSQL += utlCmn.DbfString(oRecAccount.AccountNumberString) & ","
            ' The category is written as a one-character string, for example "3" for a liability.
            sSQL += utlCmn.DbfString(CStr(intDrillCategory), 1) & ","
            sSQL += utlCmn.DbfString(oRecAccount.Description, 60) & ","
            sSQL += utlCmn.DbfString(dicBalances.Item(oRecAccount.AccountID).Balance) & ","
            sSQL += utlCmn.DbfString(0)
            sSQL += ")"
            If Execute(sSQL) = 0 Then
                glbError.SetError(-2044834608, "Compte.dbf", , )
                Throw New Exception()
            End If

            barProgress.Increment(1)

            If UserCancelled() Then Exit Sub
        Next

    End Sub

    ''' <summary>
    ''' Writes one TransGL row per detail line of each transaction dated within the fiscal year,
    ''' with the amount placed in Debit or Credit.
    ''' </summary>
    Private Sub ExportTransGL()

        ' Loops for every transaction.
        '   Loops for every detail line.
        Dim lstTrans As List(Of clsGXTransactions)

        lstTrans = mgrGXTransactions.GetTransactionsByDate(mobjYear.FiscalYearBegin, mobjYear.FiscalYearEnd)

        barProgress.Maximum = lstTrans.Count
        barProgress.Value = 0
        lblFileName.Text = "TransGL.dbf"

        For Each oRecTrans As clsGXTransactions In lstTrans

            ' Skips transactions that reverse another transaction, and opening balance entries,
            ' which ExportCompte already writes as opening balances.
            If oRecTrans.TransactionIDBeingReversed = String.Empty And oRecTrans.IsOpeningBalance = False Then
                Dim lstDetails As List(Of clsGXTransactionDetails) = mgrGXTransactions.GetDetailsListForTransactionID(oRecTrans.TransactionID)

                Dim oDetail As clsGXTransactionDetails
                Dim sSQL As String
                Dim sDrillType As String

                ' Drill Type is C for a cheque, D for a deposit, or E for an entry.
                If oRecTrans.TransactionType = "W" Then
                    sDrillType = "C"
                ElseIf oRecTrans.TransactionType = "D" Then
                    sDrillType = "D"
                Else
                    sDrillType = "E"
                End If

                ' Only cheques and deposits carry a bank number, taken from the first bank ("B")
                ' detail line; entries keep an empty value.
                Dim sBank As String = ""
                If Not sDrillType = "E" Then
                    For Each oDetail In lstDetails
                        If oDetail.TransactionDetailType = "B" Then
                            sBank = mgrGXAccounts.GetAccount(oDetail.AccountID).AccountNumberString
                            Exit For
                        End If
                    Next
                End If

                For Each oDetail In lstDetails
                    Dim oAcct As clsGXAccounts = mgrGXAccounts.GetAccount(oDetail.AccountID)
                    Dim sAcct As String = oAcct.AccountNumberString
                    Dim sDesc As String = oAcct.AccountString
                    Dim curDeb As Decimal = 0
                    Dim curCre As Decimal = 0

                    ' Column "D" puts the amount in Debit and any other column puts it in Credit;
                    ' for example, 150 on a credit line gives Debit 0 and Credit 150.
                    If oDetail.Column = "D" Then
                        curDeb = oDetail.Amount
                    Else
                        curCre = oDetail.Amount
                    End If

                    sSQL = "INSERT INTO TransGL "
                    sSQL += "("
                    sSQL += "Type,"
                    sSQL += "NumTrans,"
                    sSQL += "NumBanque,"
                    sSQL += "Periode,"
                    sSQL += "[Date],"
                    sSQL += "DescTrans,"
                    sSQL += "NumCompte,"
                    sSQL += "DescCompte,"
                    sSQL += "Debit,"
                    sSQL += "Credit"
                    sSQL += ") VALUES ("
                    sSQL += utlCmn.DbfString(sDrillType, 1) & ","
                    sSQL += utlCmn.DbfString(oRecTrans.AuditNumber) & ","
                    sSQL += utlCmn.DbfString(sBank, 40) & ","
                    ' The period number comes from the transaction date, so each row matches the
                    ' fiscal period its date falls in.
                    sSQL += utlCmn.DbfString(mgrGXFiscalYears.GetPeriodForDateFix(oRecTrans.TransactionDate)) & ","
                    sSQL += utlCmn.DbfString(oRecTrans.TransactionDate) & ","
                    sSQL += utlCmn.DbfString(oRecTrans.Description, 240) & ","
                    sSQL += utlCmn.DbfString(sAcct) & ","
                    sSQL += utlCmn.DbfString(sDesc, 60) & ","
                    sSQL += utlCmn.DbfString(curDeb) & ","
                    sSQL += utlCmn.DbfString(curCre)
                    sSQL += ")"
                    If Execute(sSQL) = 0 Then
                        glbError.SetError(-2044834608, "TransGL.dbf", , )
                        Throw New Exception()
                    End If
                Next
            End If

            ' The bar moves once per transaction, skipped or not, so it reaches lstTrans.Count at
            ' the end of the loop.
            barProgress.Increment(1)

            If UserCancelled() Then Exit Sub
        Next

    End Sub

    ''' <summary>
    ''' Writes a supplier row for each contact whose key was recorded as a supplier by the payable
    ''' writers; other contacts are skipped.
    ''' </summary>
    Private Sub ExportCapfour()

        Dim sSQL As String

        barProgress.Maximum = mlstContacts.Count
        barProgress.Value = 0
        lblFileName.Text = "CAPFour.dbf"

        For Each oRecContact As clsGXContacts In mlstContacts
            ' The one-argument GetKeyForContact is used so that this lookup does not add anything
            ' to the supplier list.
            If mlstSuppliers.Contains(GetKeyForContact(oRecContact.ContactID)) Then
                sSQL = "INSERT INTO CAPFour "
                sSQL += "("
                sSQL += "Numero,"
                sSQL += "Nom,"
                sSQL += "A_S,"
                sSQL += "Adresse,"
                sSQL += "Ville,"
                sSQL += "CodePostal,"
                sSQL += "Telephone,"
                sSQL += "Poste,"
                sSQL += "Fax,"
                sSQL += "AdresseWeb,"
                sSQL += "EMail,"
                sSQL += "CmptAchat,"
                sSQL += "PayerAFour,"
                sSQL += "NumClient,"
                sSQL += "DateOuvert,"
                sSQL += "DateAchat,"
                sSQL += "MtAchat,"
                sSQL += "RepNom,"
                sSQL += "RepTel,"
                sSQL += "RepPoste,"
                sSQL += "RepEmail,"
                sSQL += "Comment"
                sSQL += ") VALUES ("
                ' The Numero value is the same position-based key written as NumFour in the
                ' payable tables, which links the rows.
                sSQL += utlCmn.DbfString(GetKeyForContact(oRecContact.ContactID), 15) & ","
                sSQL += utlCmn.DbfString(oRecContact.FullName, 30) & ","
                sSQL += utlCmn.DbfString("") & "," 'a_s
                sSQL += utlCmn.DbfString(oRecContact.FullAddress, 30) & ","
                sSQL += utlCmn.DbfString(oRecContact.City, 30) & ","
                sSQL += utlCmn.DbfString(oRecContact.PostalCode, 13) & ","
                sSQL += utlCmn.DbfString(DrillPhoneFormat(oRecContact.PhoneNumber)) & ","
                sSQL += utlCmn.DbfString("") & "," 'poste
                sSQL += utlCmn.DbfString(DrillPhoneFormat(oRecContact.FaxNumber)) & ","
                sSQL += utlCmn.DbfString("") & "," 'adressewe,max=40
                sSQL += utlCmn.DbfString(oRecContact.EMail, 80) & ","
                sSQL += utlCmn.DbfString("") & "," 'cmptachat
                sSQL += utlCmn.DbfString("") & "," 'payera four
                sSQL += utlCmn.DbfString("") & "," 'numclient
                ' Dates with no source value are written as the application's empty-date constant,
                ' and the other unused fields as empty strings or 0.
                sSQL += utlCmn.DbfString(glbConstants.cndtEmptyDate) & "," 'date ouvert
                sSQL += utlCmn.DbfString(glbConstants.cndtEmptyDate) & "," 'date achat
                sSQL += utlCmn.DbfString(0) & "," 'mtachat
                sSQL += utlCmn.DbfString("") & "," 'repnom
                sSQL += utlCmn.DbfString("") & "," 'reptel
                sSQL += utlCmn.DbfString("") & "," 'repposte
                sSQL += utlCmn.DbfString("") & "," 'repemail max=60
                sSQL += utlCmn.DbfString(oRecContact.Notes, 240)
                sSQL += ")"
                If Execute(sSQL) = 0 Then
                    glbError.SetError(-2044834608, "CAPFour.dbf", , )
                    Throw New Exception()
                End If

                barProgress.Increment(1)

                If UserCancelled() Then Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes one CAPTrans row per detail line of each payable ("P") transaction in the fiscal
    ''' year, tagging every row with the supplier and the mandatory payable account.
    ''' </summary>
    Private Sub ExportCapTrans()

        Dim lstTransactions As List(Of clsGXTransactions)
        Dim lstDetails As List(Of clsGXTransactionDetails)
        Dim oRecTransaction As clsGXTransactions
        Dim oRecDetail As clsGXTransactionDetails
        Dim sSQL As String = String.Empty
        Dim sContact As String = String.Empty
        Dim sAccountNumber As String = String.Empty
        Dim sAccountDescription As String = String.Empty

        lstTransactions = mgrGXTransactions.GetTransactionsByTransactionType("P", mobjYear.FiscalYearBegin, mobjYear.FiscalYearEnd)

        barProgress.Maximum = lstTransactions.Count
        barProgress.Value = 0
        lblFileName.Text = "CAPTrans.dbf"

        For Each oRecTransaction In lstTransactions

            'May 6/04 Don't include reversed transactions or reversing transactions
            'v2 Does not have a reversing transaction included, so don't need to bother
            If oRecTransaction.TransactionIDBeingReversed = String.Empty Then
                lstDetails = mgrGXTransactions.GetDetailsListForTransactionID(oRecTransaction.TransactionID)

                ' Get contact ID for all details.
                For Each oRecDetail In lstDetails
                    If oRecDetail.TransactionDetailType = "X" Then
                        sContact = oRecDetail.ContactID
                        Exit For
                    End If
                Next

                For Each oRecDetail In lstDetails
                    Dim oAcct As clsGXAccounts = mgrGXAccounts.GetAccount(oRecDetail.AccountID)

                    'May 6/04 Shouldn't be importing the deleted transaction line only, that has both
                    If oRecDetail.TransactionDetailType = "X" Then
                        sAccountNumber = mobjMandPaybAcct.AccountNumberString
                        sAccountDescription = mobjMandPaybAcct.AccountString
                    Else
                        sAccountNumber = oAcct.AccountNumberString
                        sAccountDescription = oAcct.AccountString
                    End If

                    Dim curDeb As Decimal = 0
                    Dim curCre As Decimal = 0
                    If oRecDetail.Column = "D" Then
                        curDeb = oRecDetail.Amount
                    Else
                        curCre = oRecDetail.Amount
                    End If

                    sSQL = "INSERT INTO CAPTrans "
                    sSQL += "("
                    sSQL += "Type,"
                    sSQL += "NoTransCAP,"
                    sSQL += "CmptAPayer,"
                    sSQL += "NumFour,"
                    sSQL += "[Date],"
                    sSQL += "Descript,"
                    sSQL += "Reference,"
                    sSQL += "PayerAFour,"
                    sSQL += "NumCompte,"
                    sSQL += "DescCompte,"
                    sSQL += "Debit,"
                    sSQL += "Credit"
                    sSQL += ") VALUES ("

                    sSQL += utlCmn.DbfString("F", 1) & ","
                    sSQL += utlCmn.DbfString(oRecTransaction.AuditNumber) & ","
                    sSQL += utlCmn.DbfString(mobjMandPaybAcct.AccountNumberString) & "," 'cmptapayer
                    ' The two-argument key call records this contact as a supplier, so
                    ' ExportCapfour will write its record later.
                    sSQL += utlCmn.DbfString(GetKeyForContact(sContact, mgrGXStatic.genmContactType.Supplier), 15) & ","
                    sSQL += utlCmn.DbfString(oRecTransaction.TransactionDate) & ","
                    sSQL += utlCmn.DbfString(oRecTransaction.Description, 240) & ","
                    sSQL += utlCmn.DbfString("") & "," 'reference
                    sSQL += utlCmn.DbfString("") & "," 'payera four
                    sSQL += utlCmn.DbfString(sAccountNumber, 40) & ","
                    sSQL += utlCmn.DbfString(sAccountDescription, 60) & ","
                    sSQL += utlCmn.DbfString(curDeb) & ","
                    sSQL += utlCmn.DbfString(curCre)
                    sSQL += ")"
                    If Execute(sSQL) = 0 Then
                        glbError.SetError(-2044834608, "CAPTrans.dbf", , )
                        Throw New Exception()
                    End If

                    ' The bar moves once per detail line here, while its maximum is the number of
                    ' transactions.
                    barProgress.Increment(1)

                Next
            End If

            If UserCancelled() Then Exit Sub
        Next

    End Sub

    ''' <summary>
    ''' Writes a CAPPmt payment row for each non-reversed "Y" detail line found in any transaction
    ''' dated within the fiscal year.
    ''' </summary>
    Private Sub ExportCapPmt()

        ' Loops for every transaction.
        '   Loops for each detail line.
        '       Checks if the line is a memorized expense credit to accounts payable.
        '           Export a payment line for it.

        Dim lstTrans As List(Of clsGXTransactions)
        Dim oRecTrans As clsGXTransactions
        Dim lstDetails As List(Of clsGXTransactionDetails)
        Dim lstMemDetails As List(Of clsGXTransactionDetails)
        Dim oRecDetail As clsGXTransactionDetails = Nothing
        Dim oMemExp As clsGXTransactionDetails
        Dim sSQL As String
        Dim sBankNumber As String = String.Empty

        ' All transactions in the year are scanned, not one type, because payment lines are found
        ' by detail type.
        lstTrans = mgrGXTransactions.GetTransactionsByDate(mobjYear.FiscalYearBegin, mobjYear.FiscalYearEnd)

        barProgress.Maximum = lstTrans.Count
        barProgress.Value = 0
        lblFileName.Text = "CAPPmt.dbf"

        For Each oRecTrans In lstTrans
            lstDetails = mgrGXTransactions.GetDetailsListForTransactionID(oRecTrans.TransactionID)

            For Each oMemExp In lstDetails

                ' Detail lines that reverse another detail are skipped, so a reversed payment is
                ' not written as a payment.
                If oMemExp.TransactionDetailType = "Y" And oMemExp.TransactionDetailIDBeingReversed = String.Empty Then
                    lstMemDetails = mgrGXTransactions.GetDetailsListForTransactionID(oRecTrans.TransactionID)

                    'May 11/04 Get the bank from the same transaction, not the transaction being paid
                    For Each oRecDetail In lstMemDetails
                        ' The bank number is taken from the first bank ("B") line of the same
                        ' transaction. If that transaction has none, sBankNumber keeps the value
                        ' found for an earlier payment.
                        If oRecDetail.TransactionDetailType = "B" Then
                            sBankNumber = mgrGXAccounts.GetAccount(oRecDetail.AccountID).AccountNumberString
                            Exit For ' We found it.
                        End If
                    Next

                    sSQL = "INSERT INTO CAPPmt "
                    sSQL += "("
                    sSQL += "Type,"
                    sSQL += "NumFour,"
                    sSQL += "NumBanque,"
                    sSQL += "NumCheque,"
                    sSQL += "[Date],"
                    sSQL += "NoTransCAP,"
                    sSQL += "Montant,"
                    sSQL += "Escompte"
                    sSQL += ") VALUES ("
                    sSQL += utlCmn.DbfString("C", 1) & ","
                    ' Records the paid contact as a supplier, so ExportCapfour writes its record.
                    sSQL += utlCmn.DbfString(GetKeyForContact(oMemExp.ContactID, mgrGXStatic.genmContactType.Supplier)) & ","
                    sSQL += utlCmn.DbfString(sBankNumber) & ","
                    ' The paying transaction's audit number is written as the cheque number, and
                    ' the amount of the payment line as Montant.
                    sSQL += utlCmn.DbfString(oRecTrans.AuditNumber) & ","
                    sSQL += utlCmn.DbfString(oRecTrans.TransactionDate) & ","
                    sSQL += utlCmn.DbfString("") & ","
                    sSQL += utlCmn.DbfString(oMemExp.Amount) & ","
                    sSQL += utlCmn.DbfString(0)
                    sSQL += ")"
                    If Execute(sSQL) = 0 Then
                        glbError.SetError(-2044834608, "CAPPmt.dbf", , )
                        Throw New Exception()
                    End If
                End If

                ' The bar moves once per detail line checked, not once per transaction.
                barProgress.Increment(1)

                If UserCancelled() Then Exit Sub
            Next
        Next

    End Sub

    ''' <summary>
    ''' Writes a customer row for each contact whose key was recorded as a customer by the
    ''' receivable writers.
    ''' </summary>
    Private Sub ExportCarClien()

        barProgress.Maximum = mlstContacts.Count
        barProgress.Value = 0
        lblFileName.Text = "CARClient.dbf"

        For Each oRecContact As clsGXContacts In mlstContacts
            If mlstCustomers.Contains(GetKeyForContact(oRecContact.ContactID)) Then
                Dim sSQL As String

                sSQL = "INSERT INTO CARClien "
                sSQL += "("
                sSQL += "Numero,"
                sSQL += "Tri,"
                sSQL += "Nom,"
                sSQL += "A_S,"
                sSQL += "Adresse,"
                sSQL += "Ville,"
                sSQL += "CodePostal,"
                sSQL += "Telephone,"
                sSQL += "Poste,"
                sSQL += "Fax,"
                sSQL += "AdresseWeb,"
                sSQL += "EMail,"
                sSQL += "VendNom,"
                sSQL += "VendTel,"
                sSQL += "VendPoste,"
                sSQL += "FacturerA,"
                sSQL += "TypeMarge,"
                sSQL += "MntMarge,"
                sSQL += "DateOuvert,"
                sSQL += "Comment"
                sSQL += ") VALUES ("
                sSQL += utlCmn.DbfString(GetKeyForContact(oRecContact.ContactID), 15) & "," '  clinum
                ' The same full name fills both the 15-wide sort field and the 30-wide name field.
                sSQL += utlCmn.DbfString(oRecContact.FullName, 15) & "," 'drilltri,max=15
                sSQL += utlCmn.DbfString(oRecContact.FullName, 30) & "," 'drillnom,max=30
                sSQL += utlCmn.DbfString("") & "," 'a_s
                sSQL += utlCmn.DbfString(oRecContact.FullAddress, 30) & ","
                sSQL += utlCmn.DbfString(oRecContact.City, 30) & ","
                sSQL += utlCmn.DbfString(oRecContact.PostalCode, 13) & ","
                ' This table takes phone and fax as numbers, so DrillPhoneFormatAsNumber is used
                ' instead of the text form used for suppliers.
                sSQL += utlCmn.DbfString(DrillPhoneFormatAsNumber(oRecContact.PhoneNumber)) & ","
                sSQL += utlCmn.DbfString(0) & "," 'poste
                sSQL += utlCmn.DbfString(DrillPhoneFormatAsNumber(oRecContact.FaxNumber)) & ","
                sSQL += utlCmn.DbfString("") & "," 'adressewe,max=40
                sSQL += utlCmn.DbfString(oRecContact.EMail, 80) & ","
                sSQL += utlCmn.DbfString("") & "," 'vendnom,max=40
                sSQL += utlCmn.DbfString(0) & "," 'vendtel
                sSQL += utlCmn.DbfString(0) & "," 'vendposte
                sSQL += utlCmn.DbfString("") & "," 'facturera
                ' Margin type 3 is written for every customer, and the contact's credit limit goes
                ' into the margin amount field.
                sSQL += utlCmn.DbfString(3) & "," 'typemarge (percent)
                sSQL += utlCmn.DbfString(oRecContact.CreditLimit) & ","
                sSQL += utlCmn.DbfString(glbConstants.cndtEmptyDate) & "," 'dateouvert 
                sSQL += utlCmn.DbfString(oRecContact.Notes, 240)
                sSQL += ")"
                If Execute(sSQL) = 0 Then
                    glbError.SetError(-2044834608, "CARClient.dbf", , )
                    Throw New Exception()
                End If

                barProgress.Increment(1)

                If UserCancelled() Then Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes one CARTrans row per detail line of each receivable ("R") transaction in the fiscal
    ''' year, mirroring ExportCapTrans with the receivable account and the customer key.
    ''' </summary>
    Private Sub ExportCarTrans()

        ' Loops for every transaction.
        '   Loops for every detail line.
        Dim lstTrans As List(Of clsGXTransactions)
        Dim lstDetails As List(Of clsGXTransactionDetails)
        Dim oRecTrans As clsGXTransactions
        Dim oRecDetail As clsGXTransactionDetails
        Dim sSQL As String
        Dim sCustomer As String = String.Empty

        lstTrans = mgrGXTransactions.GetTransactionsByTransactionType("R", mobjYear.FiscalYearBegin, mobjYear.FiscalYearEnd)

        barProgress.Maximum = lstTrans.Count
        barProgress.Value = 0
        lblFileName.Text = "CARTrans.dbf"

        For Each oRecTrans In lstTrans

            ' Transactions that reverse another are left out.
            If oRecTrans.TransactionIDBeingReversed = String.Empty Then
                lstDetails = mgrGXTransactions.GetDetailsListForTransactionID(oRecTrans.TransactionID)

                ' Get contact ID for all details.
                For Each oRecDetail In lstDetails
                    If oRecDetail.TransactionDetailType = "G" Then
                        sCustomer = oRecDetail.ContactID
                        Exit For
                    End If
                Next

                For Each oRecDetail In lstDetails
                    Dim sAccountNumber As String
                    Dim sAccountDescription As String

                    ' Receivable lines are written against the mandatory receivable account; every
                    ' other line uses its own account.
                    If oRecDetail.TransactionDetailType = "G" Then
                        sAccountNumber = mobjMandRecvAcct.AccountNumberString
                        sAccountDescription = mobjMandRecvAcct.AccountString
                    Else
                        With mgrGXAccounts.GetAccount(oRecDetail.AccountID)
                            sAccountNumber = .AccountNumberString
                            sAccountDescription = .AccountString
                        End With
                    End If

                    Dim curDeb As Decimal = 0
                    Dim curCre As Decimal = 0

                    If oRecDetail.Column = "D" Then
                        curDeb = oRecDetail.Amount
                    Else
                        curCre = oRecDetail.Amount
                    End If

                    sSQL = "INSERT INTO CARTrans "
                    sSQL += "("
                    sSQL += "Type,"
                    sSQL += "NoTransCAR,"
                    sSQL += "NumClient,"
                    sSQL += "[Date],"
                    sSQL += "Descript,"
                    sSQL += "Reference,"
                    sSQL += "FacturerA,"
                    sSQL += "Vendeur,"
                    sSQL += "CompteARec,"
                    sSQL += "NumCompte,"
                    sSQL += "DescCompte,"
                    sSQL += "Debit,"
                    sSQL += "Credit"
                    sSQL += ") VALUES ("
                    sSQL += utlCmn.DbfString("F", 1) & ","
                    sSQL += utlCmn.DbfString(oRecTrans.AuditNumber) & ","
                    ' Records this contact as a customer, so ExportCarClien will write its record.
                    sSQL += utlCmn.DbfString(GetKeyForContact(sCustomer, mgrGXStatic.genmContactType.Customer), 15) & "," '  clinum
                    sSQL += utlCmn.DbfString(oRecTrans.TransactionDate) & ","
                    sSQL += utlCmn.DbfString(oRecTrans.Description, 240) & ","
                    sSQL += utlCmn.DbfString("") & ","
                    sSQL += utlCmn.DbfString("") & "," 'facturera
                    sSQL += utlCmn.DbfString("") & "," 'vendeur
                    sSQL += utlCmn.DbfString(mobjMandRecvAcct.AccountNumberString) & ","
                    sSQL += utlCmn.DbfString(sAccountNumber, 40) & ","
                    sSQL += utlCmn.DbfString(sAccountDescription, 60) & ","
                    sSQL += utlCmn.DbfString(curDeb) & ","
                    sSQL += utlCmn.DbfString(curCre)
                    sSQL += ")"

                    If Execute(sSQL) = 0 Then
                        glbError.SetError(-2044834608, "CARTrans.dbf", , )
                        Throw New Exception()
                    End If

                Next
            End If

            barProgress.Increment(1)

            If UserCancelled() Then Exit Sub
        Next

    End Sub

    ''' <summary>
    ''' Writes a CARPmt row for every non-reversed "H" detail line, linking it to the receivable
    ''' transaction it pays off and numbering payments per invoice.
    ''' </summary>
    Private Sub ExportCarPmt()

        ' loop through each transaction
        ' See if the transaction pays off an AR or AP
        ' Loop through each line and see if there are any receipt lines (memorized inc/income)
        ' if Yes then do an export.
        '   NoTransCAR = The trans ID from the transaction being paid off
        '   NumPaie = continuous numbers
        '   Montant = Amount

        Dim lstTrans As List(Of clsGXTransactions)
        Dim lstDetail As List(Of clsGXTransactionDetails)
        Dim oRecTrans As clsGXTransactions
        Dim oRecDetail As clsGXTransactionDetails
        Dim oRecTrans2 As clsGXTransactions
        Dim sSQL As String
        ' Counts payments per paid-off audit number, so NumPaie runs 1, 2, 3 for each invoice
        ' separately.
        Dim htblCurrentInvoices As New Hashtable

        lstTrans = mgrGXTransactions.GetTransactionsByDate(mobjYear.FiscalYearBegin, mobjYear.FiscalYearEnd)

        barProgress.Maximum = lstTrans.Count
        barProgress.Value = 0
        lblFileName.Text = "CARPmt.dbf"

        For Each oRecTrans In lstTrans
            lstDetail = mgrGXTransactions.GetDetailsListForTransactionID(oRecTrans.TransactionID)

            For Each oRecDetail In lstDetail
                ' Only receipt lines that do not reverse another detail are exported as payments.
                If oRecDetail.TransactionDetailType = "H" And oRecDetail.TransactionDetailIDBeingReversed = String.Empty Then

                    ' The paid-off transaction supplies the audit number written as NoTransCAR and
                    ' used as the counter key.
                    oRecTrans2 = mgrGXTransactions.GetByKey(oRecDetail.TransactionIDBeingPaidOff)

                    ' A first payment finds no entry, and CType(Nothing, Integer) is 0, giving 1.
                    ' A second payment against the same audit number reads 1 and gives 2, which is
                    ' stored back for the next one.
                    Dim intPayment As Integer = CType(htblCurrentInvoices.Item(oRecTrans2.AuditNumber), Integer) + 1
                    htblCurrentInvoices.Item(oRecTrans2.AuditNumber) = intPayment

                    sSQL = "INSERT INTO CARPmt "
                    sSQL += "("
                    sSQL += "Type,"
                    sSQL += "NumPaie,"
                    sSQL += "NumClient,"
                    sSQL += "[Date],"
                    sSQL += "NoTransCAR,"
                    sSQL += "Montant,"
                    sSQL += "Escompte"
                    sSQL += ") VALUES ("
                    sSQL += utlCmn.DbfString("P", 1) & "," ' type
                    sSQL += utlCmn.DbfString(intPayment) & "," ' numpaie
                    ' Records the paying contact as a customer, so ExportCarClien writes its
                    ' record.
                    sSQL += utlCmn.DbfString(GetKeyForContact(oRecDetail.ContactID, mgrGXStatic.genmContactType.Customer)) & ","
                    sSQL += utlCmn.DbfString(oRecTrans.TransactionDate) & ","
                    sSQL += utlCmn.DbfString(oRecTrans2.AuditNumber) & "," ' noTransCAR 
                    sSQL += utlCmn.DbfString(oRecDetail.Amount) & "," ' montant
                    sSQL += utlCmn.DbfString(0) ' escompte
                    sSQL += ")"
                    If Execute(sSQL) = 0 Then
                        glbError.SetError(-2044834608, "CARPmt.dbf", , )
                        Throw New Exception()
                    End If

                End If
            Next

            barProgress.Increment(1)

            If UserCancelled() Then Exit Sub
        Next

    End Sub

#Region " ExportProduit "

    ''' <summary>
    ''' Writes one Produit row per account returned by GetAccountsByType("V", True), using year
    ''' balances for quantity and average unit value.
    ''' </summary>
    Private Sub ExportProduit()
        Dim dictBalances As Dictionary(Of String, clsGXAccountBalance)
        Dim lstAccounts As List(Of clsGXAccounts)
        Dim oRecAccount As clsGXAccounts

        ' These are the year's account balances rather than the opening balances used in
        ' ExportCompte; every listed account needs an entry, or the dictionary lookup throws.
        dictBalances = mgrGXBalances.GetAccountBalances(mobjYear)
        lstAccounts = mgrGXAccounts.GetAccountsByType("V", True)

        barProgress.Maximum = lstAccounts.Count
        barProgress.Value = 0
        lblFileName.Text = "Produit.dbf"


        For Each oRecAccount In lstAccounts
            Dim oRecBalance As clsGXAccountBalance = dictBalances(oRecAccount.AccountID)

            Dim sSQL As String = "INSERT INTO Produit "
            sSQL += "("
            sSQL += "Numero,"
            sSQL += "Desc1,"
            sSQL += "Desc2,"
            sSQL += "Tri1,"
            sSQL += "Tri2,"
            sSQL += "Comment,"
            sSQL += "CmptVente,"
            sSQL += "PrixVente,"
            sSQL += "DernCout,"
            sSQL += "CoutMoy,"
            sSQL += "Quantite"
            sSQL += ") VALUES ("
            sSQL += utlCmn.DbfString(oRecAccount.AccountNumberString) & ","
            ' The account string fills the 60-wide description and the 15-wide sort field, and the
            ' quantity label goes into the comment.
            sSQL += utlCmn.DbfString(oRecAccount.AccountString, 60) & "," 'desc1,max=60
            sSQL += utlCmn.DbfString("") & "," 'desc2
            sSQL += utlCmn.DbfString(oRecAccount.AccountString, 15) & "," 'tri1,max=15
            sSQL += utlCmn.DbfString("") & "," 'tri2, max=15
            sSQL += utlCmn.DbfString(oRecAccount.QuantityLabel, 30) & "," 'comment, max=30
            sSQL += utlCmn.DbfString("", 40) & ","
            sSQL += utlCmn.DbfString(0) & "," 'prixvente
            sSQL += utlCmn.DbfString(0) & "," 'derncout
            ' The average unit value is rounded to 4 places and the quantity to 5; for example,
            ' 1.234567 becomes 1.2346 and 1.23457.
            sSQL += utlCmn.DbfString(Decimal.Round(oRecBalance.AvgUnitValue, 4)) & ","
            sSQL += utlCmn.DbfString(Decimal.Round(oRecBalance.Quantity, 5))
            sSQL += ")"
            If Execute(sSQL) = 0 Then
                glbError.SetError(-2044834608, "Produit.dbf", , )
                Throw New Exception()
            End If
            barProgress.Increment(1)

            If UserCancelled() Then Exit Sub
        Next

    End Sub

#End Region

#Region " Private Helper Functions "

    ''' <summary>
    ''' Makes the text phone form: removes "(", ")" and "-" and puts a 1 in front, so
    ''' "(123)456-7890" becomes "11234567890". Empty input gives an empty string rather than a lone
    ''' "1".
    ''' </summary>
    Private Function DrillPhoneFormat(ByVal sAnalystPhone As String) As String
        Dim sDrillPhone As String

        If sAnalystPhone.Length > 0 Then
            sDrillPhone = "1" & Replace(Replace(Replace(sAnalystPhone, "(", ""), ")", ""), "-", "")
            Return sDrillPhone
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Builds the same digits as DrillPhoneFormat and converts them with CDec, so "(123)456-7890"
    ''' gives 11234567890. Empty input returns 0, and any character left after the three removals,
    ''' such as a space, reaches CDec unchanged.
    ''' </summary>
    Private Function DrillPhoneFormatAsNumber(ByVal sAnalystPhone As String) As Decimal
        Dim sDrillPhone As String

        If sAnalystPhone.Length = 0 Then Return 0

        sDrillPhone = "1" & Replace(Replace(Replace(sAnalystPhone, "(", ""), ")", ""), "-", "")
        Return CDec(sDrillPhone)

    End Function

    ''' <summary>
    ''' Only sets the flag; the running export sees it the next time a writer calls UserCancelled,
    ''' which processes this click through DoEvents.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mbCancel = True
    End Sub

    Private Sub SetGUIStrings()
        lblSelectFiscalYear.agxText = utlMsg.GetString(1174439641)
        Text = utlMsg.GetString(-2032436328)
        btnCancel.Text = utlMsg.GetString(-1435413404)
        btnExport.Text = utlMsg.GetString(455853984)
        lblFileHeader.Text = utlMsg.GetString(1534046779)
    End Sub

    ''' <summary>
    ''' Derives the export folder from the open data file: it sits in the same directory, named
    ''' "Drill - " plus the file name without extension, so a data file named Books.ext gives a
    ''' sibling folder "Drill - Books".
    ''' </summary>
    Private Function GetDrillExportDirectory() As String
        Dim sDataFile As String = glbConnections.Connection.FileName
        Dim sDir As String = System.IO.Path.GetDirectoryName(sDataFile)

        Return utlCmn.PathCombine(sDir, "Drill - " & System.IO.Path.GetFileNameWithoutExtension(sDataFile))
    End Function

#End Region

End Class
