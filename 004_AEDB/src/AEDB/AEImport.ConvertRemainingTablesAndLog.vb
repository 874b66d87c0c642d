' Converts the remaining tables of the old data store into their new GX equivalents, and collects
' conversion errors and log text. Each Convert function reads every old row from an iprv provider,
' builds a new object with the matching Map function, checks IsValidForInsert and inserts it
' through the matching prvGX provider. The first invalid row stores an identifying text in
' mstrErrID and makes the function return False, while rows inserted before it stay in place. Some
' functions record old-to-new keys in shared dictionaries that later Map functions read. For that
' reason maps must be converted before categories, and categories before map data, or the lookups
' throw.
Option Explicit On
Imports AEDB
Imports AEDB.Format

Namespace AEDB
Partial Public Class AEImport
    ''' <summary>
    ''' Copies every old T4 info row unchanged in count. The first row that fails validation ends
    ''' the run, and its T4InfoID is the one reported.
    ''' </summary>
    Private Function ConvertT4Info() As Boolean
        Dim alAllObjects As ArrayList = iprvT4Info.GetArrayListAll()
        Dim objOldOf As iclsT4Info
        Dim objNewOf As clsGXT4Settings
        For Each objOldOf In alAllObjects
            objNewOf = MapT4Settings(objOldOf)
            If objNewOf.IsValidForInsert() = False Then
                mstrErrID = objOldOf.T4InfoID.ToString
                Return False
            Else
                prvGXT4Settings.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts account comparison maps and saves each old MapId with its new MapID in
    ''' mdctAccountComparisonReportMaps. Duplicate descriptions get a numbered suffix, so the names
    ''' stay unique within this run.
    ''' </summary>
    Private Function ConvertAccountComparisonMap() As Boolean
        Dim alAllObjects As ArrayList
        ' Holds new MapID to final description for the maps inserted so far. It is the only set
        ' checked for name clashes.
        Dim dctTempMap As New System.Collections.Generic.Dictionary(Of String, String)
        alAllObjects = iprvAccountMap.GetArrayListAll()
        Dim i As Int32
        Dim objNewOf As clsGXAccountComparisonReportMaps
        Dim objOldOf As iclsAccountMap
        Dim strNameNew As String
        For Each objOldOf In alAllObjects
            objNewOf = MapAccountComparisonReportMaps(objOldOf)
            'make it possible for 2 maps to have the same name (this will be the case with sales)
            strNameNew = objNewOf.Description
            i = 0
            ' Worked example: three maps all called "Sales". The first keeps "Sales". The second
            ' finds "Sales" taken and becomes "Sales (1)". The third finds both "Sales" and "Sales
            ' (1)" taken and becomes "Sales (2)".
            While dctTempMap.ContainsValue(strNameNew)
                i = i + 1
                strNameNew = objNewOf.Description & " (" & i & ")"
            End While

            ' When i > 0 this rebuilds the same text the loop last tested. When i = 0 the
            ' description is left exactly as mapped.
            If i > 0 Then
                objNewOf.Description = objNewOf.Description & " (" & i & ")"
            End If

            If objNewOf.IsValidForInsert() = False Then
                mstrErrID = objOldOf.MapId.ToString
                Return False
            Else
                prvGXAccountComparisonReportMaps.Insert(objNewOf)
                ' Dictionary.Add throws if the same old MapId appears twice, so duplicate source
                ' keys end the conversion with an exception rather than a False result.
                mdctAccountComparisonReportMaps.Add(objOldOf.MapId, objNewOf.MapID)
                'Keep a local list of maps to make sure for now that all maps will have unique names
                dctTempMap.Add(objNewOf.MapID, objNewOf.Description)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts categories. Each new CategoryID is saved under a text key made from the old map and
    ''' category numbers, for example map 3 and category 7 give "3,7". The Map call throws if the
    ''' category's map was not converted first.
    ''' </summary>
    Private Function ConvertAccountComparisonMapCategories() As Boolean
        Dim alAllObjects As ArrayList = iprvAccountMapCategories.GetArrayListAll()
        Dim objNewOf As clsGXAccountComparisonReportCategories
        Dim objOldOf As iclsAccountMapCategories
        Dim strId As String
        For Each objOldOf In alAllObjects
            objNewOf = MapAccountComparisonReportCategories(objOldOf)
            If objNewOf.IsValidForInsert() = False Then
                mstrErrID = objOldOf.CategoryId.ToString
                Return False
            Else
                ' This key format must match the one MapAccountComparisonReportData builds, or its
                ' lookup of the category will fail.
                strId = objOldOf.MapId.ToString & "," & objOldOf.CategoryId.ToString
                prvGXAccountComparisonReportCategories.Insert(objNewOf)
                mdctAccountComparisonReportCategories.Add(strId, objNewOf.CategoryID)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts the account lists of comparison maps. Each row needs its category already in
    ''' mdctAccountComparisonReportCategories and its account already in mdctAccountMap, both
    ''' resolved inside MapAccountComparisonReportData.
    ''' </summary>
    Private Function ConvertAccountComparisonMapData() As Boolean
        Dim alAllObjects As ArrayList = iprvAccountMapData.GetArrayListAll()
        Dim objNewOf As clsGXAccountComparisonReportData
        Dim objOldOf As iclsAccountMapData
        For Each objOldOf In alAllObjects
            objNewOf = MapAccountComparisonReportData(objOldOf)
            If objNewOf.IsValidForInsert() = False Then
                mstrErrID = objOldOf.MapId.ToString & "," & objOldOf.CategoryId.ToString
                Return False
            Else
                prvGXAccountComparisonReportData.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts commodity rows only when their TransactionDetailNo is a key in
    ''' mdctTransactionDetailsMap. Rows whose transaction detail was not converted are skipped
    ''' without an error. The detail map must therefore be filled before this runs.
    ''' </summary>
    Private Function ConvertTransactionCommodities() As Boolean
        Dim alAllObjects As ArrayList = iprvTransactionsCommodities.GetArrayListAll()
        Dim objNewOf As clsGXTransactionCommodities
        Dim objOldOf As iclsTransactionsCommodities
        For Each objOldOf In alAllObjects
            If mdctTransactionDetailsMap.ContainsKey(objOldOf.TransactionDetailNo) = True Then
                objNewOf = MapTransactionCommodities(objOldOf)
                If objNewOf.IsValidForInsert = False Then
                    mstrErrID = objOldOf.RowId.ToString
                    Return False
                Else
                    prvGXTransactionCommodities.Insert(objNewOf)
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Reads the single personal tax data record by key. When there is none, nothing is inserted
    ''' and the step still succeeds. A failed validation is reported with the fixed ID "1".
    ''' </summary>
    Private Function ConvertPersonalTaxData() As Boolean
        Dim objOldOf As iclsPersonalTaxData = iprvPersonalTaxData.GetByKey
        If Not objOldOf Is Nothing Then
            Dim objNewOf As clsGXTaxForecasterSettings = MapTaxForecasterSettings(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = "1"
                Return False
            Else
                prvGXTaxForecasterSettings.Insert(objNewOf)
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Converts crop acreage. Rows with zero acres are dropped. Rows whose GroupingId has six
    ''' characters are inserted one for one through the account mapping. All other rows are merged
    ''' so that each commodity ends up as a single row holding the summed acres.
    ''' </summary>
    Private Function ConvertCAISCrop() As Boolean
        Dim alAllObjects As ArrayList = iprvCAISCrop.GetArrayListAll()
        Dim objNewOf As clsGXAgriStabilityAcresPlanted

        ' An exception anywhere in the loop is passed on to the caller. Rows
        ' inserted before the exception remain.
        Try
            'Group by commodity.  There seems to be 5 commodities that got split into 2 this year.
            'This is most likely due to reoganizing in Manitoba.  Grains that were previously grouped together, ie: Barley with Beans
            'have now been split out.  In 2010 Canarrrygrass was added (not split out) and in 2011 Mustard was added (not split out).
            Dim dctCommodities As New Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
            ' dctCommodities keeps the latest saved object for each commodity, so each later row
            ' for that commodity adds to the running total.
            For Each objOldOf As iclsCAISCrop In alAllObjects
                If objOldOf.Acres = 0 Then
                    'don't insert, it has no acres
                    'This is the case for Hemp which is a deleted commodity
                Else
                    ' The test is on the text length of GroupingId, so 123456 takes the account
                    ' path and 12345 takes the commodity path.
                    If objOldOf.GroupingId.ToString.Length = 6 Then
                        objNewOf = MapAgriStabilityAcresPlantedAccount(objOldOf)
                        If objNewOf.IsValidForInsert = False Then
                            mstrErrID = objOldOf.GroupingId.ToString
                            Return False
                        Else
                            prvGXAgriStabilityAcresPlanted.Insert(objNewOf)
                        End If

                    Else
                        objNewOf = MapAgriStabilityAcresPlanted(objOldOf)
                        ' A later row for a remembered commodity takes over the stored row's RowID
                        ' and key, so that the one-row-per-commodity check accepts it and the
                        ' Update below rewrites that row.
                        If dctCommodities.ContainsKey(objNewOf.AgriStabilityCommodityID) Then
                            objNewOf.RowID = dctCommodities.Item(objNewOf.AgriStabilityCommodityID).RowID
                            objNewOf.AgriStabilityAcresPlantedID = dctCommodities.Item(objNewOf.AgriStabilityCommodityID).AgriStabilityAcresPlantedID
                        End If
                        If objNewOf.IsValidForInsert = False Then
                            mstrErrID = objOldOf.GroupingId.ToString
                            Return False
                        Else
                            ' Worked example: rows of 40 and then 25 acres for one commodity. The
                            ' first is inserted with 40 and remembered. The second is updated to
                            ' 25 + 40 = 65 and replaces the stored object. A third row would then
                            ' add to 65.
                            If dctCommodities.ContainsKey(objNewOf.AgriStabilityCommodityID) = False Then
                                prvGXAgriStabilityAcresPlanted.Insert(objNewOf)
                                dctCommodities.Add(objNewOf.AgriStabilityCommodityID, objNewOf)
                            Else
                                Dim decAcres As Decimal = dctCommodities.Item(objNewOf.AgriStabilityCommodityID).Acres
                                objNewOf.Acres = objNewOf.Acres + decAcres

                                If objNewOf.IsValidForUpdate = False Then
                                    mstrErrID = objOldOf.GroupingId.ToString
                                    Return False
                                Else
                                    prvGXAgriStabilityAcresPlanted.Update(objNewOf)
                                    dctCommodities.Item(objNewOf.AgriStabilityCommodityID) = objNewOf
                                End If
                            End If
                        End If
                    End If
                End If

            Next
        Catch ex As Exception
            Dim intstop As Int32 = 1
            ' Throw with no argument rethrows the same exception with its original stack trace.
            Throw
        End Try

       
        Return True
    End Function
  
    ''' <summary>
    ''' Converts FMPro account settings. The error ID joins DatabaseID, CropID and RecordType with
    ''' commas, to name the failing row.
    ''' </summary>
    Private Function ConvertFMProAccounts() As Boolean
        Dim alAllObjects As ArrayList = iprvFieldManagerAccounts.GetArrayListAll()
        Dim objNewOf As clsGXFMPROImportAccountSettings
        Dim objOldOf As iclsFieldManagerAccounts
        For Each objOldOf In alAllObjects
            objNewOf = MapFMPROImportAccountSettings(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.DatabaseID.ToString & "," & objOldOf.CropID.ToString & "," & objOldOf.RecordType
                Return False
            Else
                prvGXFMPROImportAccountSettings.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts FMPro import records. A failure is reported as "DatabaseID,RecordType,RowID".
    ''' </summary>
    Private Function ConvertFMProRecords() As Boolean
        Dim alAllObjects As ArrayList = iprvFieldManagerRecords.GetArrayListAll()
        Dim objNewOf As clsGXFMPROImportRecords
        Dim objOldOf As iclsFieldManagerRecords
        For Each objOldOf In alAllObjects
            objNewOf = MapFMPROImportRecords(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.DatabaseID.ToString & "," & objOldOf.RecordType & "," & objOldOf.RowID.ToString
                Return False
            Else
                prvGXFMPROImportRecords.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts FMPro sale settings. A failure is reported as "DatabaseID,CropID".
    ''' </summary>
    Private Function ConvertFMProSales() As Boolean
        Dim alAllObjects As ArrayList = iprvFieldManagerSale.GetArrayListAll()
        Dim objNewOf As clsGXFMPROImportSaleSettings
        Dim objOldOf As iclsFieldManagerSale
        For Each objOldOf In alAllObjects
            objNewOf = MapFMPROImportSaleSettings(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.DatabaseID.ToString & "," & objOldOf.CropID.ToString
                Return False
            Else
                prvGXFMPROImportSaleSettings.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
   
    ''' <summary>
    ''' Converts repair log entries one for one. A failure is identified by TrackingNumber.
    ''' </summary>
    Private Function ConvertRepairLog() As Boolean
        Dim alAllObjects As ArrayList = iprvRepairLog.GetArrayListAll()
        Dim objNewOf As clsGXRepairLog
        Dim objOldOf As iclsRepairLog
        For Each objOldOf In alAllObjects
            objNewOf = MapRepairLog(objOldOf)
            If objNewOf.IsValidForInsert() = False Then
                mstrErrID = objOldOf.TrackingNumber.ToString
                Return False
            Else
                prvGXRepairLog.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
 
   
    ''' <summary>
    ''' Converts report column settings one for one. A failure is identified by
    ''' ReportColumnSettingID.
    ''' </summary>
    Private Function ConvertReportColumnSettings() As Boolean
        Dim alAllObjects As ArrayList = iprvReportColumnSettings.GetArrayListAll()
        Dim objNewOf As clsGXReportColumnSettings
        Dim objOldOf As iclsReportColumnSettings

        For Each objOldOf In alAllObjects
            objNewOf = MapReportColumnSettings(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.ReportColumnSettingID.ToString
                Return False
            Else
                prvGXReportColumnSettings.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts benchmarking settings. Any failing row is reported with the fixed ID "1", so the
    ''' message does not say which row failed.
    ''' </summary>
    Private Function ConvertBenchmarking() As Boolean
        Dim alAllObjects As ArrayList = iprvBenchmarking.GetArrayListAll()
        Dim objNewOf As clsGXBenchmarkingSettings
        Dim objOldOf As iclsBenchmarking

        For Each objOldOf In alAllObjects
            objNewOf = MapBenchmarkingSettings(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = "1"
                Return False
            Else
                prvGXBenchmarkingSettings.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts unreconciled transactions. Each old TransactionNo is saved against the new
    ''' OldTransactionID in mdctOldBankRecTransactionsMap. Dictionary.Add throws if a TransactionNo
    ''' repeats.
    ''' </summary>
    Private Function ConvertTransactionsUnrec() As Boolean
        Dim alAllObjects As ArrayList = iprvTransactionsUnrec.GetArrayListAll()
        Dim objNewOf As clsGXOldBankRecTransactions
        Dim objOldOf As iclsTransactionsUnrec
        For Each objOldOf In alAllObjects
            objNewOf = MapOldBankRecTransactions(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.TransactionNo.ToString
                Return False
            Else
                prvGXOldBankRecTransactions.Insert(objNewOf)
                mdctOldBankRecTransactionsMap.Add(objOldOf.TransactionNo, objNewOf.OldTransactionID)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Converts unreconciled transaction details one for one. A failure is identified by
    ''' TransactionDetailNo.
    ''' </summary>
    Private Function ConvertTransactionDetailsUnrec() As Boolean
        Dim alAllObjects As ArrayList = iprvTransactionsUnrecDetails.GetArrayListAll()
        Dim objNewOf As clsGXOldBankRecTransactionDetails
        Dim objOldOf As iclsTransactionsUnrecDetails

        For Each objOldOf In alAllObjects
            objNewOf = MapOldBankRecTransactionsDetails(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.TransactionDetailNo.ToString
                Return False
            Else
                prvGXOldBankRecTransactionDetails.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
  
    ''' <summary>
    ''' Converts unharvested acreage keyed only by commodity. The first row for a commodity is
    ''' inserted. Later rows for the same commodity are sent to Update exactly as mapped, with no
    ''' acres added together and no RowID copied from the first row.
    ''' </summary>
    Private Function ConvertCAISCropUnsalvageable() As Boolean
        Dim alAllObjects As ArrayList = iprvCAISCropUnsalvageable.GetArrayListAll()
        ' Lists the commodity IDs already inserted in this run. It decides whether each row goes
        ' to Insert or to Update.
        Dim lstCommoditiesAdded As New List(Of String)
        Dim objNewOf As clsGXAgriStabilityAcresUnharvested
        Dim objOldOf As iclsCAISCropUnsalvageable
        For Each objOldOf In alAllObjects
            objNewOf = MapAgriStabilityAcresUnharvested(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.AcctNo.ToString & "," & objOldOf.InventoryGradeId.ToString
                Return False
            Else
                'We are losing a lot of detail here by only using commodityID.
                'We may need to change the Unique ID in GX
                If lstCommoditiesAdded.Contains(objNewOf.AgriStabilityCommodityID) = False Then
                    prvGXAgriStabilityAcresUnharvested.Insert(objNewOf)
                    lstCommoditiesAdded.Add(objNewOf.AgriStabilityCommodityID)
                Else
                    If objNewOf.IsValidForUpdate = False Then
                        mstrErrID = objOldOf.AcctNo.ToString & "," & objOldOf.InventoryGradeId.ToString
                        Return False
                    Else
                        prvGXAgriStabilityAcresUnharvested.Update(objNewOf)
                    End If
                End If

            End If
        Next
        Return True
    End Function
 
    ''' <summary>
    ''' Converts CAIS other rows. Only rows whose SectionName equals cnsPEIResaleAccounts or
    ''' cnsPEIPerishableSaleReceivedDate are converted, and every other section is skipped. The
    ''' error ID is "CAISYear,SectionName,KeyValue".
    ''' </summary>
    Private Function ConvertCAISOther() As Boolean
        Dim alAllObjects As ArrayList = iprvCAISOther.GetArrayListAll()
        Dim objOldOf As iclsCAISOther
        For Each objOldOf In alAllObjects
            Dim strSectionName As String = objOldOf.SectionName
            If strSectionName = cnsPEIResaleAccounts Then
                Dim objNewOf1 As clsGXAgriStabilityPEIResaleAccounts = MapAgriStabilityPEIResaleAccounts(objOldOf)
                If objNewOf1.IsValidForInsert = False Then
                    mstrErrID = objOldOf.CAISYear.ToString & "," & objOldOf.SectionName.ToString & "," & objOldOf.KeyValue.ToString
                    Return False
                Else
                    prvGXAgriStabilityPEIResaleAccounts.Insert(objNewOf1)
                End If
            ElseIf strSectionName = cnsPEIPerishableSaleReceivedDate Then
                Dim objNewOf2 As clsGXAgriStabilityPEIPerishableSales = MapAgriStabilityPEIPerishableSales(objOldOf)
                ' MapAgriStabilityPEIPerishableSales can return Nothing. Such a row is skipped
                ' without an error.
                If Not objNewOf2 Is Nothing Then
                    If objNewOf2.IsValidForInsert = False Then
                        mstrErrID = objOldOf.CAISYear.ToString & "," & objOldOf.SectionName.ToString & "," & objOldOf.KeyValue.ToString
                        Return False
                    Else
                        prvGXAgriStabilityPEIPerishableSales.Insert(objNewOf2)
                    End If
                End If

            End If           
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts account list items. Each row's account is read through iprvAccounts to check its
    ''' ClassCode before mapping.
    ''' </summary>
    Private Function ConvertAccountListItems() As Boolean
        Dim alAllObjects As ArrayList = iprvAccountListItems.GetArrayListAll()
        Dim objNewOf As clsGXReportFilterAccounts
        Dim objOldOf As iclsAccountListItems
        For Each objOldOf In alAllObjects
            'we are not going to convert personal lists.
            Dim objAccount As iclsAccounts = iprvAccounts.GetByKey(objOldOf.AcctNo)
            ' InStr returns the position of ClassCode inside "PDS". So "P" gives 1, "D" gives 2
            ' and "S" gives 3, and these rows are converted. A code such as "X" gives 0, and that
            ' row is skipped.
            If InStr("PDS", objAccount.ClassCode) <> 0 Then
                objNewOf = MapReportFilterAccounts(objOldOf)
                If objNewOf.IsValidForInsert = False Then
                    mstrErrID = objOldOf.ListId.ToString & "," & objOldOf.AcctNo.ToString
                    Return False
                Else
                    prvGXReportFilterAccounts.Insert(objNewOf)
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Converts enterprise list items one for one. A failure is reported as "ListId,EnterpriseNo".
    ''' </summary>
    Private Function ConvertEnterpriseListItems() As Boolean
        Dim alAllObjects As ArrayList = iprvEnterpriseListItems.GetArrayListAll()
        Dim objNewOf As clsGXReportFilterEnterprises
        Dim objOldOf As iclsEnterpriseListItems
        For Each objOldOf In alAllObjects
            objNewOf = MapReportFilterEnterprises(objOldOf)
            If objNewOf.IsValidForInsert = False Then
                mstrErrID = objOldOf.ListId.ToString & "," & objOldOf.EnterpriseNo.ToString
                Return False
            Else
                prvGXReportFilterEnterprises.Insert(objNewOf)
            End If
        Next
        Return True
    End Function
    'Error Handling
    ''' <summary>
    ''' Any recorded error sets mblnIssue. The message is tagged with whatever module name is
    ''' current, so mstrCurrentModule must be set before each conversion step.
    ''' </summary>
    Private Sub AddConversionError(ByVal strErrorMsg As String, Optional ByVal strID As String = "", Optional ByVal intErrType As menmErrType = menmErrType.intInfoOnly)
        ' Each call appends one new error object to malErrors, so errors keep the order they were
        ' raised in. When no type is passed, the error is recorded as info only. Parm1 and Parm2
        ' are always blank here.
        Dim objError As New iclsConversionError
        mblnIssue = True
        objError.ID = strID
        objError.eErrType = intErrType
        If mstrCurrentModule = "Enterprise list items" Then
            Dim intstop As Int32 = 1
        End If
        objError.ConversionModule = mstrCurrentModule
        objError.ErrorMessage = strErrorMsg
        objError.Parm1 = String.Empty
        objError.Parm2 = String.Empty
        malErrors.Add(objError)
    End Sub
    ''' <summary>
    ''' Appends text to the in-memory log, starting each addition on a new line. Nothing reaches
    ''' disk from here.
    ''' </summary>
    Private Sub AddToLog(ByVal strAddition As String)
        mstrLog &= vbNewLine & strAddition
    End Sub
    ''' <summary>
    ''' Writes one message to the log file at strFilePath, prefixed "Abort: " or "Info: " depending
    ''' on blnErrTypeAbort. An existing file gets a dashed separator line before the message, while
    ''' a newly created file starts with the message alone. Any exception while writing is caught
    ''' and discarded, so a logging failure never stops the caller.
    ''' </summary>
    Private Sub WriteLog(ByVal strFilePath As String, ByVal strImportFile As String, ByVal strDestFile As String, ByVal strErrMessage As String, ByVal blnErrTypeAbort As Boolean)
        Try
            If System.IO.File.Exists(strFilePath) Then
                'Open an existing text file.
                Using sw As System.IO.StreamWriter = System.IO.File.AppendText(strFilePath)
                    sw.WriteLine("-----------------------------------------------------------------------")
                    If blnErrTypeAbort Then
                        sw.WriteLine(vbNewLine & "Abort: " & strErrMessage)
                    Else
                        sw.WriteLine(vbNewLine & "Info: " & strErrMessage)
                    End If
                    sw.Close()
                End Using
            Else
                'Create the log file then open it.
                Using sw As System.IO.StreamWriter = System.IO.File.CreateText(strFilePath)
                    If blnErrTypeAbort Then
                        sw.WriteLine(vbNewLine & "Abort: " & strErrMessage)
                    Else
                        sw.WriteLine(vbNewLine & "Info: " & strErrMessage)
                    End If
                    sw.Close()
                End Using
            End If
        Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Builds a new category linked to its new map through mdctAccountComparisonReportMaps.
    ''' Dictionary.Item throws KeyNotFoundException when the old MapId was never converted. Sort
    ''' order, colour and description are copied as they are.
    ''' </summary>
    Private Function MapAccountComparisonReportCategories(ByVal objOld As iclsAccountMapCategories) As clsGXAccountComparisonReportCategories
        Dim objNew As New clsGXAccountComparisonReportCategories
        objNew.MapID = mdctAccountComparisonReportMaps.Item(objOld.MapId)
        objNew.SortOrder = objOld.SortOrder
        objNew.Colour = objOld.Colour
        objNew.Description = objOld.Description
        Return objNew
    End Function
    ''' <summary>
    ''' Resolves both foreign keys through the shared dictionaries. The category key must give the
    ''' same "MapId,CategoryId" text as the one stored by ConvertAccountComparisonMapCategories, and
    ''' the account must already be in mdctAccountMap.
    ''' </summary>
    Private Function MapAccountComparisonReportData(ByVal objOld As iclsAccountMapData) As clsGXAccountComparisonReportData
        Dim objNew As New clsGXAccountComparisonReportData
        Dim strId As String = CStr(objOld.MapId) & "," & CStr(objOld.CategoryId)
        objNew.CategoryID = mdctAccountComparisonReportCategories.Item(strId)
        objNew.AccountID = mdctAccountMap.Item(objOld.AcctNo)
        Return objNew
    End Function
    ''' <summary>
    ''' Only the map type and description are copied. The numbered suffix for duplicate names is
    ''' added afterwards by ConvertAccountComparisonMap.
    ''' </summary>
    Private Function MapAccountComparisonReportMaps(ByVal objOld As iclsAccountMap) As clsGXAccountComparisonReportMaps
        Dim objNew As New clsGXAccountComparisonReportMaps
        objNew.MapType = objOld.MapType
        objNew.Description = objOld.Description
        Return objNew
    End Function
    ''' <summary>
    ''' Stores an account's current fair market value, dated to the year and month of the current
    ''' fiscal year end. The unit value is the total value divided by the quantity, for example 1000
    ''' over a quantity of 4 gives 250. A zero quantity gives a unit value of 0 instead of dividing
    ''' by zero.
    ''' </summary>
    Private Function MapAccountFairMarketValues(ByVal objOld As iclsAccounts) As clsGXAccountFairMarketValues
        Dim objNew As New clsGXAccountFairMarketValues
        objNew.Year = mobjCurrentFiscalYear.FiscalYearEnd.Year
        objNew.Month = mobjCurrentFiscalYear.FiscalYearEnd.Month
        objNew.AccountID = mdctAccountMap.Item(objOld.AcctNo)
        objNew.Quantity = objOld.FairMarketQty
        If objOld.FairMarketQty = 0 Then
            objNew.UnitValue = 0
        Else
            objNew.UnitValue = objOld.FairMarketValue / objOld.FairMarketQty
        End If
        Return objNew
    End Function
    ''' <summary>
    ''' Stores a past year's fair market value as a quantity of 1 with the whole value as the unit
    ''' value, so quantity times unit value equals the old amount. The year comes from the old row,
    ''' but the month always comes from the current fiscal year end.
    ''' </summary>
    Private Function MapPastYearsFairMarketValues(ByVal objOld As iclsPastYearsBalance) As clsGXAccountFairMarketValues
        Dim objNew As New clsGXAccountFairMarketValues
        objNew.Year = objOld.Year
        objNew.Month = mobjCurrentFiscalYear.FiscalYearEnd.Month
        objNew.AccountID = mdctAccountMap.Item(objOld.AcctNo)
        objNew.Quantity = 1
        objNew.UnitValue = objOld.FairMarketValue
        Return objNew
    End Function
End Class
End Namespace
