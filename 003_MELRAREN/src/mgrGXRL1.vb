' Builds Quebec RL-1 slips and the RL-1 summary from a tax year's payroll balances, renders them
' as ActiveReports section documents and, on request, writes the slips as XML transmission files.
' TryGenerate drives the flow: CanGenerate validates settings and employees, GetData builds the
' slip list through GetSlipData and the totals through GetSummaryData, Save stores the slip
' numbers, ExportXML writes the files and RenderReport assembles the printed pages. The settings
' object loaded by GetRL1Settings carries the running slip, XML and file counters, which
' generation advances in memory and Save persists. GetSummaryData also fills the
' statement-of-duties collection that the Box 44, 45, 46 and 56 helpers and the summary report
' read, so it must run before them. The shared handlers bind, fill and format the controls of a
' slip report from one clsLinqRL1 row.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports MELRAREN.Reports
Imports MELRAREN.Reports.RL1
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.utlCmn

''' <summary>
''' An instance carries state across a generation run: GetRL1Settings must be called first to fill
''' mobjRL1Settings, which Save, CanGenerate, GetSlipData, GetSummaryData and the XML writers all
''' read. GetSummaryData must run before RenderReport or the Box 44, 45, 46 and 56 helpers because
''' it creates mobjStatementOfDuties.
''' </summary>
Friend Class mgrGXRL1

    ''' <summary>
    ''' Field names of the RL-1 summary report: each member names a property of clsLinqRL1Summary.
    ''' </summary>
    Public Enum menmColsSummary
        RL1Date
        NumberRL1SlipsPaper
        NumberRL1SlipsOnLine
        TransmitterNo
        Name
        Address
        Address1
        Address2
        Address3
        PostalCode
        QuebecEnterpriseNumber
        AccountNumberFirst10
        AccountNumberLast4
        ContactAreaCode
        ContactTelephoneNumber
        ContactExtensionNumber
        Authorization
    End Enum

    ' Encapsulation of Revenu Quebec's non-public slip identification number and slip identification authorization.
    Private Structure clsRL1SlipConstants_2023
        Public Const cnsSlipIdentificationCode As String = "15XV"
        Public Const cnsAuthorization As String = "FS-23-01-137"
    End Structure

    ''' <summary>
    ''' GetRL1SlipAuthorization and GetRL1SlipIdentificationCode pick among the three slip constant
    ''' sets by year: 2023 and earlier use the 2023 set, 2024 its own, and 2025 onward the 2025 set,
    ''' so a later tax year keeps getting the 2025 values until another set and Select case are
    ''' added.
    ''' </summary>
    Private Structure clsRL1SlipConstants_2024
        Public Const cnsSlipIdentificationCode As String = "13M8"
        Public Const cnsAuthorization As String = "FS-24-01-147"
    End Structure

    Private Structure clsRL1SlipConstants_2025
        Public Const cnsSlipIdentificationCode As String = "13M8"
        Public Const cnsAuthorization As String = "FS-25-01-190"
    End Structure

    ''' <summary>
    ''' The English and French values are identical, so GetRL1SummaryAuthorization yields the same
    ''' text whichever culture glbCulture reports.
    ''' </summary>
    Private Structure clsRL1SummaryConstants
        Public Const cnsAuthorizationEnglish As String = "FS-25-01-206"
        Public Const cnsAuthorizationFrench As String = "FS-25-01-206"
    End Structure

    ''' <summary>
    ''' Read only when blnIsInTestMode is set: WriteXMLTransmitter_P writes this certification in
    ''' place of the year's real one and adds the test case number matching the run's slip code.
    ''' </summary>
    Private Structure clsRL1XMLTestConstants
        Public Const cnsTestCertification As String = "RQ-25-99-999"
        Public Const cnsTestCaseNumberOriginal As String = "RAD_2025_01_001"
        Public Const cnsTestCaseNumberAmended As String = "RAD_2025_01_002"
        Public Const cnsTestCaseNumberCancelled As String = "RAD_2025_01_003"
    End Structure

    ''' <summary>
    ''' GetXMLVersionSchema and GetXMLCertification choose among these sets with the same year bands
    ''' as the slip constants; the schema version ends up as the VersionSchema attribute of the root
    ''' Transmission element.
    ''' </summary>
    Private Structure clsRL1XmlConstants_2023
        Public Const cnsVersionSchema As String = "2023.1"
        Public Const cnsRL1Certification As String = "RQ-23-01-085"
    End Structure

    Private Structure clsRL1XmlConstants_2024
        Public Const cnsVersionSchema As String = "2024.1"
        Public Const cnsRL1Certification As String = "RQ-24-01-118"
    End Structure

    Private Structure clsRL1XmlConstants_2025
        Public Const cnsVersionSchema As String = "2025.1"
        Public Const cnsRL1Certification As String = "RQ-25-01-136"
    End Structure

    ''' <summary>
    ''' The XML writers turn members into element or attribute names with ToString, and pass members
    ''' to WriteElementValue for amounts, so a member's spelling and case are the exported tag;
    ''' renaming one changes the file layout.
    ''' </summary>
    Public Enum menmColsExport
        Transmission
        VersionSchema
        Groupe01
        P
        Annee
        TypeEnvoi
        Preparateur
        No
        Type
        Nom1
        Nom2
        NoCertification
        NomLogiciel
        VersionLogiciel
        CourrielResponsable
        CourrielLangue
        IdPartenaireReleves
        IdProduitReleves
        NoCasEssai
        NoReleve
        Identification
        Employe
        NAS
        NomFamille
        Prenom
        R
        A
        Initiale
        Adresse
        Ligne1
        Ligne2
        Province
        CodePostal
        Montants
        A_RevenuEmploi
        BA_CotisationRRQ
        BB_CotisationRRQSuppl
        C_CotisationAssEmploi
        D_CotisationRPA
        E_ImpotQue
        F_CotisationSyndicale
        G_SalaireAdmisRRQ
        H_CotisationRQAP
        I_SalaireAdmisRQAP
        J_RegimeAssMaladie
        K_Voyage
        L_AutreAvantage
        M_Commission
        N_DonBienfaisance
        O_AutreRevenu
        MontantCaseO
        SourceCaseO
        P_RegimeAssInterEntr
        Q_SalaireDiffere
        R_RevenuReserveOuLocal
        S_PourboireRecu
        T_PourboireAttribue
        V_NourritureLogement
        W_Vehicule
        CaseRensCompl
        CodeRensCompl
        DonneeRensCompl
        NoReleveDerniereTrans
        T
        NbReleves
        Employeur
        NoId
        TypeDossier
        NoDossier
        NEQ
        Ville
        D
    End Enum

    ''' <summary>
    ''' Loaded by GetRL1Settings and then changed in place during generation, as GetSlipData
    ''' advances the slip and XML counters and ExportXML the file counter; Save writes these changes
    ''' back. Only GetRL1Settings assigns it, so calling other members first leaves it Nothing.
    ''' </summary>
    Private mobjRL1Settings As clsGXRL1Settings

    ''' <summary>
    ''' Default TypeOfTransmitter for settings created in GetRL1Settings; WriteXMLPreparateur writes
    ''' whatever TypeOfTransmitter the settings hold, not this constant.
    ''' </summary>
    Private Const cnsRL1TypeOfTransmitterYourself = "1" ' productions PROD

    ''' <summary>
    ''' Written as the NomLogiciel element of the P header in every XML file.
    ''' </summary>
    Private Const cnsRL1SYTATORegisteredAppName = "Analyste AgExpert"

    Private Const cnsPartnerRegistrationNumber = "I1000185"

    ''' <summary>
    ''' Written as IdPartenaireReleves in the P header, in test and production mode alike.
    ''' </summary>
    Private Const cnsPartnerIdentificationNumber = "00000000000000B9" ' autodeveloped software

    ''' <summary>
    ''' Written as IdProduitReleves right after the partner identifier.
    ''' </summary>
    Private Const cnsPartnerProductIdentifier = "000000000000111D" ' Analyste AgExpert

    ''' <summary>
    ''' In test mode WriteXMLPreparateur writes this number as Preparateur/No instead of the
    ''' configured transmitter number; the slips and the summary still take theirs from
    ''' GetTransmitterNumber.
    ''' </summary>
    Private Const cnsTestGenericTransmitterNumber = "NP088880"

    Private Const cnsTestGenericIdentificationNumber = "0888801111"

    ''' <summary>
    ''' In test mode both GetRL1SlipAuthorization and GetRL1SummaryAuthorization return this value,
    ''' whatever the year or language.
    ''' </summary>
    Private Const cnsTestRL1Authorization = "FS-99-99-999"

    ''' <summary>
    ''' Slip codes stored in clsLinqRL1.SlipCode and compared throughout generation; they match the
    ''' R, A and D members of menmColsExport, which become the slip element names in the XML, and
    ''' ExportXML orders its file groups by the literal letters R and A.
    ''' </summary>
    Friend Const cnsRL1TypeOriginal = "R"
    Friend Const cnsRL1TypeAmended = "A"
    Friend Const cnsRL1TypeCancelled = "D"

    Friend Const cnsRL1NumberMin = 93746
    Friend Const cnsRL1NumberMax = 94245

#Region " Static Methods "

    ''' <summary>
    ''' Test mode short-circuits the year lookup. Otherwise any year maps to one of three bands, for
    ''' example 2022 returns the 2023 authorization and 2030 the 2025 one; GetSlipData stores the
    ''' result on every slip, where the barcode and the bound authorization label both use it.
    ''' </summary>
    Public Shared Function GetRL1SlipAuthorization(intYear As Integer, blnIsInTestMode As Boolean) As String
        If blnIsInTestMode Then
            Return cnsTestRL1Authorization
        Else
            Select Case intYear
                Case <= 2023
                    Return clsRL1SlipConstants_2023.cnsAuthorization
                Case 2024
                    Return clsRL1SlipConstants_2024.cnsAuthorization
                Case >= 2025
                    Return clsRL1SlipConstants_2025.cnsAuthorization
                Case Else
                    Throw New ArgumentOutOfRangeException()
            End Select
        End If

    End Function

    ''' <summary>
    ''' Unlike the slip version this takes no year: outside test mode it picks between the two
    ''' summary constants by the current culture.
    ''' </summary>
    Public Shared Function GetRL1SummaryAuthorization(blnIsInTestMode As Boolean) As String

        If blnIsInTestMode Then
            Return cnsTestRL1Authorization
        Else
            Return If(glbCulture.IsEnglish, clsRL1SummaryConstants.cnsAuthorizationEnglish, clsRL1SummaryConstants.cnsAuthorizationFrench)
        End If

    End Function

    ''' <summary>
    ''' Has no test-mode branch, so a test run gets the same code as a production run of the same
    ''' year band.
    ''' </summary>
    Public Shared Function GetRL1SlipIdentificationCode(intYear As Integer) As String
        Select Case intYear
            Case <= 2023
                Return clsRL1SlipConstants_2023.cnsSlipIdentificationCode
            Case 2024
                Return clsRL1SlipConstants_2024.cnsSlipIdentificationCode
            Case >= 2025
                Return clsRL1SlipConstants_2025.cnsSlipIdentificationCode
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
    End Function
#End Region


