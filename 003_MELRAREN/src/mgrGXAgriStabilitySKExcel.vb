Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

''' <summary>
''' Writes the AgriStability supplementary figures of a fiscal year to an Excel workbook for
''' Saskatchewan, from the template in the AgriStability support folder: the farm and year, then one
''' sheet each for crops, livestock and purchased inputs and, for the cash method, receivables and
''' payables. Each commodity sheet has its columns in the order of its report enum.
''' </summary>
Friend Class mgrGXAgriStabilitySKExcel

#Region " Constants "

    Friend Const mcstrTemplateFileName As String = "AgriStabilitySK.xls"

    Friend Const mcstrSheetInformation As String = "Information"
    Friend Const mcstrSheetCrops As String = "Crops"
    Friend Const mcstrSheetLivestock As String = "Livestock"
    Friend Const mcstrSheetInputs As String = "Inputs"
    Friend Const mcstrSheetReceivables As String = "Receivables"
    Friend Const mcstrSheetPayables As String = "Payables"

    ''' <summary>
    ''' Rows of the information sheet; the value goes in its second column.
    ''' </summary>
    Friend Enum menmInformationRows
        BusinessName = 0
        Province = 1
        ProgramYear = 2
        FiscalYearBegin = 3
        FiscalYearEnd = 4
        AccountingMethod = 5
    End Enum

    ''' <summary>
    ''' Columns of the receivables and payables sheets.
    ''' </summary>
    Friend Enum menmRecPayCols
        Code = 0
        Description = 1
        Vendor = 2
        EndingQuantity = 3
        QuantityLabel = 4
        Starting = 5
        Ending = 6
        ChangeValue = 7
    End Enum

    ''' <summary>
    ''' Row 0 of each data sheet holds the template's headings.
    ''' </summary>
    Private Const mcintFirstDataRow As Integer = 1

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' The workbook offered by default: in My Documents, named after the open data file.
    ''' </summary>
    Public Shared Function GetExportFileName() As String
        ' GetFileNameWithoutExtension drops the folder and the extension of the open data file, so
        ' a data file "Home.dat" gives "Home AgriStability.xls" in My Documents.
        Dim strName As String = IO.Path.GetFileNameWithoutExtension(glbConnections.Connection.FileName)
        Return IO.Path.Combine(utlLocal.GetMyDocuments(), strName & " AgriStability.xls")
    End Function

    ''' <summary>
    ''' Fills a copy of the template and writes it to strFileName, replacing any file there.
    ''' Receivables and payables are written only for the cash method, which needs them to reach
    ''' the accrual figures. On failure the error is left in glbError and False is returned.
    ''' </summary>
    Public Shared Function Populate(ByVal strFileName As String, ByVal objFiscalYear As clsGXFiscalYears, ByVal blnCash As Boolean,
                                    ByVal lstLive As List(Of clsGXAgristabilityReportLive), ByVal lstCrop As List(Of clsGXAgristabilityReportCrop),
                                    ByVal lstInput As List(Of clsGXAgristabilityReportInput),
                                    ByVal lstRec As List(Of clsGXAgristabilityReportRecPay), ByVal lstPay As List(Of clsGXAgristabilityReportRecPay)) As Boolean
        ' Every step shares one Try, so a missing template, a missing sheet or an output file that
        ' cannot be opened all end the same way: the exception is put in glbError and False is
        ' returned.
        Try
            Dim wbk As HSSFWorkbook
            ' The template is read fully into memory and its stream is closed here. The template
            ' file is only ever opened for reading, so each export starts from the unchanged
            ' template.
            Using fs As New IO.FileStream(GetTemplateFileName(), IO.FileMode.Open, IO.FileAccess.Read)
                wbk = New HSSFWorkbook(fs)
            End Using

            ' The information sheet does not depend on the lists. A list that is Nothing leaves
            ' its sheet as the template has it.
            PopulateInformation(GetSheet(wbk, mcstrSheetInformation), objFiscalYear, blnCash)
            PopulateCrops(GetSheet(wbk, mcstrSheetCrops), lstCrop)
            PopulateLivestock(GetSheet(wbk, mcstrSheetLivestock), lstLive)
            PopulateInputs(GetSheet(wbk, mcstrSheetInputs), lstInput)
            ' For the accrual method, lstRec and lstPay are ignored, and both sheets stay as in
            ' the template.
            If blnCash Then
                PopulateRecPay(GetSheet(wbk, mcstrSheetReceivables), lstRec)
                PopulateRecPay(GetSheet(wbk, mcstrSheetPayables), lstPay)
            End If

            ' The target is opened only after every sheet has been filled. FileMode.Create either
            ' makes a new file or truncates an existing one before the workbook is written.
            Using fs As New IO.FileStream(strFileName, IO.FileMode.Create, IO.FileAccess.Write)
                wbk.Write(fs)
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

#End Region

#Region " Sheets "

    Private Shared Function GetTemplateFileName() As String
        Return IO.Path.Combine(utlLocal.GetAgriStabilityTemplatePath(), mcstrTemplateFileName)
    End Function

    Private Shared Function GetSheet(ByVal wbk As HSSFWorkbook, ByVal strName As String) As ISheet
        ' NPOI returns Nothing for an unknown sheet name. The exception names the sheet, so the
        ' message Populate leaves in glbError shows which template sheet is missing.
        Dim sht As ISheet = wbk.GetSheet(strName)
        If sht Is Nothing Then Throw New InvalidOperationException("The AgriStability template has no sheet " & strName & ".")
        Return sht
    End Function

    Private Shared Sub PopulateInformation(ByVal sht As ISheet, ByVal objFiscalYear As clsGXFiscalYears, ByVal blnCash As Boolean)
        Dim objBusINFO As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
        Dim strName As String = objBusINFO.CompanyName
        ' VB's = treats Nothing as equal to String.Empty, so a CompanyName of Nothing also falls
        ' back to the person's name. Trim removes the joining space when only one of the two names
        ' is set. If both are empty, an empty text cell is still written.
        If strName = String.Empty Then strName = Trim(objBusINFO.FirstName & " " & objBusINFO.LastName)

        SetCell(sht, menmInformationRows.BusinessName, 1, strName)
        SetCell(sht, menmInformationRows.Province, 1, objBusINFO.Province)
        ' The program year is the year the fiscal year ends in.
        SetCell(sht, menmInformationRows.ProgramYear, 1, objFiscalYear.FiscalYearEnd.Year)
        ' Both dates are written as text in year-month-day form, not as Excel dates, because
        ' SetCell turns any non-numeric value into a string.
        SetCell(sht, menmInformationRows.FiscalYearBegin, 1, objFiscalYear.FiscalYearBegin.ToString("yyyy-MM-dd"))
        SetCell(sht, menmInformationRows.FiscalYearEnd, 1, objFiscalYear.FiscalYearEnd.ToString("yyyy-MM-dd"))
        ' The method is passed to StText as the code "C" for cash or "A" for accrual, so the sheet
        ' shows the program's label for that method rather than the code.
        SetCell(sht, menmInformationRows.AccountingMethod, 1, StText(genmSStatic.AccountingMethod, If(blnCash, "C", "A")))
    End Sub

    Private Shared Sub PopulateCrops(ByVal sht As ISheet, ByVal lst As List(Of clsGXAgristabilityReportCrop))
        ' An empty list also writes nothing, so the sheet keeps the template's rows below the
        ' headings.
        If lst Is Nothing Then Exit Sub
        Dim intRow As Integer = mcintFirstDataRow
        For Each obj As clsGXAgristabilityReportCrop In lst
            ' Each enum value is used directly as the zero-based column index. Reordering or
            ' renumbering menmReportCrop therefore moves columns in the sheet, and it must stay
            ' aligned with the template's headings.
            For Each enmCol As clsGXAgristabilityReportCrop.menmReportCrop In [Enum].GetValues(GetType(clsGXAgristabilityReportCrop.menmReportCrop))
                ' GetCropValue returns Nothing for a member it has no case for, so that column is
                ' left blank rather than failing.
                SetCell(sht, intRow, enmCol, GetCropValue(obj, enmCol))
            Next
            intRow += 1
        Next
    End Sub

    Private Shared Function GetCropValue(ByVal obj As clsGXAgristabilityReportCrop, ByVal enmCol As clsGXAgristabilityReportCrop.menmReportCrop) As Object
        ' A member added to menmReportCrop needs a case here too. Otherwise the Case Else below
        ' returns Nothing and its column stays empty on every row.
        Select Case enmCol
            Case clsGXAgristabilityReportCrop.menmReportCrop.AgristabilityCommodityId : Return obj.AgristabilityCommodityId
            Case clsGXAgristabilityReportCrop.menmReportCrop.Code : Return obj.Code
            Case clsGXAgristabilityReportCrop.menmReportCrop.CropGrade : Return obj.CropGrade
            Case clsGXAgristabilityReportCrop.menmReportCrop.Units : Return obj.Units
            Case clsGXAgristabilityReportCrop.menmReportCrop.Acres : Return obj.Acres
            Case clsGXAgristabilityReportCrop.menmReportCrop.Yield : Return obj.Yield
            Case clsGXAgristabilityReportCrop.menmReportCrop.Starting : Return obj.Starting
            Case clsGXAgristabilityReportCrop.menmReportCrop.Produced : Return obj.Produced
            Case clsGXAgristabilityReportCrop.menmReportCrop.Landlord : Return obj.Landlord
            Case clsGXAgristabilityReportCrop.menmReportCrop.Purchased : Return obj.Purchased
            Case clsGXAgristabilityReportCrop.menmReportCrop.Sold : Return obj.Sold
            Case clsGXAgristabilityReportCrop.menmReportCrop.Feed : Return obj.Feed
            Case clsGXAgristabilityReportCrop.menmReportCrop.Seed : Return obj.Seed
            Case clsGXAgristabilityReportCrop.menmReportCrop.Dumped : Return obj.Dumped
            Case clsGXAgristabilityReportCrop.menmReportCrop.Ending : Return obj.Ending
            Case clsGXAgristabilityReportCrop.menmReportCrop.ChangeQuantity : Return obj.ChangeQuantity
            Case Else : Return Nothing
        End Select
    End Function

    Private Shared Sub PopulateLivestock(ByVal sht As ISheet, ByVal lst As List(Of clsGXAgristabilityReportLive))
        If lst Is Nothing Then Exit Sub
        Dim intRow As Integer = mcintFirstDataRow
        For Each obj As clsGXAgristabilityReportLive In lst
            ' This works as for crops: each menmReportLive value is the column index, and each
            ' livestock item fills one row from row 1 down.
            For Each enmCol As clsGXAgristabilityReportLive.menmReportLive In [Enum].GetValues(GetType(clsGXAgristabilityReportLive.menmReportLive))
                SetCell(sht, intRow, enmCol, GetLivestockValue(obj, enmCol))
            Next
            intRow += 1
        Next
    End Sub

    Private Shared Function GetLivestockValue(ByVal obj As clsGXAgristabilityReportLive, ByVal enmCol As clsGXAgristabilityReportLive.menmReportLive) As Object
        ' A member of menmReportLive without a case here yields Nothing, so its cell is skipped.
        Select Case enmCol
            Case clsGXAgristabilityReportLive.menmReportLive.AgristabilityCommodityId : Return obj.AgristabilityCommodityId
            Case clsGXAgristabilityReportLive.menmReportLive.Code : Return obj.Code
            Case clsGXAgristabilityReportLive.menmReportLive.Description : Return obj.Description
            Case clsGXAgristabilityReportLive.menmReportLive.Units : Return obj.Units
            Case clsGXAgristabilityReportLive.menmReportLive.StartingHead : Return obj.StartingHead
            Case clsGXAgristabilityReportLive.menmReportLive.Births : Return obj.Births
            Case clsGXAgristabilityReportLive.menmReportLive.PurchasesHead : Return obj.PurchasesHead
            Case clsGXAgristabilityReportLive.menmReportLive.SalesHead : Return obj.SalesHead
            Case clsGXAgristabilityReportLive.menmReportLive.Deaths : Return obj.Deaths
            Case clsGXAgristabilityReportLive.menmReportLive.TransfersIn : Return obj.TransfersIn
            Case clsGXAgristabilityReportLive.menmReportLive.TransfersOut : Return obj.TransfersOut
            Case clsGXAgristabilityReportLive.menmReportLive.EndingHead : Return obj.EndingHead
            Case clsGXAgristabilityReportLive.menmReportLive.ChangeQuantity : Return obj.ChangeQuantity
            Case Else : Return Nothing
        End Select
    End Function

    Private Shared Sub PopulateInputs(ByVal sht As ISheet, ByVal lst As List(Of clsGXAgristabilityReportInput))
        If lst Is Nothing Then Exit Sub
        Dim intRow As Integer = mcintFirstDataRow
        For Each obj As clsGXAgristabilityReportInput In lst
            ' This works as for crops: each menmReportInput value is the column index, so the
            ' enum's order is the sheet's column order.
            For Each enmCol As clsGXAgristabilityReportInput.menmReportInput In [Enum].GetValues(GetType(clsGXAgristabilityReportInput.menmReportInput))
                SetCell(sht, intRow, enmCol, GetInputValue(obj, enmCol))
            Next
            intRow += 1
        Next
    End Sub

    Private Shared Function GetInputValue(ByVal obj As clsGXAgristabilityReportInput, ByVal enmCol As clsGXAgristabilityReportInput.menmReportInput) As Object
        ' Quantities (Starting, Purchases, Sales, Used) and their dollar amounts are separate
        ' members, and each gets its own column.
        Select Case enmCol
            Case clsGXAgristabilityReportInput.menmReportInput.AgristabilityCommodityId : Return obj.AgristabilityCommodityId
            Case clsGXAgristabilityReportInput.menmReportInput.Code : Return obj.Code
            Case clsGXAgristabilityReportInput.menmReportInput.Description : Return obj.Description
            Case clsGXAgristabilityReportInput.menmReportInput.Units : Return obj.Units
            Case clsGXAgristabilityReportInput.menmReportInput.Starting : Return obj.Starting
            Case clsGXAgristabilityReportInput.menmReportInput.Purchases : Return obj.Purchases
            Case clsGXAgristabilityReportInput.menmReportInput.Sales : Return obj.Sales
            Case clsGXAgristabilityReportInput.menmReportInput.Used : Return obj.Used
            Case clsGXAgristabilityReportInput.menmReportInput.StartingAmount : Return obj.StartingAmount
            Case clsGXAgristabilityReportInput.menmReportInput.PurchasesAmount : Return obj.PurchasesAmount
            Case clsGXAgristabilityReportInput.menmReportInput.SalesAmount : Return obj.SalesAmount
            Case clsGXAgristabilityReportInput.menmReportInput.UsedAmount : Return obj.UsedAmount
            Case clsGXAgristabilityReportInput.menmReportInput.ValueChange : Return obj.ValueChange
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Receivables and payables share one layout, so this runs once per sheet with the matching
    ''' list. Here the columns are named one by one from menmRecPayCols instead of iterating an
    ''' enum.
    ''' </summary>
    Private Shared Sub PopulateRecPay(ByVal sht As ISheet, ByVal lst As List(Of clsGXAgristabilityReportRecPay))
        If lst Is Nothing Then Exit Sub
        Dim intRow As Integer = mcintFirstDataRow
        For Each obj As clsGXAgristabilityReportRecPay In lst
            SetCell(sht, intRow, menmRecPayCols.Code, obj.Code)
            SetCell(sht, intRow, menmRecPayCols.Description, obj.Description)
            SetCell(sht, intRow, menmRecPayCols.Vendor, obj.Vendor)
            SetCell(sht, intRow, menmRecPayCols.EndingQuantity, obj.EndingQuantity)
            SetCell(sht, intRow, menmRecPayCols.QuantityLabel, obj.QuantityLabel)
            SetCell(sht, intRow, menmRecPayCols.Starting, obj.Starting)
            SetCell(sht, intRow, menmRecPayCols.Ending, obj.Ending)
            SetCell(sht, intRow, menmRecPayCols.ChangeValue, obj.ChangeValue)
            intRow += 1
        Next
    End Sub

    ''' <summary>
    ''' Numbers are written as numbers, anything else as text; Nothing leaves the cell empty.
    ''' </summary>
    Private Shared Sub SetCell(ByVal sht As ISheet, ByVal intRow As Integer, ByVal intCol As Integer, ByVal objValue As Object)
        ' Skipping Nothing leaves whatever the template already has in that cell, so a blank value
        ' never clears template content.
        If objValue Is Nothing Then Exit Sub
        ' Existing rows and cells are reused so the template's formatting stays. New ones are
        ' created only where the template has none.
        Dim row As IRow = sht.GetRow(intRow)
        If row Is Nothing Then row = sht.CreateRow(intRow)
        Dim cell As ICell = row.GetCell(intCol)
        If cell Is Nothing Then cell = row.CreateCell(intCol)
        ' Only Decimal, Integer and Double are written as numbers. Other types, such as Long,
        ' Single, Boolean or Date, fall through to text. A Decimal passes through CDbl, so digits
        ' beyond Double precision are lost.
        If TypeOf objValue Is Decimal OrElse TypeOf objValue Is Integer OrElse TypeOf objValue Is Double Then
            cell.SetCellValue(CDbl(objValue))
        Else
            cell.SetCellValue(CStr(objValue))
        End If
    End Sub

#End Region

End Class