#Region " Load & Save Data "
    ''' <summary>
    ''' Returns the first stored settings row or, when none exists, a fresh object with file and XML
    ''' counters of 1, the default transmitter type and NAICS code 11; those defaults are not stored
    ''' until Save runs. Either way the object becomes the shared mobjRL1Settings that the rest of
    ''' the class mutates and saves.
    ''' </summary>
    Public Function GetRL1Settings() As clsGXRL1Settings
        Dim objRL1Settings = prvGXRL1Settings.GetListAll.FirstOrDefault

        If objRL1Settings Is Nothing Then
            objRL1Settings = New clsGXRL1Settings
            objRL1Settings.TransmitterNumber = "NP000000"
            objRL1Settings.CurrentFileNumber = 1
            objRL1Settings.CurrentRL1NumberXML = 1
            objRL1Settings.TypeOfTransmitter = cnsRL1TypeOfTransmitterYourself
            objRL1Settings.NAICSCode = "11"
        End If

        mobjRL1Settings = objRL1Settings

        Return mobjRL1Settings
    End Function

    ''' <summary>
    ''' Writes mobjRL1Settings and, when given, replaces each listed employee's stored RL-1 numbers,
    ''' all inside one transaction whose Commit runs only after every step passes. Returns False on
    ''' a validation failure or, after reporting it through glbError, on any exception. With no
    ''' dictionary only the settings are written, as TryGenerate does after ExportXML has advanced
    ''' the file counter.
    ''' </summary>
    Public Function Save(Optional dicEmployeeRL1Numbers As Dictionary(Of String, List(Of clsGXEmployeeRL1Numbers)) = Nothing) As Boolean

        Try
            Using objTransaction = glbConnections.Connection.CreateTransaction
                ' An empty RL1SettingID means the row has never been stored, as with the default
                ' object from GetRL1Settings, so it is inserted; otherwise the existing row is
                ' updated.
                If mobjRL1Settings.RL1SettingID.Length = 0 Then
                    If mobjRL1Settings.IsValidForInsert = False Then
                        ' Returning here leaves the Using block without reaching Commit.
                        Return False
                    Else
                        prvGXRL1Settings.Insert(mobjRL1Settings)
                    End If
                Else
                    If mobjRL1Settings.IsValidForUpdate = False Then
                        Return False
                    Else
                        prvGXRL1Settings.Update(mobjRL1Settings)
                    End If
                End If

                If dicEmployeeRL1Numbers IsNot Nothing Then
                    For Each de As KeyValuePair(Of String, List(Of clsGXEmployeeRL1Numbers)) In dicEmployeeRL1Numbers
                        ' All stored numbers of the employee are deleted before the new list is
                        ' inserted, so the dictionary value is the complete replacement and an
                        ' empty list clears the employee's numbers.
                        prvGXEmployeeRL1Numbers.DeleteByEmployeeID(de.Key)

                        For Each rln In de.Value
                            If rln.IsValidForInsert = False Then
                                ' One invalid number stops the save before Commit is reached, even
                                ' when rows for earlier employees were already inserted in this
                                ' call.
                                Return False
                            Else
                                prvGXEmployeeRL1Numbers.Insert(rln)
                            End If
                        Next rln
                    Next de
                End If

                objTransaction.Commit()
            End Using
        Catch ex As Exception
            ' Any exception, from the data providers or from Commit, is reported through glbError
            ' and turned into False.
            glbError.SetError(ex, -1)
            Return False
        End Try

        Return True
    End Function
#End Region

#Region " Generate "
    ''' <summary>
    ''' Produces the requested RL-1 output for the given employees and tax year. The order matters:
    ''' validation, then building slips and summary, which consumes new numbers in memory, then Save
    ''' of the settings and new per-employee numbers, then the XML files, then a second Save for the
    ''' file counter, and finally rendering. Returns (False, Nothing) on any failure. A failure in
    ''' ExportXML is reported after the numbers have already been saved.
    ''' </summary>
    Public Function TryGenerate(lstEmployeeIDs As List(Of String), intYear As Integer, strSlipCode As String, blnSlip As Boolean, blnSummary As Boolean, blnXML As Boolean,
                                fncGetXMLFolderPath As Func(Of String), blnIsInTestMode As Boolean) As (blnSucceeded As Boolean, objRL1 As SectionDocument)

        ' Employees, their year's payroll detail rows and their stored RL-1 numbers are loaded by
        ' the same ID list; GetSlipData updates the numbers dictionary in place and Save persists
        ' it.
        Dim lstEmployees = mgrGXEmployees.GetListByKeyList(lstEmployeeIDs)
        Dim lstAllPayroll = utlRptLinq.GetReportData_PayrollDetailsByEmployeeIDs(lstEmployeeIDs, intYear)

        Dim dicEmployeeRL1Numbers = mgrGXEmployees.GetRL1NumbersByEmployeeIDsAsDictionary(lstEmployeeIDs)

        ' No payroll rows for any selected employee ends the run without an error message.
        If lstAllPayroll.Count = 0 Then
            Return (False, Nothing)
        End If

        If CanGenerate(lstEmployees, lstAllPayroll, dicEmployeeRL1Numbers, strSlipCode, blnSummary, blnXML) = False Then Return (False, Nothing)

        Dim objData = GetData(lstEmployees, lstAllPayroll, dicEmployeeRL1Numbers, intYear, strSlipCode, blnXML, blnIsInTestMode)

        ' GetData returns both parts or neither.
        If objData.objRL1 Is Nothing OrElse objData.rl1Summary Is Nothing Then Return (False, Nothing)

        ' Stores the advanced settings counters and the replaced RL-1 numbers before any XML file
        ' is written.
        If Save(dicEmployeeRL1Numbers) = False Then Return (False, Nothing)

        If ExportXML(objData.objRL1, intYear, strSlipCode, blnXML, fncGetXMLFolderPath, blnIsInTestMode) = False Then Return (False, Nothing)

        ' ExportXML advances the file counter, which is stored here.
        If blnXML AndAlso Save() = False Then Return (False, Nothing)

        ' Rendering runs after all saves, so the printed slips show the numbers that were stored.
        Dim objDoc = RenderReport(objData.objRL1, objData.rl1Summary, lstEmployeeIDs, intYear, blnSlip, blnSummary)

        ' Create Document
        Return (True, objDoc)

    End Function

    ''' <summary>
    ''' Checks the preconditions for generation and stops at the first failure, reporting it through
    ''' glbError with the employee's name where one is involved. XML output needs a transmitter
    ''' number and non-zero XML and file counters; XML or summary output needs a 16-character Quebec
    ''' account number; every run needs the business name, city, province and postal code and, for
    ''' each employee, last name, first name, first address line and SIN.
    ''' </summary>
    Private Function CanGenerate(lstEmployees As List(Of clsGXEmployees), lstAllPayroll As List(Of clsLinqPayrollBalance),
                                 dicEmployeeRL1Numbers As Dictionary(Of String, List(Of clsGXEmployeeRL1Numbers)),
                                 strSlipCode As String, blnSummary As Boolean,
                                 blnXML As Boolean) As Boolean

        Dim objBusiness = mgrGXBusinessInformation.Settings()
        Dim objPayroll = mgrGXPayrollSettings.Settings()

        If blnXML Then

            If mobjRL1Settings.TransmitterNumber = String.Empty Then
                glbError.SetError(-1515912925, 652) : Return False
            End If

            If mobjRL1Settings.CurrentRL1NumberXML = 0 Then
                glbError.SetError(-1515912925, 659) : Return False
            End If

            If mobjRL1Settings.CurrentFileNumber = 0 Then
                glbError.SetError(-1515912925, 660) : Return False
            End If

        End If

        ' Exactly 16 characters are required; GetSummaryData repeats the same length test before
        ' it builds the payment code and OCR line.
        If blnXML = True Or blnSummary = True Then
            If objPayroll.QuebecAccountNumber.Length <> 16 Then
                glbError.SetError(-112344134)
                Return False
            End If
        End If

        If objBusiness.CompanyName = String.Empty Then
            glbError.SetError(975839008)
            Return False
        End If

        If objBusiness.City = String.Empty Then
            glbError.SetError(975839008)
            Return False
        End If

        If objBusiness.Province = String.Empty Then
            glbError.SetError(975839008)
            Return False
        End If

        If objBusiness.PostalCode = String.Empty Then
            glbError.SetError(975839008)
            Return False
        End If

        ' Every selected employee is checked, including those that GetSlipData later skips for
        ' having no payroll rows.
        For Each objEmployee In lstEmployees
            If objEmployee.LastName = String.Empty Then
                glbError.SetError(-120115050, objEmployee.GetFullNamePicker)
                Return False
            End If

            If objEmployee.FirstName = String.Empty Then
                glbError.SetError(-120115050, objEmployee.GetFullNamePicker)
                Return False
            End If

            If objEmployee.Address1 = String.Empty Then
                glbError.SetError(-120115050, objEmployee.GetFullNamePicker)
                Return False
            End If

            If objEmployee.SIN = String.Empty Then
                glbError.SetError(-120115050, objEmployee.GetFullNamePicker)
                Return False
            End If

            ' no RL1 numbers available but they are supposed to be there.
            If (strSlipCode = cnsRL1TypeAmended Or strSlipCode = cnsRL1TypeCancelled) AndAlso dicEmployeeRL1Numbers(objEmployee.EmployeeID).Any = False Then
                glbError.SetError(-1521454434, objEmployee.GetFullNamePicker())
                Return False
            End If

            ' Should be caught when Payroll details are created.
            If lstAllPayroll.Where(Function(x) x.EmployeeID = objEmployee.EmployeeID).
                             Where(Function(x) x.Type = "P").
                             Where(Function(x) x.PayTypeRL1Box = "O").
                             Where(Function(x) x.Amount <> 0).
                             Where(Function(x) String.IsNullOrWhiteSpace(x.PayTypeRL1BoxOCode)).
                             Any Then
                ' Raised when any nonzero pay row of this employee is mapped to Box O with a blank
                ' Box O code; such a row would count in Box O but be left out of the per-code
                ' grouping in GetBoxOCode.
                glbError.SetError(-856396544, objEmployee.GetFullNamePicker(), utlMsg.GetString(-316115135))
                Return False
            End If

        Next

        Return True

    End Function

    ''' <summary>
    ''' Builds the slip rows and then the summary from them, in that order because the summary's
    ''' slip counts come from the slip list. Returns (Nothing, Nothing) when no slip is produced,
    ''' for example when every employee's boxes are all zero, and reports that case through
    ''' glbError.
    ''' </summary>
    Private Function GetData(lstEmployees As List(Of clsGXEmployees), lstAllPayroll As List(Of clsLinqPayrollBalance), dicEmployeeRL1Numbers As Dictionary(Of String, List(Of clsGXEmployeeRL1Numbers)),
                             intYear As Integer,
                             strSlipCode As String, blnXML As Boolean, blnIsInTestMode As Boolean) As (objRL1 As List(Of clsLinqRL1), rl1Summary As clsLinqRL1Summary)

        ' allows to properly test 4nnn number series
        If blnIsInTestMode = True And strSlipCode = cnsRL1TypeOriginal Then
            mobjRL1Settings.TestResetCurrentRL1Number()
        End If

        Dim lstSlipData = GetSlipData(lstEmployees, lstAllPayroll, dicEmployeeRL1Numbers, intYear, strSlipCode, blnXML, blnIsInTestMode)

        If lstSlipData Is Nothing OrElse lstSlipData.Count = 0 Then
            glbError.SetError(-9501905)
            Return (Nothing, Nothing)
        End If

        ' The summary is built from lstAllPayroll, so its totals cover every loaded payroll row,
        ' including those of employees whose slips were dropped as all zero.
        Dim objSummaryData = GetSummaryData(lstSlipData, lstAllPayroll, intYear, blnXML, blnIsInTestMode)

        If objSummaryData Is Nothing Then
            Return (Nothing, Nothing)
        End If

        Return (lstSlipData, objSummaryData)

    End Function

    ''' <summary>
    ''' Decides the code of the slip at position intIndex. An original or cancelled run keeps its
    ''' code for every slip. An amended run keeps the amended code where an old number and a current
    ''' slip both exist, cancels leftover old numbers and issues originals for extra slips. Example:
    ''' 3 old numbers and 2 current slips give A, A, D for indexes 0 to 2; 1 old number and 3 slips
    ''' give A, R, R.
    ''' </summary>
    Private Function GetSlipCode(strSlipCode As String, intNumberOfOldRL1Numbers As Integer, intNumberOfCurrentSlips As Integer, intIndex As Integer) As String
        Select Case strSlipCode
            Case cnsRL1TypeOriginal, cnsRL1TypeCancelled
                Return strSlipCode
            Case Else
                If intIndex < Math.Min(intNumberOfOldRL1Numbers, intNumberOfCurrentSlips) Then
                    Return strSlipCode
                ElseIf intIndex < intNumberOfOldRL1Numbers Then
                    Return cnsRL1TypeCancelled
                Else
                    Return cnsRL1TypeOriginal
                End If
        End Select
    End Function
    ''' <summary>
    ''' Builds one or more clsLinqRL1 rows per employee with payroll rows and, as it goes, consumes
    ''' slip and XML numbers from mobjRL1Settings and replaces the employee's entry in
    ''' dicEmployeeRL1Numbers with the numbers to store. Only the first slip of an employee carries
    ''' the box totals; further slips hold more optional boxes, four per slip.
    ''' </summary>
    Private Function GetSlipData(lstEmployees As List(Of clsGXEmployees), lstAllPayroll As List(Of clsLinqPayrollBalance), dicEmployeeRL1Numbers As Dictionary(Of String, List(Of clsGXEmployeeRL1Numbers)),
                                 intYear As Integer, strSlipCode As String, blnXML As Boolean, blnIsInTestMode As Boolean) As List(Of clsLinqRL1)

        Dim objBusiness = mgrGXBusinessInformation.Settings()
        Dim objPayroll = mgrGXPayrollSettings.Settings()

        Dim objRL1 As clsLinqRL1
        Dim lstRL1 As New List(Of clsLinqRL1)

        For Each objEmployee In lstEmployees
            ' Each employee's rows are filtered out of the shared list, so every box helper below
            ' sees only this employee's balances.
            Dim lstPayroll = lstAllPayroll.Where(Function(p) p.EmployeeID = objEmployee.EmployeeID).ToList

            ' Employees without payroll rows get no slip and their dictionary entry is left
            ' unchanged.
            If lstPayroll.Count = 0 Then
                Continue For
            End If

            ' Built from one employee's rows, the dictionary has at most one entry, so the Box BA
            ' and BB sums below are this employee's values.
            Dim dicQPP = GetQPPPerEmployee(lstPayroll, intYear)
            Dim objManualAdjustments = prvGXEmployeeManualAdjustmentsRL1.GetByKey(objEmployee.EmployeeID, intYear)

            ' When Box O spans several codes GetBoxOCode returns the default code plus one
            ' optional box per code; otherwise the manual boxes are Nothing and an empty set is
            ' used.
            Dim objBoxOCode = GetBoxOCode(lstPayroll)
            Dim objManualOptionalBoxes = objBoxOCode.objManualBoxes
            If objManualOptionalBoxes Is Nothing Then
                objManualOptionalBoxes = New clsOptionalBoxes ' Uses value in the clsLinqRL1 Box getter.
            End If

            ' Fixed list of optional box codes computed from this employee's pay types, benefits
            ' and deductions; each value is the sum from GetBoxPayBen or GetBoxDeductions, which
            ' is Nothing when no row maps to that code.
            Dim objSystemOptionalBoxes = New clsOptionalBoxes From {("201", GetBoxPayBen(lstPayroll, "201")),
                                                                    ("235", GetBoxDeductions(lstPayroll, "235")),
                                                                    ("A-1", GetBoxPayBen(lstPayroll, "A-1")),
                                                                    ("A-2", GetBoxPayBen(lstPayroll, "A-2")),
                                                                    ("A-3", GetBoxDeductions(lstPayroll, "A-3")),
                                                                    ("D-1", GetBoxDeductions(lstPayroll, "D-1")),
                                                                    ("D-2", GetBoxDeductions(lstPayroll, "D-2")),
                                                                    ("D-3", GetBoxDeductions(lstPayroll, "D-3")),
                                                                    ("G-1", GetBoxPayBen(lstPayroll, "G-1")),
                                                                    ("K-1", GetBoxPayBen(lstPayroll, "K-1")),
                                                                    ("L-3", GetBoxPayBen(lstPayroll, "L-3")),
                                                                    ("O-4", GetBoxDeductions(lstPayroll, "O-4")),
                                                                    ("R-1", GetBoxPayBen(lstPayroll, "R-1")),
                                                                    ("V-1", GetBoxPayBen(lstPayroll, "V-1"))}

            ' Manual boxes come first, then system boxes, with Union dropping entries equal to one
            ' already present; Chunk(4) splits the result into groups of four, one group per slip.
            ' If, say, six entries remain, groups of four and two are made, and so two slips.
            Dim lstOptionalBoxes = objManualOptionalBoxes.Union(objSystemOptionalBoxes).Chunk(4).ToList

            ' Requires an entry for every employee ID; the list holds the numbers saved by an
            ' earlier run and is read by position i below.
            Dim lst = dicEmployeeRL1Numbers(objEmployee.EmployeeID)
            Dim lstNew As New List(Of clsGXEmployeeRL1Numbers)
            Dim blnUpdateRL1Numbers As Boolean = False

            ' The number of RL1s to insert from the above query
            Dim intNumberOfSlips = Math.Max(lstOptionalBoxes.Count, 1)
            ' The count of old numbers decides how many slips an amended or cancelled run must
            ' cover.
            Dim intNumberOfOldRL1Numbers = lst.Count

            ' Logic on how many RL1s are to be created
            Dim intNumberOfSlipsForLoop As Integer
            ' Originals cover the current slips, cancellations the old numbers, and amendments the
            ' larger of the two so that every old number is either amended or cancelled. Example:
            ' 2 current slips and 3 old numbers loop three times.
            Select Case strSlipCode
                Case cnsRL1TypeOriginal
                    intNumberOfSlipsForLoop = intNumberOfSlips
                Case cnsRL1TypeCancelled
                    intNumberOfSlipsForLoop = intNumberOfOldRL1Numbers
                Case Else
                    intNumberOfSlipsForLoop = Math.Max(intNumberOfSlips, intNumberOfOldRL1Numbers)
            End Select

            ' Adds the RL1s to the collection
            For i = 0 To intNumberOfSlipsForLoop - 1
                objRL1 = New clsLinqRL1
                With objRL1
                    ' In an amended run the code can differ from the run's code; see GetSlipCode.
                    .SlipCode = GetSlipCode(strSlipCode, intNumberOfOldRL1Numbers, intNumberOfSlips, i)
                    ' Index records the slip's position; the report handlers and the XML amounts
                    ' writer use Index = 0 to decide where the box totals appear.
                    .Index = i
                    .Year = intYear

                    ' Slip
                    .Authorization = GetRL1SlipAuthorization(.Year, blnIsInTestMode)

                    ' Transmitter
                    .TransmitterNumber = GetTransmitterNumber()

                    ' Employer
                    .EmployerName = objBusiness.CompanyName
                    ' The raw address fields feed the barcode and page 1, while the Display lines
                    ' from GetAddress feed page 2.
                    .EmployerAddress1 = objBusiness.Address1
                    .EmployerAddress2 = If(objBusiness.Address2, String.Empty)
                    .EmployerAddress1Display = GetAddress(1, objBusiness)
                    .EmployerAddress2Display = GetAddress(2, objBusiness)
                    .EmployerAddress3Display = GetAddress(3, objBusiness)
                    .EmployerCity = objBusiness.City
                    ' The province code is turned into display text through mgrGXStatic; the XML
                    ' writers read the code from the business or employee record instead.
                    .EmployerProvince = mgrGXStatic.StText(mgrGXStatic.genmSStatic.ProvinceCode, objBusiness.Province)
                    .EmployerPostalCode = objBusiness.PostalCode

                    ' Employee
                    .EmployeeID = objEmployee.EmployeeID
                    .EmployeeFirstName = GetEmployeeNameFirst(objEmployee)
                    .EmployeeLastName = objEmployee.LastName
                    .EmployeeAddress1 = objEmployee.Address1
                    .EmployeeAddress2 = If(objEmployee.Address2, String.Empty)
                    .EmployeeAddress1Display = GetAddress(1, objEmployee)
                    .EmployeeAddress2Display = GetAddress(2, objEmployee)
                    .EmployeeAddress3Display = GetAddress(3, objEmployee)
                    .EmployeeCity = objEmployee.City
                    .EmployeeProvince = mgrGXStatic.StText(mgrGXStatic.genmSStatic.ProvinceCode, objEmployee.Province)
                    .EmployeePostalCode = objEmployee.PostalCode
                    .EmployeeSIN = objEmployee.SIN
                    ' The full name, Last, First M, is for page 2; page 1 binds first and last
                    ' names separately.
                    .EmployeeFullName = GetEmployeeNameFull(objEmployee)

                    ' Slips beyond the optional box groups, which occur in amended or cancelled
                    ' runs, get an empty box set.
                    If i < lstOptionalBoxes.Count Then
                        .BoxOptional = lstOptionalBoxes(i)
                    Else
                        .BoxOptional = New clsOptionalBoxes
                    End If

                    ' Create 2D barcodes after slip data
                    If i = 0 Then

                        ' Box totals are computed only for the first slip, so later slips keep
                        ' their box properties unset; the XML Montants writer and the report
                        ' hyperlinks also act only on Index 0.
                        .BoxA = GetBoxA(lstPayroll)
                        .BoxBA = GetBoxBA(dicQPP)
                        .BoxBB = GetBoxBB(dicQPP)
                        .BoxC = GetBoxC(lstPayroll)
                        ' Box D adds the D-1 to D-3 deduction codes to D itself, and Boxes K, L, R
                        ' and V below likewise add their sub-codes; those sub-codes also appear
                        ' separately among the optional boxes.
                        .BoxD = GetBoxDeductions(lstPayroll, "D", "D-1", "D-2", "D-3")
                        .BoxE = GetBoxE(lstPayroll)
                        .BoxF = GetBoxDeductions(lstPayroll, "F")
                        .BoxG = GetBoxG(.Year, lstPayroll, objManualAdjustments)
                        .BoxH = GetBoxH(lstPayroll)
                        .BoxI = GetBoxI(.Year, lstPayroll, objManualAdjustments)
                        .BoxJ = GetBoxPayBen(lstPayroll, "J")
                        .BoxK = GetBoxPayBen(lstPayroll, "K", "K-1")
                        .BoxL = GetBoxPayBen(lstPayroll, "L", "L-3", "G-1")
                        .BoxM = GetBoxPayBen(lstPayroll, "M")
                        .BoxN = GetBoxDeductions(lstPayroll, "N")
                        .BoxO = GetBoxPayBen(lstPayroll, "O")
                        ' From GetBoxOCode: the single code, the default code when several apply,
                        ' or empty when Box O is zero.
                        .BoxOCode = objBoxOCode.strCode
                        .BoxP = GetBoxPayBen(lstPayroll, "P")
                        .BoxQ = GetBoxPayBen(lstPayroll, "Q")
                        .BoxR = GetBoxPayBen(lstPayroll, "R", "R-1")
                        .BoxS = GetBoxPayBen(lstPayroll, "S")
                        .BoxT = GetBoxPayBen(lstPayroll, "T")
                        .BoxV = GetBoxPayBen(lstPayroll, "V", "V-1")
                        .BoxW = GetBoxPayBen(lstPayroll, "W")

                        ' If all the RL1 boxes for the employee are zero then do not create the RL1 at all
                        If .AllZero Then
                            ' Leaving at index 0 drops this employee entirely: no slip is added,
                            ' no counter is advanced and blnUpdateRL1Numbers stays False, so the
                            ' stored numbers are kept.
                            Exit For
                        End If
                    End If


                    ' The slip code, old/amended, can change.

                    ' Logic on whether we need new slip numbers or not
                    If .SlipCode = cnsRL1TypeOriginal Then
                        ' Originals and amendments take a new number from the settings counter; an
                        ' amendment also keeps the old number at the same position, while a
                        ' cancellation reuses the old number as is. Index i is within lst for both
                        ' A and D because GetSlipCode returns those only while i is below the old
                        ' count.
                        mobjRL1Settings.IncrementCurrentRL1Number()
                        .RL1Number = mobjRL1Settings.CurrentRL1Number
                        .RL1NumberOld = String.Empty
                    ElseIf .SlipCode = cnsRL1TypeCancelled Then
                        .RL1Number = lst(i).RL1Number
                        .RL1NumberOld = String.Empty
                    Else
                        mobjRL1Settings.IncrementCurrentRL1Number()
                        .RL1Number = mobjRL1Settings.CurrentRL1Number
                        .RL1NumberOld = lst(i).RL1Number
                    End If

                    ' XML
                    If blnXML Then
                        ' In XML runs originals and amendments draw a separate number from
                        ' CurrentRL1NumberXMLMod and then advance CurrentRL1NumberXML; a
                        ' cancellation reuses its stored number, which lstNew below records as the
                        ' XML number whenever the earlier run wrote XML.
                        If .SlipCode = cnsRL1TypeOriginal OrElse .SlipCode = cnsRL1TypeAmended Then
                            .RL1NumberXML = mobjRL1Settings.CurrentRL1NumberXMLMod
                            mobjRL1Settings.CurrentRL1NumberXML += 1
                        Else
                            .RL1NumberXML = .RL1Number
                        End If
                    Else
                        ' Paper runs leave RL1NumberXML empty, and that empty value is what the
                        ' barcode receives in its field.
                        .RL1NumberXML = String.Empty
                    End If

                    ' Set for every slip that gets past the all-zero check, so the employee's
                    ' stored list is replaced even if lstNew ends up empty.
                    blnUpdateRL1Numbers = True

                    ' Numbers kept for the next run: originals and amendments always,
                    ' cancellations only when the run itself is a cancellation. The D slips an
                    ' amended run adds for leftover old numbers are left out, so the stored list
                    ' shrinks to the current slip count; 3 old numbers and 2 slips store 2.
                    If .SlipCode = cnsRL1TypeOriginal OrElse .SlipCode = cnsRL1TypeAmended OrElse (.SlipCode = cnsRL1TypeCancelled AndAlso strSlipCode = .SlipCode) Then
                        lstNew.Add(New clsGXEmployeeRL1Numbers With {.EmployeeID = objEmployee.EmployeeID, .Index = i, .RL1Number = If(blnXML, objRL1.RL1NumberXML, objRL1.RL1Number)})
                    End If

                    ' Render 2D barcode. Box A, Box BA or Box BB have to be set before this.
                    .Generate2DBarcode()
                End With
                lstRL1.Add(objRL1)
            Next

            ' Replaces the dictionary entry that Save writes later after deleting the employee's
            ' old rows.
            If blnUpdateRL1Numbers Then
                dicEmployeeRL1Numbers(objEmployee.EmployeeID) = lstNew
            End If

        Next

        Return lstRL1

    End Function

    ' Total payroll, filtered by year, business number and program.
    Private Function GetSummaryData(lstRL1 As List(Of clsLinqRL1), lstPayroll As List(Of clsLinqPayrollBalance),
                                    intYear As Integer, blnXML As Boolean, blnIsInTestMode As Boolean) As clsLinqRL1Summary

        ' Builds the single summary row from the slip list and the payroll rows of all selected
        ' employees. It also creates mobjStatementOfDuties, which the Box 44, 45, 46 and 56
        ' helpers and RenderReport read, so those depend on this call. Returns Nothing only when
        ' there are no payroll rows.
        Dim objBusiness = mgrGXBusinessInformation.Settings()
        Dim objPayroll = mgrGXPayrollSettings.Settings()


        If lstPayroll.Count = 0 Then
            Return Nothing
        End If

        ' QPP is split per employee so each employee's contribution is capped on its own before
        ' the Box 21 to 24 sums.
        Dim dicQPP = GetQPPPerEmployee(lstPayroll, intYear)

        ' Groups remitted amounts by period; replaced on every call, so the summary report shows
        ' the latest run's periods.
        mobjStatementOfDuties = New clsGXStatementOfDutiesCollection(lstPayroll, objPayroll.RemittanceFrequency)

        Dim objSummary As New clsLinqRL1Summary
        With objSummary

            ' Year/Slip
            .Year = intYear

            ' Form/Slip Authorization
            .Authorization = GetRL1SummaryAuthorization(blnIsInTestMode)

            ' Date at top of summary
            .RL1Date = Now.ToString(glbCulture.GetLongDateFormat)

            ' Number of slips
            .NumberRL1Slips = lstRL1.Count
            ' All slips count as either paper or online, depending on whether this run writes XML.
            .NumberRL1SlipsPaper = If(blnXML, 0, lstRL1.Count)
            .NumberRL1SlipsOnLine = If(blnXML, lstRL1.Count, 0)

            ' Transmitter info 'I0000000 / AP000000
            .TransmitterNo = GetTransmitterNumber(.Year >= 2024)

            ' Employer settings
            .Name = objBusiness.CompanyName
            ' The one-line address and the three address lines leave the postal code out; it is
            ' shown separately.
            .Address = GetOneLineAddressNoPostalCode(objBusiness)
            .Address1 = GetAddress(1, objBusiness, False)
            .Address2 = GetAddress(2, objBusiness, False)
            .Address3 = GetAddress(3, objBusiness, False)
            .PostalCode = objBusiness.PostalCode

            ' Proper Business Number On File
            .QuebecEnterpriseNumber = objBusiness.QuebecEnterpriseNumber
            ' First 10 and last 4 characters of the payroll settings' account number, whose length
            ' CanGenerate checks.
            .AccountNumberFirst10 = objPayroll.QuebecAccountNumberFirst10
            .AccountNumberLast4 = objPayroll.QuebecAccountNumberLast4

            ' Quebec Account Number
            .PayrollAccountNumber = objPayroll.QuebecAccountNumber


            ' 2021 Payroll Balances EOY

            ' Amounts - Box 21 to 30 may be changed by employee.
            ' The sum of employee amounts is posted on the RL-1 Summary regardless of whether or not the employees are still in the system 
            .Box21 = GetBox21(dicQPP)
            .Box22 = GetBox22(dicQPP)
            .Box23 = GetBox23(dicQPP)
            .Box24 = GetBox24(dicQPP)
            ' Example: Box21 1,000, Box22 1,000, Box23 100 and Box24 100 give Box25 2,200.
            .Box25 = .Box21 + .Box22 + .Box23 + .Box24

            ' Employee contributions
            .Box28 = GetBoxH(lstPayroll).GetValueOrDefault()

            ' Employer contributions
            .Box29 = GetBoxHEmployer(lstPayroll)
            ' Box 30 totals employee and employer QPIP, Box 28 from the deduction amounts and Box
            ' 29 from the employer amounts of the same rows.
            .Box30 = .Box28 + .Box29

            ' A "GetBoxD() amount, not calculated in current app => ne pas compléter"

            ' Quebec income tax
            .Box35 = GetBoxE(lstPayroll).GetValueOrDefault

            ' A "GetBoxF() amount, not calculated in current app => ne pas compléter"

            ' Total of employees contribution
            .Box37 = .Box35

            ' Total Amount for Employees/ DO NOT CHANGE Box
            .Box38 = .Box25 + .Box30 + .Box37

            ' Calculates amounts on Schedule A returns
            .Box44 = GetBox44()
            .Box45 = GetBox45()
            .Box46 = GetBox46()

            ' The sum of employee amounts is posted on the RL-1 summary
            .Box47 = .Box44 + .Box45 + .Box46

            ' Difference between boxes 38 & 47
            .Box48 = .Box38 - .Box47

            ' HSF information
            .Box50_1 = GetBox50_1(lstPayroll)
            ' Box 50.3 shows the NAICS code stored in the settings, which GetRL1Settings defaults
            ' to 11.
            .Box50_3 = mobjRL1Settings.NAICSCode


            ' Employer financial contributions
            ' Box 51 Assume is the same as 50_1
            .Box51 = GetBox51(lstPayroll)
            ' Box 53 copies Box 51 unchanged.
            .Box53 = .Box51

            ' Rate 54 based on employees/contract vs 50_1
            .Box54 = GetBox54(mobjRL1Settings.NAICSCode, lstPayroll, .Year)

            ' Eligible amount
            .Box55 = utlCmn.Round(.Box53 * (.Box54 / 100))

            ' HSF contribution
            .Box56 = GetBox56()
            ' Box 55 applies the Box 54 percentage to Box 53, so 500,000 at 1.25 gives 6,250; Box
            ' 57 then subtracts the HSF already remitted in Box 56.
            .Box57 = .Box55 - .Box56

            ' Employer's personal contribution
            .Box61 = mobjRL1Settings.Section5Renumeration
            ' Box 63 is 0.06 percent of Box 61, so 100,000 gives 60, and Box 65 repeats it.
            .Box63 = .Box61 * 0.0006D
            .Box65 = .Box63

            'Total amount employer owes or amount owing REVENU QUEBEC
            .Box80 = .Box48 + .Box57 + .Box65

            ' The sign of Box 80 picks where it goes: a negative total fills Box 81, zero or
            ' positive fills Box 82, and the other box is left unset.
            If .Box80 < 0 Then
                ' amount owing by REVENU QUEBEC
                .Box81 = .Box80
            Else
                ' amount payable by employer
                .Box82 = .Box80

                ' Payment code and OCR line are produced only for a positive balance and a
                ' 16-character account number; both helpers read fixed pieces of that account
                ' number.
                If .Box82 > 0 AndAlso objPayroll.QuebecAccountNumber.Length = 16 Then
                    .PaymentCode = GetPaymentCode(.Year, objPayroll)

                    .OCR = GetOCR(.Year, objPayroll, .Box82)
                End If
            End If

            ' autoculated totals line where refund or payable should be shown. If Results in zero then is entered in Box "K" or box "L"
            .Box95 = .Box80

            ' Contact information
            .ContactName = mobjRL1Settings.ContactName
            .ContactAreaCode = mobjRL1Settings.ContactAreaCode
            .ContactTelephoneNumber = mobjRL1Settings.ContactTelephoneNumber
            .ContactExtensionNumber = mobjRL1Settings.ContactExtensionNumber

        End With

        Return objSummary

    End Function
#End Region

#Region " Print Report "

    ''' <summary>
    ''' Chooses the page-1 slip report class for the year with the same bands as the constants; page
    ''' 2 follows the same rule below.
    ''' </summary>
    Private Function GetRL1Slip_Pg1(intYear As Integer) As IRL1SlipReport
        Select Case intYear
            Case <= 2023
                Return New rptRL1Slip_Pg1_2023()
            Case 2024
                Return New rptRL1Slip_Pg1_2024()
            Case >= 2025
                Return New rptRL1Slip_Pg1_2025()
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
    End Function

    Private Function GetRL1Slip_Pg2(intYear As Integer) As IRL1SlipReport
        Select Case intYear
            Case <= 2023
                Return New rptRL1Slip_Pg2_2023()
            Case 2024
                Return New rptRL1Slip_Pg2_2024()
            Case >= 2025
                Return New rptRL1Slip_Pg2_2025()
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
    End Function

    ''' <summary>
    ''' Runs the page-1 and page-2 reports over the same slip list and merges them into page 1's
    ''' document so each slip's second page follows its first. Page 2 must produce at least as many
    ''' pages as page 1, or the merge loop indexes past its pages.
    ''' </summary>
    Private Function RenderRL1Slips(intYear As Integer, lstRL1 As List(Of clsLinqRL1)) As SectionDocument
        Dim section1 = GetRL1Slip_Pg1(intYear)

        ' data source
        section1.Report.DataSource = lstRL1

        ' force run
        section1.Report.Run()

        Dim section2 = GetRL1Slip_Pg2(intYear)
        ' data source
        section2.Report.DataSource = lstRL1

        ' force run
        section2.Report.Run()

        ' merge section reports in the main report and insert pages reversing the loop
        For i As Integer = section1.Report.Document.Pages.Count To 1 Step -1
            ' Inserting from the last position backwards keeps earlier positions valid. With 2
            ' slips, pages [1a,1b] become [1a,1b,2b] at i = 2 and then [1a,2a,1b,2b] at i = 1.
            section1.Report.Document.Pages.Insert(i, section2.Report.Document.Pages(i - 1))
        Next

        Return section1.Report.Document
    End Function

    ''' <summary>
    ''' Starts from the slip pages, or an empty document when slips are not requested, and appends
    ''' the summary pages after them. The summary report receives the statement-of-duties rows, so
    ''' GetSummaryData must have run first.
    ''' </summary>
    Private Function RenderReport(lstRL1 As List(Of clsLinqRL1), objRL1Summary As clsLinqRL1Summary, lstEmployeeIDs As List(Of String), intYear As Integer, blnSlip As Boolean, blnSummary As Boolean) As SectionDocument

        Dim objDoc = If(blnSlip, RenderRL1Slips(intYear, lstRL1), New SectionDocument())

        If blnSummary Then
            Dim objRptRL1Summary As New rptRL1Summary(mobjStatementOfDuties.Values, intYear, lstEmployeeIDs)

            ' Data Source
            objRptRL1Summary.DataSource = {objRL1Summary}

            ' force run
            objRptRL1Summary.Run()

            objDoc.Pages.AddRange(objRptRL1Summary.Document.Pages)
        End If

        Return objDoc

    End Function

    ''' <summary>
    ''' The first intLength characters of the text (all of it when shorter).
    ''' </summary>
    Private Shared Function Truncate(strValue As String, intLength As Integer) As String
        Return Left(strValue, intLength)
    End Function

    ''' <summary>
    ''' Concatenates the slip's identification, amounts, employee, employer and four optional box
    ''' slots into one string in a fixed order, each append with a length argument, and draws it as
    ''' a DataMatrix bitmap. The order and lengths form the barcode layout, so inserting, dropping
    ''' or resizing a field shifts every later field.
    ''' </summary>
    Public Shared Function Create2DBarcode(obj As clsLinqRL1) As Bitmap
        Dim sbData As New StringBuilder

        With sbData
            ' Slip identification
            .Append_X(4, obj.IdentificationCode)
            .Append_X(9, obj.Authorization)
            .Append_X(8, obj.TransmitterNumber)
            .Append_9(4, obj.Year)
            .Append_X(1, obj.SlipCode)
            .Append_9(9, obj.RL1NumberOld)
            .Append_9(9, obj.RL1NumberXML)
            .Append_9(9, obj.RL1Number)

            ' Amounts
            .Append99(7, obj.BoxA)
            .Append99(7, obj.BoxBA)
            ' A zero Box BB is passed as Nothing, so it is appended as an absent amount rather
            ' than as zero.
            .Append99(7, If(obj.BoxBB <> 0, obj.BoxBB, Nothing))
            .Append99(7, obj.BoxC)
            .Append99(7, obj.BoxD)
            .Append99(7, obj.BoxE)
            .Append99(7, obj.BoxF)
            .Append99(7, obj.BoxG)
            .Append99(7, obj.BoxH)
            .Append99(7, obj.BoxI)
            .Append99(7, obj.BoxJ)
            .Append99(7, obj.BoxK)
            .Append99(7, obj.BoxL)
            .Append99(7, obj.BoxM)
            .Append99(7, obj.BoxN)
            .Append99(7, obj.BoxO)
            .Append99(7, obj.BoxP)
            .Append99(7, obj.BoxQ)
            .Append99(7, obj.BoxR)
            .Append99(7, obj.BoxS)
            ' A one-character flag follows Box S and is P only when Box S is nonzero.
            .Append_X(1, If(obj.BoxS <> 0, "P", String.Empty))
            .Append99(7, obj.BoxT)
            .Append99(7, obj.BoxV)
            .Append99(7, obj.BoxW)
            .Append_X(2, If(obj.BoxOCode, String.Empty))

            ' Employee
            .Append_9(9, obj.EmployeeSIN.Replace(" ", ""))
            .Append_X(20, String.Empty)
            .Append_X(30, obj.EmployeeLastName)
            .Append_X(30, obj.EmployeeFirstName)
            ' Text fields longer than 30 characters are cut with Truncate before appending.
            .Append_X(30, Truncate(obj.EmployeeAddress1, 30))
            .Append_X(30, Truncate(obj.EmployeeAddress2, 30))
            .Append_X(30, Truncate(obj.EmployeeCity, 30))
            .Append_X(2, obj.EmployeeProvince)
            .Append_X(6, obj.EmployeePostalCode.Replace(" ", ""))

            ' Employer
            .Append_X(30, Truncate(obj.EmployerName, 30))
            .Append_X(30, If(obj.EmployerName.Length > 30, obj.EmployerName.Substring(30), String.Empty))
            .Append_X(30, Truncate(obj.EmployerAddress1, 30))
            .Append_X(30, Truncate(obj.EmployerAddress2, 30))
            .Append_X(30, Truncate(obj.EmployerCity, 30))
            .Append_X(2, obj.EmployerProvince)
            .Append_X(6, obj.EmployerPostalCode.Replace(" ", ""))
        End With

        ' Optional boxes
        For intBox = 1 To 4
            If obj.BoxOptional.Count >= intBox Then
                Dim objBox = obj.BoxOptional.ElementAtOrDefault(intBox - 1)
                sbData.Append_X(5, objBox.strBoxNo)
                sbData.Append99(13, objBox.decBoxValue)
            Else
                sbData.Append_X(5, String.Empty)
                sbData.Append_X(15, String.Empty)
            End If
        Next

        ' Fixed library settings: white background, the data string above and an in-memory bitmap
        ' image format.
        Dim objBarcode As New BarcodeLib.Barcode.DataMatrix With {.BackgroundColor = Color.White,
                                                                   .Data = sbData.ToString,
                                                                   .Encoding = CType(0, BarcodeLib.Barcode.DataMatrixEncoding),
                                                                   .Format = CType(19, BarcodeLib.Barcode.DataMatrixFormat),
                                                                   .ImageFormat = System.Drawing.Imaging.ImageFormat.MemoryBmp}

        Return objBarcode.drawBarcode()
    End Function

    ''' <summary>
    ''' Binds each slip report control to a clsLinqRL1 property by name with SetField, so every
    ''' year's report class gets the same bindings. Page 1 controls take the raw names and address
    ''' parts, page 2 the full name and the three display lines from GetAddress, and all three SIN
    ''' boxes bind to EmployeeSIN.
    ''' </summary>
    Public Shared Sub ReportStartHandler(lblAuthorization As Label, txtRL1Number As TextBox, txtRL1NumberOld As TextBox, txtRL1NumberXML As TextBox, txtRL1Type As TextBox,
                                         pg1EmployeeName As (txtPg1EmployeeNameFirst As TextBox, txtPg1EmployeeNameLast As TextBox),
                                         pg2EmployeeName As TextBox,
                                         pg1EmployeeAddress As (txtEmployeeAddress1 As TextBox, txtEmployeeAddress2 As TextBox, txtEmployeeCity As TextBox, txtEmployeeProvince As TextBox, txtEmployeePostalCode As TextBox),
                                         pg2EmployeeAddress As (txtEmployeeAddress1Display As TextBox, txtEmployeeAddress2Display As TextBox, txtEmployeeAddress3Display As TextBox),
                                         txtEmployerName As TextBox,
                                         pg1EmployerAddress As (txtEmployerAddress1 As TextBox, txtEmployerAddress2 As TextBox, txtEmployerCity As TextBox, txtEmployerProvince As TextBox, txtEmployerPostalCode As TextBox),
                                         pg2EmployerAddress As (txtEmployerAddress1Display As TextBox, txtEmployerAddress2Display As TextBox, txtEmployerAddress3Display As TextBox),
                                         grpSIN As (txtSIN1 As TextBox, txtSIN2 As TextBox, txtSIN3 As TextBox),
                                         txtBoxOCode As TextBox,
                                         txtBoxA As TextBox, txtBoxBA As TextBox, txtBoxBB As TextBox, txtBoxC As TextBox, txtBoxD As TextBox,
                                         txtBoxE As TextBox, txtBoxF As TextBox, txtBoxG As TextBox, txtBoxH As TextBox, txtBoxI As TextBox,
                                         txtBoxJ As TextBox, txtBoxK As TextBox, txtBoxL As TextBox, txtBoxM As TextBox, txtBoxN As TextBox, txtBoxO As TextBox,
                                         txtBoxP As TextBox, txtBoxQ As TextBox, txtBoxR As TextBox, txtBoxS As TextBox, txtBoxT As TextBox, txtBoxV As TextBox, txtBoxW As TextBox)
        lblAuthorization.SetField("Authorization")
        txtRL1Number.SetField("RL1NumberBox")
        txtRL1NumberOld.SetField("RL1NumberOldBox")
        txtRL1NumberXML.SetField("RL1NumberXMLBox")
        txtRL1Type.SetField("SlipCode")
        pg1EmployeeName.txtPg1EmployeeNameFirst.SetField("EmployeeFirstName")
        pg1EmployeeName.txtPg1EmployeeNameLast.SetField("EmployeeLastName")
        pg2EmployeeName.SetField("EmployeeFullName")

        pg1EmployeeAddress.txtEmployeeAddress1.SetField("EmployeeAddress1")
        pg1EmployeeAddress.txtEmployeeAddress2.SetField("EmployeeAddress2")
        pg1EmployeeAddress.txtEmployeeCity.SetField("EmployeeCity")
        pg1EmployeeAddress.txtEmployeeProvince.SetField("EmployeeProvince")
        pg1EmployeeAddress.txtEmployeePostalCode.SetField("EmployeePostalCode")
        pg2EmployeeAddress.txtEmployeeAddress1Display.SetField("EmployeeAddress1Display")
        pg2EmployeeAddress.txtEmployeeAddress2Display.SetField("EmployeeAddress2Display")
        pg2EmployeeAddress.txtEmployeeAddress3Display.SetField("EmployeeAddress3Display")

        txtEmployerName.SetField("EmployerName")

        pg1EmployerAddress.txtEmployerAddress1.SetField("EmployerAddress1")
        pg1EmployerAddress.txtEmployerAddress2.SetField("EmployerAddress2")
        pg1EmployerAddress.txtEmployerCity.SetField("EmployerCity")
        pg1EmployerAddress.txtEmployerProvince.SetField("EmployerProvince")
        pg1EmployerAddress.txtEmployerPostalCode.SetField("EmployerPostalCode")
        pg2EmployerAddress.txtEmployerAddress1Display.SetField("EmployerAddress1Display")
        pg2EmployerAddress.txtEmployerAddress2Display.SetField("EmployerAddress2Display")
        pg2EmployerAddress.txtEmployerAddress3Display.SetField("EmployerAddress3Display")

        ' Box A
        grpSIN.txtSIN1.SetField("EmployeeSIN")

        ' Box E
        grpSIN.txtSIN2.SetField("EmployeeSIN")

        ' This should be the slip.SIN it's also present in Box E and Agency Number
        grpSIN.txtSIN3.SetField("EmployeeSIN")

        txtBoxOCode.SetField("BoxOCode")
        txtBoxA.SetField("BoxA")
        txtBoxBA.SetField("BoxBA")
        txtBoxBB.SetField("BoxBB")
        txtBoxC.SetField("BoxC")
        txtBoxD.SetField("BoxD")
        txtBoxE.SetField("BoxE")
        txtBoxF.SetField("BoxF") ' Not Updated for 2018, 2019
        txtBoxG.SetField("BoxG")
        txtBoxH.SetField("BoxH")
        txtBoxI.SetField("BoxI")
        txtBoxJ.SetField("BoxJ")
        txtBoxK.SetField("BoxK")
        txtBoxL.SetField("BoxL")
        txtBoxM.SetField("BoxM")
        txtBoxN.SetField("BoxN")
        txtBoxO.SetField("BoxO")
        txtBoxP.SetField("BoxP")
        txtBoxQ.SetField("BoxQ")
        txtBoxR.SetField("BoxR")
        txtBoxS.SetField("BoxS")
        txtBoxT.SetField("BoxT")
        txtBoxV.SetField("BoxV")
        txtBoxW.SetField("BoxW")
    End Sub

    ''' <summary>
    ''' Copies each optional box code and amount of the slip into the next pair of report text boxes
    ''' in order, then blanks the remaining pairs. The slip must not hold more boxes than there are
    ''' pairs; GetSlipData builds groups of at most four.
    ''' </summary>
    Public Shared Sub FetchDataHandler(objRL1 As clsLinqRL1, ParamArray lstTextBoxes() As (txtOptionCodeTextBox As TextBox, txtOptionAmountTextBox As TextBox))
        Dim intOptionBoxCount = 1 ' 1-based
        For Each boxable In objRL1.BoxOptional
            With lstTextBoxes(intOptionBoxCount - 1)
                .txtOptionCodeTextBox.Value = boxable.strBoxNo
                .txtOptionAmountTextBox.Value = boxable.decBoxValue

            End With
            intOptionBoxCount += 1
        Next

        ' Blanks the pairs from the first unused one to the last; with two boxes and four pairs,
        ' the pairs at positions 2 and 3 are cleared.
        For i = objRL1.BoxOptional.Count To lstTextBoxes.Count - 1
            With lstTextBoxes(i)
                .txtOptionCodeTextBox.Value = Nothing
                .txtOptionAmountTextBox.Value = Nothing
            End With
        Next
    End Sub

    ''' <summary>
    ''' Formats one slip's detail section: chooses the stamp by slip code, shortens the
    ''' authorization label, formats the box amounts, widens the postal code gap, formats the three
    ''' SIN boxes, sets the barcode image and, for the first slip only, adds hyperlinks on five
    ''' boxes. The label, postal code and barcode controls are checked for Nothing before use.
    ''' </summary>
    Public Shared Sub DetailFormatHandler(objRL1 As clsLinqRL1,
                                         imgStamp As Picture,
                                         lblAuthorization As Label,
                                         txtBoxA As TextBox, txtBoxBA As TextBox, txtBoxBB As TextBox, txtBoxC As TextBox, txtBoxD As TextBox,
                                         txtBoxE As TextBox, txtBoxF As TextBox, txtBoxG As TextBox, txtBoxH As TextBox, txtBoxI As TextBox,
                                         txtBoxJ As TextBox, txtBoxK As TextBox, txtBoxL As TextBox, txtBoxM As TextBox, txtBoxN As TextBox, txtBoxO As TextBox,
                                         txtBoxP As TextBox, txtBoxQ As TextBox, txtBoxR As TextBox, txtBoxS As TextBox, txtBoxT As TextBox, txtBoxV As TextBox, txtBoxW As TextBox,
                                         txtBoxOthAmt1 As TextBox, txtBoxOthAmt2 As TextBox, txtBoxOthAmt3 As TextBox, txtBoxOthAmt4 As TextBox,
                                         txtEmployeePostalCode As TextBox, txtEmployerPostalCode As TextBox,
                                         txtSIN1 As TextBox, txtSIN2 As TextBox, txtSIN3 As TextBox,
                                         ByVal picBarCode As Picture)

        ' Original slips hide the stamp; amended and cancelled slips show the matching image. Any
        ' other code leaves the stamp as designed.
        Select Case objRL1.SlipCode
            Case mgrGXRL1.cnsRL1TypeOriginal
                imgStamp.Visible = False
            Case mgrGXRL1.cnsRL1TypeAmended
                imgStamp.Image = My.Resources.imgModified
            Case mgrGXRL1.cnsRL1TypeCancelled
                imgStamp.Image = My.Resources.imgCancelled
        End Select

        ' Hide the "FS" portion of the registration #
        If lblAuthorization IsNot Nothing Then
            ' Removes every FS occurrence from the label text, not only a leading one.
            lblAuthorization.Text = lblAuthorization.Text.Replace("FS", "")
        End If

        ' hide zero values
        txtBoxA.SetTextFormatted(, "   ")
        txtBoxBA.SetTextFormatted(, "   ")
        txtBoxBB.SetTextFormatted(, "   ")
        txtBoxC.SetTextFormatted(, "   ")
        txtBoxD.SetTextFormatted(, "   ")
        txtBoxE.SetTextFormatted(, "   ")
        txtBoxF.SetTextFormatted(, "   ")
        txtBoxG.SetTextFormatted(objRL1.Index = 0 And objRL1.BoxBA.GetValueOrDefault() <> 0, "   ")
        txtBoxH.SetTextFormatted(, "   ")
        txtBoxI.SetTextFormatted(objRL1.Index = 0 And objRL1.BoxH.GetValueOrDefault() <> 0, "   ")
        txtBoxJ.SetTextFormatted(, "   ")
        txtBoxK.SetTextFormatted(, "   ")
        txtBoxL.SetTextFormatted(, "   ")
        txtBoxM.SetTextFormatted(, "   ")
        txtBoxN.SetTextFormatted(, "   ")
        txtBoxO.SetTextFormatted(, "   ")
        txtBoxP.SetTextFormatted(, "   ")
        txtBoxQ.SetTextFormatted(, "   ")
        txtBoxR.SetTextFormatted(, "   ")
        txtBoxS.SetTextFormatted(, "   ")

        txtBoxT.SetTextFormatted(, "   ")
        txtBoxV.SetTextFormatted(, "   ")
        txtBoxW.SetTextFormatted(, "   ")

        ' The four optional amounts are formatted without the blank text passed for the box
        ' amounts above.
        txtBoxOthAmt1.SetTextFormatted()
        txtBoxOthAmt2.SetTextFormatted()
        txtBoxOthAmt3.SetTextFormatted()
        txtBoxOthAmt4.SetTextFormatted()

        ' dashes in postal code like should be double spaced.
        If txtEmployeePostalCode IsNot Nothing Then
            ' Each single space becomes four spaces, widening the gap between the two halves of
            ' the postal code on the form.
            txtEmployeePostalCode.Text = txtEmployeePostalCode.Text.Replace(" ", "    ")
        End If
        If txtEmployerPostalCode IsNot Nothing Then
            txtEmployerPostalCode.Text = txtEmployerPostalCode.Text.Replace(" ", "    ")
        End If

        ' SIN formatting
        SetSINFormatted(txtSIN1, 1)
        SetSINFormatted(txtSIN2, 2)
        SetSINFormatted(txtSIN3, 3)

        ' The image is set only when both the picture control and a generated barcode exist.
        If picBarCode IsNot Nothing AndAlso objRL1.Barcode2D IsNot Nothing Then
            picBarCode.Image = objRL1.Barcode2D
        End If


        ' Each hyperlink is a semicolon-separated string carrying the employee ID and year; only
        ' the first slip carries box totals, so only it gets links.
        If objRL1.Index = 0 Then
            txtBoxA.HyperLink = "19;" & objRL1.EmployeeID & ";" & objRL1.Year & ";4"
            txtBoxBA.HyperLink = "19;" & objRL1.EmployeeID & ";" & objRL1.Year & ";13"
            txtBoxC.HyperLink = "19;" & objRL1.EmployeeID & ";" & objRL1.Year & ";5"
            txtBoxE.HyperLink = "19;" & objRL1.EmployeeID & ";" & objRL1.Year & ";18"
            txtBoxH.HyperLink = "19;" & objRL1.EmployeeID & ";" & objRL1.Year & ";7"
        End If

    End Sub

#End Region

#Region " Export XML "

    ' writes summary information
    Private Sub WriteXMLRL1Summary_T(objWriter As XmlWriter, lstRL1 As List(Of clsLinqRL1), intYear As Integer)
        ' Writes the T summary element that closes Groupe01: year, slip count, employer
        ' identifiers, name and address. NbReleves counts the slips passed in, which in ExportXML
        ' are the slips of one file, not the whole run.
        Dim objBusiness = mgrGXBusinessInformation.Settings()
        Dim objPayroll = mgrGXPayrollSettings.Settings()

        objWriter.WriteStartElement(menmColsExport.T.ToString)

        objWriter.WriteElementString(menmColsExport.Annee.ToString, intYear)

        objWriter.WriteElementString(menmColsExport.NbReleves.ToString, lstRL1.Count.ToString)

        ' Employer
        objWriter.WriteStartElement(menmColsExport.Employeur.ToString)
        ' The account number is split into NoId, the first 10 characters, and NoDossier, the last
        ' 4, with a fixed TypeDossier of RS between them.
        objWriter.WriteElementString(menmColsExport.NoId.ToString, objPayroll.QuebecAccountNumberFirst10)
        objWriter.WriteElementString(menmColsExport.TypeDossier.ToString, "RS")

        objWriter.WriteElementString(menmColsExport.NoDossier.ToString, objPayroll.QuebecAccountNumberLast4)

        ' NEQ is optional and written only when the business has one.
        If objBusiness.QuebecEnterpriseNumber <> String.Empty Then
            objWriter.WriteElementString(menmColsExport.NEQ.ToString, objBusiness.QuebecEnterpriseNumber)
        End If

        ' The XmlWriter escapes special characters itself.
        Dim strCompanyNameReport = objBusiness.CompanyName

        ' Names over 30 characters continue in Nom2, which is cut at a further 30, so at most 60
        ' characters are exported; a 70-character name writes 30 and 30.
        If objBusiness.CompanyName.Length <= 30 Then
            objWriter.WriteElementString(menmColsExport.Nom1.ToString, strCompanyNameReport)
        Else
            objWriter.WriteElementString(menmColsExport.Nom1.ToString, strCompanyNameReport.Substring(0, 30))
            objWriter.WriteElementString(menmColsExport.Nom2.ToString, Left(strCompanyNameReport.Substring(30), 30))
        End If

        ' New for Employers
        objWriter.WriteStartElement(menmColsExport.Adresse.ToString)
        ' Address lines and city are omitted when empty and cut to 30 characters; Province is
        ' always written, as the stored code.
        If objBusiness.Address1 <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ligne1.ToString, Left(objBusiness.Address1, 30))
        If objBusiness.Address2 <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ligne2.ToString, Left(objBusiness.Address2, 30))
        If objBusiness.City <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ville.ToString, Left(objBusiness.City, 30))

        objWriter.WriteElementString(menmColsExport.Province.ToString, objBusiness.Province)
        ' The postal code is written with spaces removed.
        If objBusiness.PostalCode <> String.Empty Then objWriter.WriteElementString(menmColsExport.CodePostal.ToString, objBusiness.PostalCode.Replace(" ", ""))


        objWriter.WriteEndElement() ' Company Adresse
        objWriter.WriteEndElement() ' EmployerAdresse
        objWriter.WriteEndElement() ' menmColsExport.T.ToString

    End Sub


    ''' <summary>
    ''' Writes a cancellation as a D element holding only the year, the slip number and the
    ''' employee's SIN, last name and first name. Employee data is read from the employee record by
    ''' ID, not from the slip, so it reflects the current record.
    ''' </summary>
    Private Sub WriteXMLRL1SlipCancelled_D(objWriter As XmlWriter, objRL1 As clsLinqRL1)
        Dim objEmployee = mgrGXEmployees.GetByKey(objRL1.EmployeeID)

        ' B.  New structure for RL1 element Note:  Use these elements for your cancelled & adjusted xml records
        objWriter.WriteStartElement(menmColsExport.D.ToString)

        objWriter.WriteElementString(menmColsExport.Annee.ToString, objRL1.Year)
        ' For a cancelled slip RL1NumberXML holds the reused stored number set in GetSlipData.
        objWriter.WriteElementString(menmColsExport.NoReleve.ToString, objRL1.RL1NumberXML)


        objWriter.WriteStartElement(menmColsExport.Identification.ToString)

        objWriter.WriteStartElement(menmColsExport.Employe.ToString)

        objWriter.WriteElementString(menmColsExport.NAS.ToString, objEmployee.SIN)
        objWriter.WriteElementString(menmColsExport.NomFamille.ToString, objEmployee.LastName)
        objWriter.WriteElementString(menmColsExport.Prenom.ToString, objEmployee.FirstName)

        objWriter.WriteEndElement() ' EmployeeIdentification

        objWriter.WriteEndElement() ' RL1Identification

        objWriter.WriteEndElement() ' RL1

    End Sub
    ''' <summary>
    ''' Writes the same D element, with the same fields in the same order, as
    ''' WriteXMLRL1SlipCancelled_D.
    ''' </summary>
    Private Sub WriteXMLRL1SlipCancelled_D_Pre2025(objWriter As XmlWriter, objRL1 As clsLinqRL1)
        Dim objEmployee = mgrGXEmployees.GetByKey(objRL1.EmployeeID)

        ' B.  New structure for RL1 element Note:  Use these elements for your cancelled & adjusted xml records
        objWriter.WriteStartElement(menmColsExport.D.ToString)

        ' Sans sens, mais on ne change rien: le format remplissage de releve initial est sans sens.
        objWriter.WriteElementString(menmColsExport.Annee.ToString, objRL1.Year)
        objWriter.WriteElementString(menmColsExport.NoReleve.ToString, objRL1.RL1NumberXML)


        objWriter.WriteStartElement(menmColsExport.Identification.ToString)

        objWriter.WriteStartElement(menmColsExport.Employe.ToString)

        objWriter.WriteElementString(menmColsExport.NAS.ToString, objEmployee.SIN)
        objWriter.WriteElementString(menmColsExport.NomFamille.ToString, objEmployee.LastName)
        objWriter.WriteElementString(menmColsExport.Prenom.ToString, objEmployee.FirstName)

        objWriter.WriteEndElement() ' EmployeeIdentification

        objWriter.WriteEndElement() ' RL1Identification

        objWriter.WriteEndElement() ' RL1

    End Sub


    ''' <summary>
    ''' Opens Montants for every slip but fills it only for the first slip of an employee, where the
    ''' box totals live; later slips of the same employee get an empty Montants element. Each box is
    ''' written only when nonzero.
    ''' </summary>
    Private Sub WriteXMLRL1SlipAmounts_Montants(objWriter As XmlWriter, objRL1 As clsLinqRL1)
        objWriter.WriteStartElement(menmColsExport.Montants.ToString)

        If objRL1.Index = 0 Then

            If objRL1.BoxA <> 0 Then objWriter.WriteElementValue(menmColsExport.A_RevenuEmploi, objRL1.BoxA)
            If objRL1.BoxBA <> 0 Then objWriter.WriteElementValue(menmColsExport.BA_CotisationRRQ, objRL1.BoxBA)
            If objRL1.BoxBB <> 0 Then objWriter.WriteElementValue(menmColsExport.BB_CotisationRRQSuppl, objRL1.BoxBB)
            If objRL1.BoxC <> 0 Then objWriter.WriteElementValue(menmColsExport.C_CotisationAssEmploi, objRL1.BoxC)
            If objRL1.BoxD <> 0 Then objWriter.WriteElementValue(menmColsExport.D_CotisationRPA, objRL1.BoxD)
            If objRL1.BoxE <> 0 Then objWriter.WriteElementValue(menmColsExport.E_ImpotQue, objRL1.BoxE)
            If objRL1.BoxF <> 0 Then objWriter.WriteElementValue(menmColsExport.F_CotisationSyndicale, objRL1.BoxF)

            If objRL1.BoxBA <> 0 Then objWriter.WriteElementValue(menmColsExport.G_SalaireAdmisRRQ, objRL1.BoxG)

            If objRL1.BoxH <> 0 Then objWriter.WriteElementValue(menmColsExport.H_CotisationRQAP, objRL1.BoxH)
            If objRL1.BoxH <> 0 Then objWriter.WriteElementValue(menmColsExport.I_SalaireAdmisRQAP, objRL1.BoxI)

            If objRL1.BoxJ <> 0 Then objWriter.WriteElementValue(menmColsExport.J_RegimeAssMaladie, objRL1.BoxJ)

            If objRL1.BoxK <> 0 Then objWriter.WriteElementValue(menmColsExport.K_Voyage, objRL1.BoxK)
            If objRL1.BoxL <> 0 Then objWriter.WriteElementValue(menmColsExport.L_AutreAvantage, objRL1.BoxL)
            If objRL1.BoxM <> 0 Then objWriter.WriteElementValue(menmColsExport.M_Commission, objRL1.BoxM)

            If objRL1.BoxN <> 0 Then objWriter.WriteElementValue(menmColsExport.N_DonBienfaisance, objRL1.BoxN)

            ' Box O becomes a nested element holding the amount and its source code from BoxOCode,
            ' which is the default code when several codes apply.
            If objRL1.BoxO <> 0 Then
                objWriter.WriteStartElement(menmColsExport.O_AutreRevenu.ToString)
                objWriter.WriteElementValue(menmColsExport.MontantCaseO, objRL1.BoxO)
                objWriter.WriteElementString(menmColsExport.SourceCaseO.ToString, objRL1.BoxOCode)
                objWriter.WriteEndElement() ' menmColsExport.O_AutreRevenu.ToString

            End If

            If objRL1.BoxP <> 0 Then objWriter.WriteElementValue(menmColsExport.P_RegimeAssInterEntr, objRL1.BoxP)
            If objRL1.BoxQ <> 0 Then objWriter.WriteElementValue(menmColsExport.Q_SalaireDiffere, objRL1.BoxQ)

            If objRL1.BoxR <> 0 Then objWriter.WriteElementValue(menmColsExport.R_RevenuReserveOuLocal, objRL1.BoxR)


            If objRL1.BoxS <> 0 Then objWriter.WriteElementValue(menmColsExport.S_PourboireRecu, objRL1.BoxS)
            If objRL1.BoxT <> 0 Then objWriter.WriteElementValue(menmColsExport.T_PourboireAttribue, objRL1.BoxT)

            If objRL1.BoxV <> 0 Then objWriter.WriteElementValue(menmColsExport.V_NourritureLogement, objRL1.BoxV)

            If objRL1.BoxW <> 0 Then objWriter.WriteElementValue(menmColsExport.W_Vehicule, objRL1.BoxW)

        End If

        objWriter.WriteEndElement() ' menmColsExport.Montants

    End Sub


    ''' <summary>
    ''' Same content and conditions as WriteXMLRL1SlipAmounts_Montants.
    ''' </summary>
    Private Sub WriteXMLRL1SlipAmounts_Montants_Pre2025(objWriter As XmlWriter, objRL1 As clsLinqRL1)
        objWriter.WriteStartElement(menmColsExport.Montants.ToString)

        If objRL1.Index = 0 Then

            If objRL1.BoxA <> 0 Then objWriter.WriteElementValue(menmColsExport.A_RevenuEmploi, objRL1.BoxA)
            If objRL1.BoxBA <> 0 Then objWriter.WriteElementValue(menmColsExport.BA_CotisationRRQ, objRL1.BoxBA)
            If objRL1.BoxBB <> 0 Then objWriter.WriteElementValue(menmColsExport.BB_CotisationRRQSuppl, objRL1.BoxBB)
            If objRL1.BoxC <> 0 Then objWriter.WriteElementValue(menmColsExport.C_CotisationAssEmploi, objRL1.BoxC)
            If objRL1.BoxD <> 0 Then objWriter.WriteElementValue(menmColsExport.D_CotisationRPA, objRL1.BoxD)
            If objRL1.BoxE <> 0 Then objWriter.WriteElementValue(menmColsExport.E_ImpotQue, objRL1.BoxE)
            If objRL1.BoxF <> 0 Then objWriter.WriteElementValue(menmColsExport.F_CotisationSyndicale, objRL1.BoxF)

            ' Inconsistent, nonsensical and the slips are generating errors.
            If objRL1.BoxBA <> 0 Then objWriter.WriteElementValue(menmColsExport.G_SalaireAdmisRRQ, objRL1.BoxG)

            If objRL1.BoxH <> 0 Then objWriter.WriteElementValue(menmColsExport.H_CotisationRQAP, objRL1.BoxH)
            If objRL1.BoxH <> 0 Then objWriter.WriteElementValue(menmColsExport.I_SalaireAdmisRQAP, objRL1.BoxI)

            If objRL1.BoxJ <> 0 Then objWriter.WriteElementValue(menmColsExport.J_RegimeAssMaladie, objRL1.BoxJ)

            If objRL1.BoxK <> 0 Then objWriter.WriteElementValue(menmColsExport.K_Voyage, objRL1.BoxK)
            If objRL1.BoxL <> 0 Then objWriter.WriteElementValue(menmColsExport.L_AutreAvantage, objRL1.BoxL)
            If objRL1.BoxM <> 0 Then objWriter.WriteElementValue(menmColsExport.M_Commission, objRL1.BoxM)

            If objRL1.BoxN <> 0 Then objWriter.WriteElementValue(menmColsExport.N_DonBienfaisance, objRL1.BoxN)

            If objRL1.BoxO <> 0 Then
                objWriter.WriteStartElement(menmColsExport.O_AutreRevenu.ToString)
                objWriter.WriteElementValue(menmColsExport.MontantCaseO, objRL1.BoxO)
                objWriter.WriteElementString(menmColsExport.SourceCaseO.ToString, objRL1.BoxOCode)
                objWriter.WriteEndElement() ' menmColsExport.O_AutreRevenu.ToString

            End If

            If objRL1.BoxP <> 0 Then objWriter.WriteElementValue(menmColsExport.P_RegimeAssInterEntr, objRL1.BoxP)
            If objRL1.BoxQ <> 0 Then objWriter.WriteElementValue(menmColsExport.Q_SalaireDiffere, objRL1.BoxQ)

            If objRL1.BoxR <> 0 Then objWriter.WriteElementValue(menmColsExport.R_RevenuReserveOuLocal, objRL1.BoxR)


            If objRL1.BoxS <> 0 Then objWriter.WriteElementValue(menmColsExport.S_PourboireRecu, objRL1.BoxS)
            If objRL1.BoxT <> 0 Then objWriter.WriteElementValue(menmColsExport.T_PourboireAttribue, objRL1.BoxT)

            If objRL1.BoxV <> 0 Then objWriter.WriteElementValue(menmColsExport.V_NourritureLogement, objRL1.BoxV)

            If objRL1.BoxW <> 0 Then objWriter.WriteElementValue(menmColsExport.W_Vehicule, objRL1.BoxW)

        End If

        objWriter.WriteEndElement() ' menmColsExport.Montants

    End Sub

    ''' <summary>
    ''' Writes one CaseRensCompl element per optional box of the slip, code then amount, in the
    ''' order the boxes were chunked in GetSlipData; a slip without boxes writes nothing.
    ''' </summary>
    Private Sub WriteXMLRL1SlipAmounts_CaseRensCompl(objWriter As XmlWriter, objRL1 As clsLinqRL1)
        ' writes other items case (RensCompl, optional fields 201, 235, A-1, A-2 ...)
        For Each boxable In objRL1.BoxOptional
            objWriter.WriteStartElement(menmColsExport.CaseRensCompl.ToString)
            objWriter.WriteElementString(menmColsExport.CodeRensCompl.ToString, boxable.strBoxNo)
            objWriter.WriteElementValue(menmColsExport.DonneeRensCompl, boxable.decBoxValue)
            objWriter.WriteEndElement() ' menmColsExport.CaseRensCompl.ToString
        Next

    End Sub

    ''' <summary>
    ''' Writes an R element for an original slip and an A element for any other code reaching here,
    ''' which Groupe01 limits to amended slips. Content: year, slip number, employee identification
    ''' from the employee record, address, amounts, optional boxes and, for amendments only, the
    ''' previous slip number.
    ''' </summary>
    Private Sub WriteXMLRL1SlipOriginalOrAmended_RA(objWriter As XmlWriter, objRL1 As clsLinqRL1)
        Dim objEmployee = mgrGXEmployees.GetByKey(objRL1.EmployeeID)

        ' 'RL1Identification'?  Unknown as to what it does
        ' 'New structure for RL1 element Note:  Use these elements for your original & adjusted xml records'
        Select Case objRL1.SlipCode
            Case cnsRL1TypeOriginal
                objWriter.WriteStartElement(menmColsExport.R.ToString)
            Case Else
                objWriter.WriteStartElement(menmColsExport.A.ToString)
        End Select

        objWriter.WriteElementString(menmColsExport.Annee.ToString, objRL1.Year)

        ' NoReleve is the XML number drawn in GetSlipData for this run.
        objWriter.WriteElementString(menmColsExport.NoReleve.ToString, objRL1.RL1NumberXML)


        ' Employee Identification
        objWriter.WriteStartElement(menmColsExport.Identification.ToString)

        objWriter.WriteStartElement(menmColsExport.Employe.ToString)

        objWriter.WriteElementString(menmColsExport.NAS.ToString, objEmployee.SIN)

        ' Employee number and middle initial are optional; the employee number is cut to 20
        ' characters.
        If objEmployee.EmployeeNumber <> String.Empty Then objWriter.WriteElementString(menmColsExport.No.ToString, Left(objEmployee.EmployeeNumber, 20))

        objWriter.WriteElementString(menmColsExport.NomFamille.ToString, objEmployee.LastName)
        objWriter.WriteElementString(menmColsExport.Prenom.ToString, objEmployee.FirstName)

        If objEmployee.MiddleInitial <> String.Empty Then objWriter.WriteElementString(menmColsExport.Initiale.ToString, objEmployee.MiddleInitial)

        objWriter.WriteEndElement() ' EmployeeIdentification
        objWriter.WriteEndElement() ' RL1Identification

        ' Employee Adresse
        objWriter.WriteStartElement(menmColsExport.Adresse.ToString)
        If objEmployee.Address1 <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ligne1.ToString, Left(objEmployee.Address1, 30))
        If objEmployee.Address2 <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ligne2.ToString, Left(objEmployee.Address2, 30))
        ' The employee's city is cut to 28 characters, while the address lines and the employer's
        ' city use 30.
        If objEmployee.City <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ville.ToString, Left(objEmployee.City, 28))

        ' Province is written even when empty; the postal code only when present and without
        ' spaces.
        objWriter.WriteElementString(menmColsExport.Province.ToString, objEmployee.Province)
        If objEmployee.PostalCode <> String.Empty Then objWriter.WriteElementString(menmColsExport.CodePostal.ToString, objEmployee.PostalCode.Replace(" ", ""))


        objWriter.WriteEndElement() ' Employee Adresse


        ' Amounts come before the optional boxes, and NoReleveDerniereTrans, when written, comes
        ' last inside the element.
        WriteXMLRL1SlipAmounts_Montants(objWriter, objRL1)
        WriteXMLRL1SlipAmounts_CaseRensCompl(objWriter, objRL1)

        ' writes "N° du relevé de la dernière transmission"
        If objRL1.SlipCode = cnsRL1TypeAmended Then objWriter.WriteElementString(menmColsExport.NoReleveDerniereTrans.ToString, objRL1.RL1NumberOld)
        objWriter.WriteEndElement() ' menmColsExport.R.ToString or menmColsExport.A.ToString

    End Sub

    ''' <summary>
    ''' Same output as WriteXMLRL1SlipOriginalOrAmended_RA, including the call to the same amounts
    ''' writer.
    ''' </summary>
    Private Sub WriteXMLRL1SlipOriginalOrAmended_RA_Pre2025(objWriter As XmlWriter, objRL1 As clsLinqRL1)
        Dim objEmployee = mgrGXEmployees.GetByKey(objRL1.EmployeeID)

        ' 'RL1Identification'?  Unknown as to what it does
        ' 'New structure for RL1 element Note:  Use these elements for your original & adjusted xml records'
        Select Case objRL1.SlipCode
            Case cnsRL1TypeOriginal
                objWriter.WriteStartElement(menmColsExport.R.ToString)
            Case Else
                objWriter.WriteStartElement(menmColsExport.A.ToString)
        End Select

        objWriter.WriteElementString(menmColsExport.Annee.ToString, objRL1.Year)
        objWriter.WriteElementString(menmColsExport.NoReleve.ToString, objRL1.RL1NumberXML)


        ' Employee Identification
        objWriter.WriteStartElement(menmColsExport.Identification.ToString)

        objWriter.WriteStartElement(menmColsExport.Employe.ToString)

        objWriter.WriteElementString(menmColsExport.NAS.ToString, objEmployee.SIN)
        If objEmployee.EmployeeNumber <> String.Empty Then objWriter.WriteElementString(menmColsExport.No.ToString, Left(objEmployee.EmployeeNumber, 20))

        objWriter.WriteElementString(menmColsExport.NomFamille.ToString, objEmployee.LastName)
        objWriter.WriteElementString(menmColsExport.Prenom.ToString, objEmployee.FirstName)

        If objEmployee.MiddleInitial <> String.Empty Then objWriter.WriteElementString(menmColsExport.Initiale.ToString, objEmployee.MiddleInitial)

        objWriter.WriteEndElement() ' EmployeeIdentification
        objWriter.WriteEndElement() ' RL1Identification

        ' Employee Adresse
        objWriter.WriteStartElement(menmColsExport.Adresse.ToString)
        If objEmployee.Address1 <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ligne1.ToString, Left(objEmployee.Address1, 30))
        If objEmployee.Address2 <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ligne2.ToString, Left(objEmployee.Address2, 30))
        If objEmployee.City <> String.Empty Then objWriter.WriteElementString(menmColsExport.Ville.ToString, Left(objEmployee.City, 28))

        objWriter.WriteElementString(menmColsExport.Province.ToString, objEmployee.Province)
        If objEmployee.PostalCode <> String.Empty Then objWriter.WriteElementString(menmColsExport.CodePostal.ToString, objEmployee.PostalCode.Replace(" ", ""))


        objWriter.WriteEndElement() ' Employee Adresse


        WriteXMLRL1SlipAmounts_Montants(objWriter, objRL1)
        WriteXMLRL1SlipAmounts_CaseRensCompl(objWriter, objRL1)

        ' writes "N° du relevé de la dernière transmission"
        If objRL1.SlipCode = cnsRL1TypeAmended Then objWriter.WriteElementString(menmColsExport.NoReleveDerniereTrans.ToString, objRL1.RL1NumberOld)
        objWriter.WriteEndElement() ' menmColsExport.R.ToString or menmColsExport.A.ToString

    End Sub


    ' writes slip information
    Private Sub WriteXMLRL1Slips_Groupe01(objWriter As XmlWriter, lstRL1 As List(Of clsLinqRL1), intYear As Integer)
        objWriter.WriteStartElement(menmColsExport.Groupe01.ToString)

        For Each objRL1 In lstRL1
            ' Originals and amendments go to the R/A writer and every other code, in practice D,
            ' to the cancellation writer. Slips are written in list order and the T summary
            ' follows them.
            If objRL1.SlipCode = cnsRL1TypeOriginal Or objRL1.SlipCode = cnsRL1TypeAmended Then
                WriteXMLRL1SlipOriginalOrAmended_RAForYear(intYear, objWriter, objRL1)
            Else
                WriteXmlRL1SlipCancelledForYear(intYear, objWriter, objRL1)
            End If
        Next

        ' writes summary information
        WriteXMLRL1Summary_T(objWriter, lstRL1, intYear)

        objWriter.WriteEndElement() ' menmColsExport.Groupe01.ToString
    End Sub


    ''' <summary>
    ''' Writes Preparateur: the transmitter number, a generic one in test mode, the transmitter type
    ''' from the settings and the company name split over Nom1 and Nom2 at 30 characters.
    ''' </summary>
    Private Sub WriteXMLPreparateur(objWriter As XmlWriter, blnIsInTestMode As Boolean)
        Dim objBusiness = mgrGXBusinessInformation.Settings()

        objWriter.WriteStartElement(menmColsExport.Preparateur.ToString)
        If blnIsInTestMode = True Then
            objWriter.WriteElementString(menmColsExport.No.ToString, cnsTestGenericTransmitterNumber)
        Else
            ' Called without arguments, GetTransmitterNumber always returns the number with its NP
            ' prefix.
            objWriter.WriteElementString(menmColsExport.No.ToString, GetTransmitterNumber)
        End If

        objWriter.WriteElementString(menmColsExport.Type.ToString, mobjRL1Settings.TypeOfTransmitter)

        ' Same 30 plus 30 name split as in the T element.
        If objBusiness.CompanyName.Length <= 30 Then
            objWriter.WriteElementString(menmColsExport.Nom1.ToString, objBusiness.CompanyName)
        Else
            objWriter.WriteElementString(menmColsExport.Nom1.ToString, objBusiness.CompanyName.Substring(0, 30))
            objWriter.WriteElementString(menmColsExport.Nom2.ToString, Left(objBusiness.CompanyName.Substring(30), 30))
        End If

        objWriter.WriteEndElement() ' menmColsExport.Preparateur.ToString

    End Sub

    ' writes transmitter information
    ' new glbRegistrationNumber - I1000185 becomes partner ID number 

    '<P>
    '  <Annee>2018</Annee>
    '  <PreparateurTransmetteur>37870005141094</PreparateurTransmetteur>
    '  <!-- TypeEnvoi =1 - transmission originale, =2 ou 6-suppression =3 ou 4-modification -->
    '  <TypeEnvoi>1</TypeEnvoi>
    '  <NomLogiciel>MYAPP</NomLogiciel>
    '  <VersionLogiciel>v1</VersionLogiciel>
    '  <CourrielResponsable>admin@mydomain.example</CourrielResponsable>
    '  <CourrielLangue>EN</CourrielLangue>
    '  <IdPartenaireReleves>3787000514</IdPartenaireReleves>
    '  <IdProduitReleves>MyApp</IdProduitReleves>
    '  <NoCasEssai>RAD_2017_01_001</NoCasEssai>
    ' </P>
    Private Sub WriteXMLTransmitter_P(objWriter As XmlWriter, intYear As Integer, strRL1Type As String, blnIsInTestMode As Boolean)
        ' Writes the P header: year, TypeEnvoi from the run's slip code, the Preparateur block,
        ' certification, software name and version, contact email, partner and product identifiers
        ' and, in test mode, the test case number.
        objWriter.WriteStartElement(menmColsExport.P.ToString)
        objWriter.WriteElementString(menmColsExport.Annee.ToString, intYear)

        ' Amended runs send 4, cancelled runs 6 and any other code 1. The run's code is used, so
        ' every file of a run gets the same TypeEnvoi even when its group's slips carry another
        ' code.
        Select Case strRL1Type
            Case cnsRL1TypeAmended
                objWriter.WriteElementString(menmColsExport.TypeEnvoi.ToString, "4")
            Case cnsRL1TypeCancelled
                '  RAD_2018_09_009 - Preumably  Mar 13, 2019
                objWriter.WriteElementString(menmColsExport.TypeEnvoi.ToString, "6")
            Case Else
                objWriter.WriteElementString(menmColsExport.TypeEnvoi.ToString, "1")
        End Select

        ' Preparateur Info - Transmitter number, type, name 1, name 2
        WriteXMLPreparateur(objWriter, blnIsInTestMode)

        ' Test mode writes the test certification; otherwise GetXMLCertification picks the real
        ' one by year band.
        If blnIsInTestMode = True Then
            objWriter.WriteElementString(menmColsExport.NoCertification.ToString, clsRL1XMLTestConstants.cnsTestCertification)
        Else
            objWriter.WriteElementString(menmColsExport.NoCertification.ToString, GetXMLCertification(intYear))
        End If

        objWriter.WriteElementString(menmColsExport.NomLogiciel.ToString, cnsRL1SYTATORegisteredAppName)

        ' The integer is formatted with the pattern ####-##, so 202603 is written as 2026-03.
        objWriter.WriteElementString(menmColsExport.VersionLogiciel.ToString, (202603).ToString("####-##"))

        ' customer input # 3
        objWriter.WriteElementString(menmColsExport.CourrielResponsable.ToString, mobjRL1Settings.ContactEmailAddress)

        ' From SYTATO testing 
        objWriter.WriteElementString(menmColsExport.IdPartenaireReleves.ToString, cnsPartnerIdentificationNumber)

        ' Packaging product from SYTATO testing step 5 screenshot.
        objWriter.WriteElementString(menmColsExport.IdProduitReleves.ToString, cnsPartnerProductIdentifier)

        ' The test case number is written only in test mode, and only for the three known slip
        ' codes.
        If blnIsInTestMode = True Then
            Select Case strRL1Type
                Case cnsRL1TypeOriginal
                    objWriter.WriteElementString(menmColsExport.NoCasEssai.ToString, clsRL1XMLTestConstants.cnsTestCaseNumberOriginal)
                Case cnsRL1TypeAmended
                    objWriter.WriteElementString(menmColsExport.NoCasEssai.ToString, clsRL1XMLTestConstants.cnsTestCaseNumberAmended)
                Case cnsRL1TypeCancelled
                    objWriter.WriteElementString(menmColsExport.NoCasEssai.ToString, clsRL1XMLTestConstants.cnsTestCaseNumberCancelled) ' Does not pass qualification.
            End Select

        End If

        objWriter.WriteEndElement() ' menmColsExport.P.ToString

    End Sub


    ''' <summary>
    ''' Root Transmission element in the namespace given here, carrying the schema version
    ''' attribute; P is written before Groupe01.
    ''' </summary>
    Private Sub WriteXMLRoot_Transmission(objWriter As XmlWriter, lstRL1 As List(Of clsLinqRL1), intYear As Integer, strRL1Type As String, blnIsInTestMode As Boolean)
        objWriter.WriteStartElement(menmColsExport.Transmission.ToString, "http://www.mrq.gouv.qc.ca/T5")
        objWriter.WriteAttributeString(menmColsExport.VersionSchema.ToString, GetXMLVersionSchema(intYear))

        ' Add Information for Preparer
        WriteXMLTransmitter_P(objWriter, intYear, strRL1Type, blnIsInTestMode)

        ' Add RL1 Group Information
        WriteXMLRL1Slips_Groupe01(objWriter, lstRL1, intYear)

        objWriter.WriteEndElement() ' menmColsExport.Transmission

    End Sub

    ''' <summary>
    ''' Writes the slips as XML files when blnXML is set, one file per slip code in the order R, A,
    ''' then the rest. Each file name takes the next CurrentFileNumber, advanced in memory and saved
    ''' afterwards by TryGenerate. Returns True without writing when XML is not requested, False
    ''' when the folder function yields Nothing or writing fails.
    ''' </summary>
    Private Function ExportXML(lstRL1 As List(Of clsLinqRL1), intYear As Integer, strRL1Type As String, blnXML As Boolean, fncGetXMLFolderPath As Func(Of String), blnIsInTestMode As Boolean) As Boolean

        If blnXML = False Then Return True
        Dim strPath = fncGetXMLFolderPath.Invoke()
        If strPath Is Nothing Then Return False

        Try
            ' Writing runs under the culture set by SetCultureNeutral; Finally restores the normal
            ' culture even when writing fails.
            glbCulture.SetCultureNeutral()

            ' Indented output with four spaces, and line breaks inside values written as character
            ' entities.
            Dim xmlSettings = New XmlWriterSettings With {.Indent = True, .IndentChars = "    ", .NewLineHandling = NewLineHandling.Entitize}

            ' R groups sort first (0), A next (1) and every other code last (2), so an amended run
            ' can write R, A and D files in that order.
            For Each grpSlipCode In lstRL1.GroupBy(Function(x) x.SlipCode).OrderBy(Function(grp) If(grp.Key = "R", 0, If(grp.Key = "A", 1, 2)))
                ' File name: last two digits of the year, characters 3 to 8 of the transmitter
                ' number, the three-digit file number and .xml; year 2025, transmitter NP123456
                ' and file 7 give 25123456007.xml. A transmitter number shorter than 8 characters
                ' makes Substring throw, which is reported and returns False.
                Dim strFile = Path.Combine(strPath, CStr(intYear).Substring(2, 2) + mobjRL1Settings.TransmitterNumber.Substring(2, 6) + Format(mobjRL1Settings.CurrentFileNumber, "000") + ".xml")
                ' The counter advances before the file is written, so a failed write still uses up
                ' the number.
                mobjRL1Settings.CurrentFileNumber += 1

                ' Each group's slips are written as their own Transmission, whose T summary counts
                ' only that group.
                Using wrt = XmlWriter.Create(strFile, xmlSettings)
                    WriteXMLRoot_Transmission(wrt, grpSlipCode.ToList, intYear, strRL1Type, blnIsInTestMode)
                End Using
            Next

        Catch ex As Exception
            glbError.SetError(ex, -1)
            Return False
        Finally
            glbCulture.SetCultureNormal()
        End Try

        Return True

    End Function

#End Region

#Region " Support Functions "

    ''' <summary>
    ''' Same year bands as the slip constants: up to 2023, 2024, and 2025 onward.
    ''' </summary>
    Private Function GetXMLVersionSchema(intYear As Integer) As String
        Select Case intYear
            Case <= 2023
                Return clsRL1XmlConstants_2023.cnsVersionSchema
            Case 2024
                Return clsRL1XmlConstants_2024.cnsVersionSchema
            Case >= 2025
                Return clsRL1XmlConstants_2025.cnsVersionSchema
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
    End Function

    Private Function GetXMLCertification(intYear As Integer) As String
        Select Case intYear
            Case <= 2023
                Return clsRL1XmlConstants_2023.cnsRL1Certification
            Case 2024
                Return clsRL1XmlConstants_2024.cnsRL1Certification
            Case >= 2025
                Return clsRL1XmlConstants_2025.cnsRL1Certification
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
    End Function

    ''' <summary>
    ''' Chooses one of the two cancellation writers by year; both write the same element, and the
    ''' result is True in every case.
    ''' </summary>
    Private Function WriteXmlRL1SlipCancelledForYear(intYear As Integer, objWriter As XmlWriter, objRL1 As clsLinqRL1) As Boolean
        If intYear > 2024 Then
            WriteXMLRL1SlipCancelled_D_Pre2025(objWriter, objRL1)
        Else
            WriteXMLRL1SlipCancelled_D(objWriter, objRL1)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Chooses one of the two original or amended writers by year; both produce the same element.
    ''' </summary>
    Private Function WriteXMLRL1SlipOriginalOrAmended_RAForYear(intYear As Integer, objWriter As XmlWriter, objRL1 As clsLinqRL1) As Boolean
        If intYear > 2024 Then
            WriteXMLRL1SlipOriginalOrAmended_RA_Pre2025(objWriter, objRL1)
        Else
            WriteXMLRL1SlipOriginalOrAmended_RA(objWriter, objRL1)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Chooses one of the two amounts writers by year; both write the same Montants content.
    ''' </summary>
    Private Function WriteXMLRL1SlipAmounts_MontantsForYear(intYear As Integer, objWriter As XmlWriter, objRL1 As clsLinqRL1) As Boolean
        If intYear > 2024 Then
            WriteXMLRL1SlipAmounts_Montants_Pre2025(objWriter, objRL1)
        Else
            WriteXMLRL1SlipAmounts_Montants(objWriter, objRL1)
        End If

        Return True

    End Function

    ' after October 15 2017 transmitter number format changed from NP.. to AP..
    ' so we need to be able to swap between the new and old formats
    Private Function GetTransmitterNumber(Optional blnExcludePrefix As Boolean = False) As String
        ' With the prefix kept the result always starts with NP: a stored NP123456 is returned as
        ' is and a stored 123456 becomes NP123456. With blnExcludePrefix the NP is stripped or not
        ' added, giving 123456 in both cases; GetSummaryData asks for that form from 2024 on.
        Dim strValue = mobjRL1Settings.TransmitterNumber

        If strValue.StartsWith("NP") Then
            Return If(blnExcludePrefix, strValue.Substring(2), strValue)
        Else
            Return If(blnExcludePrefix, strValue, String.Format("NP{0}", strValue))
        End If

    End Function

    Private Function GetAddress(intLine As Integer, objBusiness As clsGXBusinessInformation, Optional blnIncludePostalCode As Boolean = True) As String

        Dim strAddress1 As String = objBusiness.Address1
        Dim strAddress2 As String = If(objBusiness.Address2, String.Empty)
        ' The province code becomes display text, and the postal code is appended after a space
        ' unless blnIncludePostalCode is False.
        Dim strAddress3 As String = objBusiness.City & ", " & mgrGXStatic.StText(mgrGXStatic.genmSStatic.ProvinceCode, objBusiness.Province) & If(blnIncludePostalCode, " " & objBusiness.PostalCode, String.Empty)

        If strAddress1 = String.Empty And strAddress2 = String.Empty Then
            strAddress1 = strAddress3 : strAddress3 = String.Empty
        End If

        If strAddress1 = String.Empty And strAddress2 <> String.Empty Then
            strAddress1 = strAddress2 : strAddress2 = strAddress3 : strAddress3 = String.Empty
        End If

        If strAddress1 <> String.Empty And strAddress2 = String.Empty Then
            strAddress2 = strAddress3 : strAddress3 = String.Empty
        End If

        Select Case intLine
            Case 1
                Return strAddress1
            Case 2
                Return strAddress2
        End Select

        Return strAddress3

    End Function

    Private Function GetOneLineAddressNoPostalCode(objBusiness As clsGXBusinessInformation) As String

        Dim strAddress = GetAddressNoPostalCode(1, objBusiness)

        If GetAddressNoPostalCode(2, objBusiness) <> String.Empty Then strAddress &= ", " & GetAddressNoPostalCode(2, objBusiness)
        If GetAddressNoPostalCode(3, objBusiness) <> String.Empty Then strAddress &= ", " & GetAddressNoPostalCode(3, objBusiness)

        Return strAddress

    End Function


    ''' <summary>
    ''' Same compaction as the business GetAddress, with the postal code always left out.
    ''' </summary>
    Private Function GetAddressNoPostalCode(intLine As Integer, objBusiness As clsGXBusinessInformation) As String

        Dim strAddress1 As String = objBusiness.Address1
        Dim strAddress2 As String = If(objBusiness.Address2, String.Empty)
        Dim strAddress3 As String = objBusiness.City & ", " & mgrGXStatic.StText(mgrGXStatic.genmSStatic.ProvinceCode, objBusiness.Province)

        If strAddress1 = String.Empty And strAddress2 = String.Empty Then
            strAddress1 = strAddress3 : strAddress3 = String.Empty
        End If

        If strAddress1 = String.Empty And strAddress2 <> String.Empty Then
            strAddress1 = strAddress2 : strAddress2 = strAddress3 : strAddress3 = String.Empty
        End If

        If strAddress1 <> String.Empty And strAddress2 = String.Empty Then
            strAddress2 = strAddress3 : strAddress3 = String.Empty
        End If

        Select Case intLine
            Case 1
                Return strAddress1
            Case 2
                Return strAddress2
        End Select

        Return strAddress3

    End Function

    ''' <summary>
    ''' Employee version of the three-line compaction, always with the postal code. VB string
    ''' comparison treats a Nothing Address2 as equal to String.Empty, so it counts as an empty
    ''' line.
    ''' </summary>
    Private Function GetAddress(intLine As Integer, objEmployee As clsGXEmployees) As String

        Dim strAddress1 As String = objEmployee.Address1
        Dim strAddress2 As String = objEmployee.Address2
        Dim strAddress3 As String = objEmployee.City & ", " & mgrGXStatic.StText(mgrGXStatic.genmSStatic.ProvinceCode, objEmployee.Province) & " " & objEmployee.PostalCode

        If strAddress1 = String.Empty And strAddress2 = String.Empty Then
            strAddress1 = strAddress3 : strAddress3 = String.Empty
        End If

        If strAddress1 = String.Empty And strAddress2 <> String.Empty Then
            strAddress1 = strAddress2 : strAddress2 = strAddress3 : strAddress3 = String.Empty
        End If

        If strAddress1 <> String.Empty And strAddress2 = String.Empty Then
            strAddress2 = strAddress3 : strAddress3 = String.Empty
        End If


        Select Case intLine
            Case 1
                Return strAddress1
            Case 2
                Return strAddress2
        End Select

        Return strAddress3

    End Function

    ''' <summary>
    ''' Returns just the last name when first name and middle initial are both empty, else Last,
    ''' First M; with an empty initial the result keeps a trailing space.
    ''' </summary>
    Private Function GetEmployeeNameFull(objEmployee As clsGXEmployees) As String

        If objEmployee.FirstName = String.Empty And objEmployee.MiddleInitial = String.Empty Then Return objEmployee.LastName

        Return objEmployee.LastName & ", " & objEmployee.FirstName & " " & objEmployee.MiddleInitial

    End Function

    ''' <summary>
    ''' First name plus middle initial for page 1, or an empty string when both are empty.
    ''' </summary>
    Private Function GetEmployeeNameFirst(objEmployee As clsGXEmployees) As String

        If objEmployee.FirstName = String.Empty And objEmployee.MiddleInitial = String.Empty Then Return ""

        Return objEmployee.FirstName & " " & objEmployee.MiddleInitial

    End Function

    ''' <summary>
    ''' Builds the 20-character payment code printed on the summary, split into four groups of five.
    ''' It is one year character, the literal 0G, the first 9 characters of the account's first 10,
    ''' its last 4, the literal 250 and the check digit of those 16 middle characters.
    ''' </summary>
    Private Function GetPaymentCode(intYear As Integer, objPayroll As clsGXPayrollSettings) As String

        ' Get Payment Code
        ' encrypted year 
        Dim base32CharacterList As String = "123456789ABCDEFGHJKLMNPQRSTUVWXYZ"

        ' The year picks a character from the list by (year − 2001) modulo the list's 33
        ' characters; 2025 gives 24, the character R.
        Dim encryptedYear = (intYear - 2001) Mod base32CharacterList.Length '2020 => 19 => L
        Dim character = base32CharacterList(encryptedYear)
        Dim paymentCode = Truncate(QuebecAccountNumberFirst10(objPayroll), 9) & QuebecAccountNumberLast4(objPayroll) & "250"

        Dim checkDigit = GetCheckDigit(paymentCode)

        ' GetCheckDigit returns 0 to 9, a single character, so the final string is exactly 20
        ' characters for the four Substring calls below.
        Dim paymentCodeFinal = String.Format("{0}0G{1}{2}", character, paymentCode, checkDigit) ' 0 for Employer

        Dim paymentCodePartA = paymentCodeFinal.Substring(0, 5)
        Dim paymentCodePartB = paymentCodeFinal.Substring(5, 5)
        Dim paymentCodePartC = paymentCodeFinal.Substring(10, 5)
        Dim paymentCodePartD = paymentCodeFinal.Substring(15, 5)

        Return String.Format("{0} {1} {2} {3}", paymentCodePartA, paymentCodePartB, paymentCodePartC, paymentCodePartD)

    End Function

    ''' <summary>
    ''' Builds the OCR line for a positive balance due: the check digit is computed over an unspaced
    ''' string of the account parts, the year, the amount and fixed digits, and the spaced display
    ''' string repeats those parts with the check digit at the end.
    ''' </summary>
    Private Function GetOCR(intYear As Integer, objPayroll As clsGXPayrollSettings, decBalanceDue As Decimal) As String

        Dim strQuebecAccountNumberFirst10 = QuebecAccountNumberFirst10(objPayroll)
        Dim strQuebecAccountNumberLast4 = QuebecAccountNumberLast4(objPayroll)

        ' The amount becomes 13 digits of cents: 1234.56 formats as 00000001234.56 and, without
        ' the period, 0000000123456. Amounts of 100 billion or more produce more digits.
        Dim strAmount = decBalanceDue.ToString("00000000000.00", glbCulture.AppNeutral).Replace(".", "") ' inverted  00000, not counting period.

        Dim strOtherInfo = String.Format("0{0}11{1}{2}0007{3}{4}250", strQuebecAccountNumberFirst10, strQuebecAccountNumberLast4, intYear, strAmount, strQuebecAccountNumberFirst10)
        Dim intCheckDigit = GetCheckDigit(strOtherInfo)

        ' Slip Information
        Return String.Format("010 {0} 11{1} {2}0007 {3} {4} 250 {5}", strQuebecAccountNumberFirst10, strQuebecAccountNumberLast4, intYear,
                             strAmount, strQuebecAccountNumberFirst10, intCheckDigit)


    End Function

    ''' <summary>
    ''' Weighted modulo-11 check digit: characters are read from the right with weights 2 to 7
    ''' repeating and summed, and the remainder by 11 maps 0 to 1, 1 to 0 and any other r to 11 − r.
    ''' Example 12: 2×2 + 1×3 = 7, remainder 7, digit 4. Non-digit characters count as 0 through
    ''' Val.
    ''' </summary>
    Private Function GetCheckDigit(strValue As String) As Integer

        Dim intWeight() As Integer = {2, 3, 4, 5, 6, 7}
        Dim intModulus As Integer = 11

        Dim intSum As Integer = 0
        Dim intIndex As Integer = 0

        For i = strValue.Length - 1 To 0 Step -1
            intSum += Val(strValue.Chars(i)) * intWeight(intIndex)
            intIndex = (intIndex + 1) Mod intWeight.Length
        Next

        Dim intRemainder = intSum Mod intModulus

        Select Case intRemainder
            Case 1
                Return 0
            Case 0
                Return 1
            Case Else
                Return intModulus - intRemainder
        End Select

    End Function

#End Region

#Region " SUMMARY DATA METHODS "

    ''' <summary>
    ''' Box A for one employee's rows: pay and V rows plus taxable benefits, skipping those mapped
    ''' to Q or R-1, minus deductions mapped to A-3. Returns Nothing when no row contributes.
    ''' Example: pay 50,000, taxable benefit 1,000 and an A-3 deduction of 2,000 give 49,000.
    ''' </summary>
    Public Function GetBoxA(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As Decimal?

        Dim decTotal As Decimal?

        Dim aryCaseNumbersNotReportedOnSummary As New HashSet(Of String) From {"Q", "R-1"}

        For Each objPayrollBalance In lstPayrollBalances
            Select Case objPayrollBalance.Type
                Case "P", "V"
                    If aryCaseNumbersNotReportedOnSummary.Contains(objPayrollBalance.PayTypeRL1Box) Then Continue For
                    decTotal = If(decTotal, 0) + objPayrollBalance.Amount
                Case "B"
                    If objPayrollBalance.IsTaxable = False Then Continue For
                    If aryCaseNumbersNotReportedOnSummary.Contains(objPayrollBalance.BenefitRL1Box) Then Continue For
                    decTotal = If(decTotal, 0) + objPayrollBalance.Amount
                Case "D"
                    If objPayrollBalance.DeductionRL1Box = "A-3" Then
                        decTotal = If(decTotal, 0) - objPayrollBalance.Amount
                    End If
            End Select
        Next

        Return decTotal

    End Function


    ''' <summary>
    ''' Groups remitted payroll amounts into periods for the statement of duties on the summary
    ''' report; Values returns them in period order because the SortedList keys are yyyy-MM strings.
    ''' </summary>
    Private Class clsGXStatementOfDutiesCollection

        Private msrtList As SortedList(Of String, clsGXStatementOfDuties)

        Public Sub New(lstPayrollBalances As List(Of clsLinqPayrollBalance), intRemittanceFrequency As Integer)

            ' Rows are kept when HSF was remitted on them, or when they are deductions tied to a
            ' remittance, since And binds tighter than Or. With intRemittanceFrequency 4 the key
            ' is the month of the stop date of the quarterly period containing the cheque date,
            ' otherwise the cheque date's own month, so a cheque dated in February 2025 falls
            ' under 2025-02.
            msrtList = New SortedList(Of String, clsGXStatementOfDuties)(
                lstPayrollBalances.Where(Function(pb) pb.HSFRemitted Or pb.Type = "D" And pb.PayrollRemittanceID <> String.Empty).
                                   GroupBy(Of String)(Function(pb) If(intRemittanceFrequency = 4, mgrGXPayrollRemit.GetRemitPeriodForDate(pb.ChequeDate, mgrGXStatic.genmRemittanceCRA.Quarterly).StopDate.ToString("yyyy-MM"), pb.ChequeDate.ToString("yyyy-MM"))).
                                   Select(Function(grp)
                                              ' QPP, QPIP and income tax add employee and employer
                                              ' amounts of rows with deduction types D, G, and Q
                                              ' or B, the same types GetQPPPerEmployee, GetBoxH
                                              ' and GetBoxE read.
                                              Dim decQPP = grp.Sum(Function(obj) If(obj.DeductionType = "D", obj.Amount + obj.EmployerAmount, 0))
                                              Dim decQPIP = grp.Sum(Function(obj) If(obj.DeductionType = "G", obj.Amount + obj.EmployerAmount, 0))
                                              Dim decTaxes = grp.Sum(Function(obj) If(obj.DeductionType = "Q" Or obj.DeductionType = "B", obj.Amount + obj.EmployerAmount, 0))
                                              ' HSF is summed over one row per PayChequeID, the
                                              ' first, so each cheque's HSFAmount counts once
                                              ' however many rows the cheque has.
                                              Dim decHSF = grp.GroupBy(Function(obj) obj.PayChequeID).
                                                               Select(Function(grp_pc) grp_pc.First).
                                                               Sum(Function(pc) If(pc.HSFRemitted, pc.HSFAmount, 0))

                                              Return New clsGXStatementOfDuties With {.Period = grp.Key,
                                                                                      .QPP = decQPP,
                                                                                      .QPIP = decQPIP,
                                                                                      .IncomeTax = decTaxes,
                                                                                      .HSF = decHSF,
                                                                                      .Total = decQPP + decQPIP + decTaxes + decHSF}
                                          End Function).
                                    ToDictionary(Function(sod) sod.Period))


        End Sub

        Public Function Values() As List(Of clsGXStatementOfDuties)

            Return msrtList.Values.ToList

        End Function

    End Class

    ''' <summary>
    ''' One period row of the statement of duties; Total is the sum of the four amounts.
    ''' </summary>
    Public Class clsGXStatementOfDuties

        Public Property Period As String

        Public Property QPP As Decimal
        Public Property QPIP As Decimal
        Public Property IncomeTax As Decimal
        Public Property HSF As Decimal

        Public Property Total As Decimal

    End Class

    ''' <summary>
    ''' Set by GetSummaryData and read by GetBox44, GetBox45, GetBox46, GetBox56 and RenderReport;
    ''' it is Nothing until GetSummaryData first runs.
    ''' </summary>
    Private mobjStatementOfDuties As clsGXStatementOfDutiesCollection

    ''' <summary>
    ''' Sums each employee's QPP deduction rows and splits them into base and additional parts. Up
    ''' to 2023 the whole contribution is Box BA and Box BB is zero; from 2024 Box BA is capped at
    ''' the year's maximum and the excess goes to Box BB, and the employer amount is split the same
    ''' way into Box 22 and Box 24. With a maximum of 4,000, 5,000 gives BA 4,000 and BB 1,000.
    ''' </summary>
    Private Function GetQPPPerEmployee(lstPayrollBalances As List(Of clsLinqPayrollBalance), intYear As Integer) As Dictionary(Of String, clsLinqRL1QPP)
        Dim intThisYear = intYear
        Dim decMax = mgrCRA.GetQPPContribMax(intThisYear)

        Return lstPayrollBalances.Where(Function(obj) obj.Type = "D" AndAlso obj.DeductionType = "D").
                                  GroupBy(Function(obj) obj.EmployeeID).
               ToDictionary(Function(grp) grp.Key,
                            Function(grp)
                                Dim objQPP As New clsLinqRL1QPP
                                objQPP.EmployeeID = grp.Key
                                objQPP.TotalAmount = grp.Sum(Function(obj) obj.Amount)
                                objQPP.TotalEmployerAmount = grp.Sum(Function(obj) obj.EmployerAmount)

                                Select Case intThisYear
                                    Case Is <= 2023
                                        objQPP.BoxBA = objQPP.TotalAmount
                                    Case Else
                                        objQPP.BoxBA = Math.Min(objQPP.TotalAmount, decMax)
                                End Select

                                objQPP.BoxBB = objQPP.TotalAmount - objQPP.BoxBA

                                objQPP.Box21 = objQPP.BoxBA
                                Select Case intThisYear
                                    Case Is <= 2023
                                        objQPP.Box22 = objQPP.TotalEmployerAmount
                                    Case Else
                                        objQPP.Box22 = Math.Min(objQPP.TotalEmployerAmount, decMax)
                                End Select

                                objQPP.Box23 = objQPP.BoxBB
                                objQPP.Box24 = objQPP.TotalEmployerAmount - objQPP.Box22
                                Return objQPP
                            End Function)
    End Function

    ''' <summary>
    ''' The Box BA, BB and 21 to 24 helpers sum the per-employee values; on one employee's
    ''' dictionary they return that employee's value, on an empty one zero.
    ''' </summary>
    Private Function GetBoxBA(dicQPP As Dictionary(Of String, clsLinqRL1QPP)) As Decimal
        Return dicQPP.Sum(Function(x) x.Value.BoxBA)
    End Function

    Private Function GetBox21(dicQPP As Dictionary(Of String, clsLinqRL1QPP)) As Decimal
        Return dicQPP.Sum(Function(x) x.Value.Box21)
    End Function

    Private Function GetBox22(dicQPP As Dictionary(Of String, clsLinqRL1QPP)) As Decimal
        Return dicQPP.Sum(Function(x) x.Value.Box22)
    End Function

    Private Function GetBoxBB(dicQPP As Dictionary(Of String, clsLinqRL1QPP)) As Decimal
        Return dicQPP.Sum(Function(x) x.Value.BoxBB)
    End Function

    Private Function GetBox23(dicQPP As Dictionary(Of String, clsLinqRL1QPP)) As Decimal
        Return dicQPP.Sum(Function(x) x.Value.Box23)
    End Function

    Private Function GetBox24(dicQPP As Dictionary(Of String, clsLinqRL1QPP)) As Decimal
        Return dicQPP.Sum(Function(x) x.Value.Box24)
    End Function

    ''' <summary>
    ''' Box C sums deduction rows of type E; Nothing when the employee has none.
    ''' </summary>
    Private Function GetBoxC(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As Decimal?

        Dim decTotal As Decimal?

        For Each objPayrollBalance In lstPayrollBalances
            If objPayrollBalance.Type = "D" AndAlso
               objPayrollBalance.DeductionType = "E" Then
                decTotal = If(decTotal, 0) + objPayrollBalance.Amount
            End If
        Next

        Return decTotal

    End Function


    ''' <summary>
    ''' Box E sums deduction types Q and B; the summary copies it into Box 35.
    ''' </summary>
    Private Function GetBoxE(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As Decimal?

        Dim decTotal As Decimal?

        For Each objPayrollBalance In lstPayrollBalances

            If objPayrollBalance.Type = "D" Then

                If objPayrollBalance.DeductionType = "Q" Or
                        objPayrollBalance.DeductionType = "B" Then

                    decTotal = If(decTotal, 0) + objPayrollBalance.Amount
                End If

            End If
        Next

        Return decTotal

    End Function

    ' Employee Contribution
    Public Function GetBoxG(intYear As Integer, lstPayrollBalances As List(Of clsLinqPayrollBalance), objManualAdjustments As clsGXEmployeeManualAdjustmentsRL1) As Decimal

        ' Box G: a positive manual amount wins. Otherwise only pay cheques with a nonzero QPP
        ' deduction count, their earnings are summed like Box A but skipping Q, G-1 and V-1, and
        ' the total is capped by the QC CPP earnings maximum before 2024 and the CPP2 one after.
        ' Returns zero when no cheque had a QPP deduction.
        Dim arlChequeID As New ArrayList
        Dim aryCaseNumbersNotReportedOnSummary As New HashSet(Of String) From {"Q", "G-1", "V-1"}

        ' Returns balance as dictated by manual adjustments.
        If objManualAdjustments IsNot Nothing AndAlso objManualAdjustments.BoxG > 0 Then Return objManualAdjustments.BoxG

        For Each objPayrollBalance In lstPayrollBalances
            If objPayrollBalance.Type = "D" And objPayrollBalance.Amount <> 0 Then
                If objPayrollBalance.DeductionType = "D" Then
                    If arlChequeID.Contains(objPayrollBalance.PayChequeID) = False Then
                        arlChequeID.Add(objPayrollBalance.PayChequeID)
                    End If
                End If
            End If
        Next

        If arlChequeID.Count = 0 Then
            Return Nothing
        End If

        Dim decTotal As Decimal

        ' Rows of cheques without a QPP deduction are skipped, so earnings paid while no QPP was
        ' withheld stay out of Box G.
        For Each objPayrollBalance In lstPayrollBalances
            If arlChequeID.Contains(objPayrollBalance.PayChequeID) = False Then
                Continue For
            End If

            Select Case objPayrollBalance.Type
                Case "P", "V"
                    If aryCaseNumbersNotReportedOnSummary.Contains(objPayrollBalance.PayTypeRL1Box) Then Continue For
                    decTotal += objPayrollBalance.Amount
                Case "B"
                    If objPayrollBalance.IsTaxable = False Then Continue For
                    If aryCaseNumbersNotReportedOnSummary.Contains(objPayrollBalance.BenefitRL1Box) Then Continue For
                    decTotal += objPayrollBalance.Amount
                Case "D"
                    If objPayrollBalance.DeductionRL1Box = "A-3" Then
                        decTotal -= objPayrollBalance.Amount
                    End If
            End Select
        Next

        Return Math.Min(decTotal, If(intYear < 2024, mgrCRA.GetCPPEarningsMax("QC", intYear), mgrCRA.GetCPP2EarningsMax("QC", intYear)))

    End Function

    ''' <summary>
    ''' Box H sums employee QPIP deductions, type G; Nothing when none, which the summary turns into
    ''' zero for Box 28.
    ''' </summary>
    Private Function GetBoxH(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As Decimal?

        Dim decTotal As Decimal?

        For Each objPayrollBalance In lstPayrollBalances

            If objPayrollBalance.Type = "D" Then

                If objPayrollBalance.DeductionType = "G" Then

                    decTotal = If(decTotal, 0) + objPayrollBalance.Amount
                End If

            End If
        Next

        Return decTotal

    End Function

    ''' <summary>
    ''' Employer share of the same QPIP rows, used for Box 29.
    ''' </summary>
    Private Function GetBoxHEmployer(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As Decimal

        Dim decTotal As Decimal

        For Each objPayrollBalance In lstPayrollBalances

            If objPayrollBalance.Type = "D" Then

                If objPayrollBalance.DeductionType = "G" Then

                    decTotal += objPayrollBalance.EmployerAmount
                End If

            End If
        Next

        Return decTotal

    End Function

    Public Function GetBoxI(intYear As Integer, lstPayrollBalances As List(Of clsLinqPayrollBalance), objManualAdjustments As clsGXEmployeeManualAdjustmentsRL1) As Decimal

        Dim arlChequeID As New ArrayList
        Dim aryCaseNumbersNotReportedOnSummary As New HashSet(Of String) From {"Q", "G-1", "V-1"}

        ' Returns balance as dictated by manual adjustments.
        If objManualAdjustments IsNot Nothing AndAlso objManualAdjustments.BoxI > 0 Then Return objManualAdjustments.BoxI

        For Each objPayrollBalance In lstPayrollBalances
            If objPayrollBalance.Type = "D" And objPayrollBalance.Amount <> 0 Then
                If objPayrollBalance.DeductionType = "G" Then
                    If arlChequeID.Contains(objPayrollBalance.PayChequeID) = False Then
                        arlChequeID.Add(objPayrollBalance.PayChequeID)
                    End If
                End If
            End If
        Next

        If arlChequeID.Count = 0 Then
            Return Nothing
        End If

        Dim decTotal As Decimal

        For Each objPayrollBalance In lstPayrollBalances
            If arlChequeID.Contains(objPayrollBalance.PayChequeID) = False Then
                Continue For
            End If

            Select Case objPayrollBalance.Type
                Case "P", "V"
                    If aryCaseNumbersNotReportedOnSummary.Contains(objPayrollBalance.PayTypeRL1Box) Then Continue For
                    decTotal += objPayrollBalance.Amount
                Case "B"
                    If objPayrollBalance.IsTaxable = False Then Continue For
                    If aryCaseNumbersNotReportedOnSummary.Contains(objPayrollBalance.BenefitRL1Box) Then Continue For
                    decTotal += objPayrollBalance.Amount
                Case "D"
                    If objPayrollBalance.DeductionRL1Box = "A-3" Then
                        decTotal -= objPayrollBalance.Amount
                    End If
            End Select
        Next

        Return Math.Min(decTotal, mgrCRA.GetPPIPEarningsMax("QC", intYear))


    End Function

    ''' <summary>
    ''' Works out Box O's source code for one employee. When Box O is zero or no row has a code the
    ''' code is empty; a single distinct code is returned as is; several codes return RZ plus one
    ''' optional box per code named RZ-code with that code's total, so codes C1 at 300 and C2 at 200
    ''' give RZ-C1 300 and RZ-C2 200.
    ''' </summary>
    Private Function GetBoxOCode(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As (strCode As String, objManualBoxes As clsOptionalBoxes)

        ' First 2 lines of code specifically to not duplicate data that belongs in other boxes
        If GetBoxPayBen(lstPayrollBalances, "O").GetValueOrDefault = 0 Then
            Return (String.Empty, Nothing)
        End If

        ' Only pay rows are grouped here, though the Box O total checked above also includes
        ' benefits mapped to O.
        Dim dic = lstPayrollBalances.Where(Function(x) x.Type = "P").
                                     Where(Function(x) x.PayTypeRL1Box = "O").
                                     Where(Function(x) Not String.IsNullOrWhiteSpace(x.PayTypeRL1BoxOCode)).
                                     GroupBy(Function(x) x.PayTypeRL1BoxOCode).ToDictionary(Function(grp) grp.Key, Function(grp) grp.Sum(Function(x) x.Amount))

        If dic.Count = 0 Then
            Return (String.Empty, Nothing)
        ElseIf dic.Count = 1 Then
            Return (dic.First.Key, Nothing)
        End If

        Const strDefault = "RZ"
        Dim objManualBoxes = New clsOptionalBoxes(dic.Select(Function(x) ($"{strDefault}-{x.Key}", x.Value)))
        Return (strDefault, objManualBoxes)

    End Function


    ''' <summary>
    ''' Sums pay rows by their pay-type box and benefit rows by their benefit box for any of the
    ''' given codes, with no taxable filter. Returns Nothing when no row matches, so callers can
    ''' tell no matching row from a zero total.
    ''' </summary>
    Private Function GetBoxPayBen(lstPayrollBalances As List(Of clsLinqPayrollBalance), ParamArray boxNumbers As String()) As Decimal?

        Dim decTotal As Decimal?

        For Each objDetail In lstPayrollBalances
            If objDetail.Type = "P" AndAlso boxNumbers.Contains(objDetail.PayTypeRL1Box) Then
                decTotal = If(decTotal, 0) + objDetail.Amount
            End If
        Next

        For Each objDetail In lstPayrollBalances
            If objDetail.Type = "B" AndAlso boxNumbers.Contains(objDetail.BenefitRL1Box) Then
                decTotal = If(decTotal, 0) + objDetail.Amount
            End If
        Next

        Return decTotal

    End Function

    ''' <summary>
    ''' Same for deduction rows by their deduction box; Box D passes D and its three sub-codes.
    ''' </summary>
    Private Function GetBoxDeductions(lstPayrollBalances As List(Of clsLinqPayrollBalance), ParamArray boxNumbers As String()) As Decimal?

        Dim decTotal As Decimal?

        For Each objDetail In lstPayrollBalances
            If objDetail.Type = "D" AndAlso boxNumbers.Contains(objDetail.DeductionRL1Box) Then
                decTotal = If(decTotal, 0) + objDetail.Amount
            End If
        Next

        Return decTotal

    End Function

    ''' <summary>
    ''' Boxes 44, 45, 46 and 56 total the statement-of-duties periods, so they reflect remitted
    ''' amounts, not the slip boxes; they throw if GetSummaryData has not created the collection.
    ''' </summary>
    Private Function GetBox44() As Decimal

        Return mobjStatementOfDuties.Values.Sum(Function(x) x.QPP)

    End Function

    Private Function GetBox45() As Decimal

        Return mobjStatementOfDuties.Values.Sum(Function(x) x.QPIP)

    End Function

    Private Function GetBox46() As Decimal

        Return mobjStatementOfDuties.Values.Sum(Function(x) x.IncomeTax)

    End Function

    ''' <summary>
    ''' Box 50.1 is total payroll: every pay, benefit and V row counts regardless of HSF flags, and
    ''' GetBox54 looks up its rate from this total.
    ''' </summary>
    Private Function GetBox50_1(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As Decimal

        Dim datLastPaidDate As Date

        Dim decTotal As Decimal

        For Each objPayrollBalance In lstPayrollBalances
            If objPayrollBalance.Type = "P" Then
                decTotal += objPayrollBalance.Amount

            ElseIf objPayrollBalance.Type = "B" Then
                decTotal += objPayrollBalance.Amount

            ElseIf objPayrollBalance.Type = "V" Then
                decTotal += objPayrollBalance.Amount

            End If
        Next

        Return decTotal

    End Function

    ''' <summary>
    ''' Box 51 narrows Box 50.1 to pay types and benefits flagged for HSF, plus every V row.
    ''' </summary>
    Private Function GetBox51(lstPayrollBalances As List(Of clsLinqPayrollBalance)) As Decimal

        Dim datLastPaidDate As Date

        Dim decTotal As Decimal

        For Each objPayrollBalance In lstPayrollBalances
            If objPayrollBalance.Type = "P" AndAlso objPayrollBalance.HSFPayTypes Then
                decTotal += objPayrollBalance.Amount

            ElseIf objPayrollBalance.Type = "B" AndAlso objPayrollBalance.HSFBenefits Then
                decTotal += objPayrollBalance.Amount

            ElseIf objPayrollBalance.Type = "V" Then
                decTotal += objPayrollBalance.Amount

            End If
        Next

        Return decTotal

    End Function

    ''' <summary>
    ''' Returns zero for any NAICS code other than 11 or empty; otherwise the HSF rate for the total
    ''' payroll and year as a percentage, so a rate of 0.0125 gives 1.25.
    ''' </summary>
    Private Function GetBox54(NAICSCode As String, lstPayrollBalances As List(Of clsLinqPayrollBalance), intYear As Integer) As Decimal

        If NAICSCode <> "11" And NAICSCode <> "" Then Return Nothing

        Return mgrCRA.GetHSFRate(GetBox50_1(lstPayrollBalances), intYear) * 100

    End Function

    Private Function GetBox56() As Decimal

        Return mobjStatementOfDuties.Values.Sum(Function(x) x.HSF)

    End Function

#End Region

End Class
