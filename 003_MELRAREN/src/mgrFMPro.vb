Imports System.Data.SqlServerCe

''' <summary>
''' Reads a Field Manager PRO data file: its identity and version, the harvests, sales and
''' inventory adjustments to import, its crops, units and sale preferences, and converts amounts
''' between its units. The file is a SQL Server Compact data file opened on its own connection,
''' beside the program's own data file; callers open it, read and close it again.
''' </summary>
Friend Class mgrFMPro

#Region " Variables and Constants "

    Private Shared mobjConnection As clsDbHelper

    ''' <summary>
    ''' UnitType values of the units a quantity of grain is measured in.
    ''' </summary>
    Private Const mcintUnitTypeVolume As Integer = 2
    Private Const mcintUnitTypeWeight As Integer = 3

#End Region

#Region " Connection "

    ''' <summary>
    ''' Opens the file for reading. When it cannot be opened the error is shown unless blnQuiet is
    ''' set (a remembered file that is gone when the form loads), and False is returned.
    ''' </summary>
    Public Shared Function OpenConnection(ByVal strFileName As String, ByVal blnQuiet As Boolean) As Boolean
        CloseConnection()
        Try
            Dim objConnection As New clsDbHelper
            objConnection.OpenConnection(strFileName)
            mobjConnection = objConnection
        Catch ex As Exception
            If Not blnQuiet Then
                glbError.SetError(ex)
                glbError.ShowError()
            End If
            Return False
        End Try
        Return True
    End Function

    Public Shared Sub CloseConnection()
        If mobjConnection IsNot Nothing Then
            mobjConnection.CloseConnection()
            mobjConnection = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs one query on the open file with its values as parameters, named @p0, @p1... in order.
    ''' The caller closes the reader.
    ''' </summary>
    Private Shared Function GetDataReader(ByVal strSql As String, ByVal ParamArray aobjValues() As Object) As clsDbReader
        If mobjConnection Is Nothing Then Throw New InvalidOperationException("The Field Manager PRO file is not open.")
        Dim cmd As New SqlCeCommand(strSql, mobjConnection.GetInnerConnection())
        For intIndex As Integer = 0 To aobjValues.Length - 1
            Dim prm As New SqlCeParameter("@p" & intIndex, If(TypeOf aobjValues(intIndex) Is Date, SqlDbType.DateTime, SqlDbType.NVarChar))
            prm.Value = aobjValues(intIndex)
            cmd.Parameters.Add(prm)
        Next
        Return New clsDbReader(cmd.ExecuteReader())
    End Function

#End Region

#Region " File Information "

    ''' <summary>
    ''' The file's own identity, which keys everything the program remembers about this file.
    ''' </summary>
    Public Shared Function GetDatabaseId() As String
        Dim strDatabaseId As String = String.Empty
        Dim rdr As clsDbReader = GetDataReader("SELECT [DatabaseID] FROM [DatabaseInformation]")
        If rdr.Read() Then rdr.MapValue(strDatabaseId, 0)
        rdr.Close()
        Return strDatabaseId
    End Function

    ''' <summary>
    ''' The file format as year and month, e.g. 200901.
    ''' </summary>
    Public Shared Function GetVersion() As Integer
        Dim intVersion As Integer = 0
        Dim rdr As clsDbReader = GetDataReader("SELECT [Version] FROM [DatabaseInformation]")
        If rdr.Read() Then rdr.MapValue(intVersion, 0)
        rdr.Close()
        Return intVersion
    End Function

    ''' <summary>
    ''' The names given to the sale deductions and rebates; an unnamed one is not in use.
    ''' </summary>
    Public Shared Function GetPreferences() As clsFMProPreferences
        Dim obj As New clsFMProPreferences
        Dim rdr As clsDbReader = GetDataReader("SELECT [SaleDeduction1], [SaleDeduction2], [SaleDeduction3], [SaleDeduction4], [SaleDeduction5], [SaleDeduction6], [SaleRebate1], [SaleRebate2] FROM [Preferences]")
        If rdr.Read() Then
            rdr.MapValue(obj.SaleDeduction1, 0)
            rdr.MapValue(obj.SaleDeduction2, 1)
            rdr.MapValue(obj.SaleDeduction3, 2)
            rdr.MapValue(obj.SaleDeduction4, 3)
            rdr.MapValue(obj.SaleDeduction5, 4)
            rdr.MapValue(obj.SaleDeduction6, 5)
            rdr.MapValue(obj.SaleRebate1, 6)
            rdr.MapValue(obj.SaleRebate2, 7)
        End If
        rdr.Close()
        Return obj
    End Function

#End Region

#Region " Records "

    ''' <summary>
    ''' Harvests started within the dates, both inclusive.
    ''' </summary>
    Public Shared Function GetHarvestsList(ByVal dtmStart As Date, ByVal dtmEnd As Date) As List(Of clsFMProHarvests)
        Dim lst As New List(Of clsFMProHarvests)
        Dim rdr As clsDbReader = GetDataReader("SELECT [RowID], [HarvestID], [CropYearID], [CropID], [DateCreated], [DateStarted], [DateStopped], [Amount], [AmountUnitID] " &
                                               "FROM [Harvests] WHERE [DateStarted] >= @p0 AND [DateStarted] <= @p1 ORDER BY [DateStarted]", dtmStart, dtmEnd)
        While rdr.Read()
            Dim obj As New clsFMProHarvests
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.HarvestID, 1)
            rdr.MapValue(obj.CropYearID, 2)
            rdr.MapValue(obj.CropID, 3)
            rdr.MapValue(obj.DateCreated, 4)
            rdr.MapValue(obj.DateStarted, 5)
            rdr.MapValue(obj.DateStopped, 6)
            rdr.MapValue(obj.Amount, 7)
            rdr.MapValue(obj.AmountUnitID, 8)
            lst.Add(obj)
        End While
        rdr.Close()
        Return lst
    End Function

    ''' <summary>
    ''' Sales made within the dates, both inclusive, with their prices per unit.
    ''' </summary>
    Public Shared Function GetSalesList(ByVal dtmStart As Date, ByVal dtmEnd As Date) As List(Of clsFMProSales)
        Dim lst As New List(Of clsFMProSales)
        Dim rdr As clsDbReader = GetDataReader("SELECT [RowID], [SaleID], [CropYearID], [CropID], [DateCreated], [SupplierName], [Grade], [Document], [Notes], [AmountUnitID], " &
                                               "[GrossAmount], [ShrinkageAmount], [DockageAmount], [OtherReductionsAmount], [InitialPrice], " &
                                               "[Deduction1Price], [Deduction2Price], [Deduction3Price], [Deduction4Price], [Deduction5Price], [Deduction6Price], " &
                                               "[Rebate1Price], [Rebate2Price], [AdjustmentPrice] " &
                                               "FROM [Sales] WHERE [DateCreated] >= @p0 AND [DateCreated] <= @p1 ORDER BY [DateCreated]", dtmStart, dtmEnd)
        While rdr.Read()
            Dim obj As New clsFMProSales
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.SaleID, 1)
            rdr.MapValue(obj.CropYearID, 2)
            rdr.MapValue(obj.CropID, 3)
            rdr.MapValue(obj.DateCreated, 4)
            rdr.MapValue(obj.SupplierName, 5)
            rdr.MapValue(obj.Grade, 6)
            rdr.MapValue(obj.Document, 7)
            rdr.MapValue(obj.Notes, 8)
            rdr.MapValue(obj.AmountUnitID, 9)
            rdr.MapValue(obj.GrossAmount, 10)
            rdr.MapValue(obj.ShrinkageAmount, 11)
            rdr.MapValue(obj.DockageAmount, 12)
            rdr.MapValue(obj.OtherReductionsAmount, 13)
            rdr.MapValue(obj.InitialPrice, 14)
            rdr.MapValue(obj.Deduction1Price, 15)
            rdr.MapValue(obj.Deduction2Price, 16)
            rdr.MapValue(obj.Deduction3Price, 17)
            rdr.MapValue(obj.Deduction4Price, 18)
            rdr.MapValue(obj.Deduction5Price, 19)
            rdr.MapValue(obj.Deduction6Price, 20)
            rdr.MapValue(obj.Rebate1Price, 21)
            rdr.MapValue(obj.Rebate2Price, 22)
            rdr.MapValue(obj.AdjustmentPrice, 23)
            lst.Add(obj)
        End While
        rdr.Close()
        Return lst
    End Function

    ''' <summary>
    ''' Inventory adjustments dated within the dates, both inclusive.
    ''' </summary>
    Public Shared Function GetAdjustmentsList(ByVal dtmStart As Date, ByVal dtmEnd As Date) As List(Of clsFMProAdjustments)
        Dim lst As New List(Of clsFMProAdjustments)
        Dim rdr As clsDbReader = GetDataReader("SELECT [RowID], [AdjustmentID], [CropID], [CropYearID], [TransactionDate], [DateCreated], [Description], [Amount], [AmountUnitID], [Notes] " &
                                               "FROM [Adjustments] WHERE [TransactionDate] >= @p0 AND [TransactionDate] <= @p1 ORDER BY [TransactionDate]", dtmStart, dtmEnd)
        While rdr.Read()
            Dim obj As New clsFMProAdjustments
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.AdjustmentID, 1)
            rdr.MapValue(obj.CropID, 2)
            rdr.MapValue(obj.CropYearID, 3)
            rdr.MapValue(obj.TransactionDate, 4)
            rdr.MapValue(obj.DateCreated, 5)
            rdr.MapValue(obj.Description, 6)
            rdr.MapValue(obj.Amount, 7)
            rdr.MapValue(obj.AmountUnitID, 8)
            rdr.MapValue(obj.Notes, 9)
            lst.Add(obj)
        End While
        rdr.Close()
        Return lst
    End Function

    ''' <summary>
    ''' Every crop, keyed by CropID.
    ''' </summary>
    Public Shared Function GetCropsDictionary() As Dictionary(Of String, clsFMProCrops)
        Dim dic As New Dictionary(Of String, clsFMProCrops)
        Dim rdr As clsDbReader = GetDataReader("SELECT [RowID], [CropID], [CropName], [Variety], [InventoryUnitID], [HarvestWeight], [HarvestWeightUnitID1], [HarvestWeightUnitID2], [Notes] FROM [Crops]")
        While rdr.Read()
            Dim obj As New clsFMProCrops
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.CropID, 1)
            rdr.MapValue(obj.CropName, 2)
            rdr.MapValue(obj.Variety, 3)
            rdr.MapValue(obj.InventoryUnitID, 4)
            rdr.MapValue(obj.HarvestWeight, 5)
            rdr.MapValue(obj.HarvestWeightUnitID1, 6)
            rdr.MapValue(obj.HarvestWeightUnitID2, 7)
            rdr.MapValue(obj.Notes, 8)
            dic(obj.CropID) = obj
        End While
        rdr.Close()
        Return dic
    End Function

#End Region

#Region " Units "

    ''' <summary>
    ''' Every unit, keyed by UnitID.
    ''' </summary>
    Public Shared Function GetUnitsDictionary() As Dictionary(Of String, clsFMProUnits)
        Dim dic As New Dictionary(Of String, clsFMProUnits)
        For Each obj As clsFMProUnits In GetUnitsList()
            dic(obj.UnitID) = obj
        Next
        Return dic
    End Function

    Private Shared Function GetUnitsList() As List(Of clsFMProUnits)
        Dim lst As New List(Of clsFMProUnits)
        Dim rdr As clsDbReader = GetDataReader("SELECT [RowID], [UnitID], [UnitName], [Abbreviation], [UnitType], [ConversionFactor], [ConversionFactorUnitID], [IsEditable] FROM [Units] ORDER BY [UnitName]")
        While rdr.Read()
            Dim obj As New clsFMProUnits
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.msUnitID, 1)
            rdr.MapValue(obj.UnitName, 2)
            rdr.MapValue(obj.msAbbreviation, 3)
            rdr.MapValue(obj.UnitType, 4)
            rdr.MapValue(obj.ConversionFactor, 5)
            rdr.MapValue(obj.ConversionFactorUnitID, 6)
            rdr.MapValue(obj.IsEditable, 7)
            lst.Add(obj)
        End While
        rdr.Close()
        Return lst
    End Function

    ''' <summary>
    ''' The unit an account's quantity label names, by name or abbreviation in any case, e.g. "BU"
    ''' finds bushels. Nothing when none matches.
    ''' </summary>
    Public Shared Function GetUnitByNameOrAbbreviation(ByVal strLabel As String) As clsFMProUnits
        If strLabel Is Nothing OrElse strLabel.Trim = String.Empty Then Return Nothing
        Dim strFind As String = strLabel.Trim
        For Each obj As clsFMProUnits In GetUnitsList()
            If String.Equals(obj.UnitName, strFind, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(obj.Abbreviation, strFind, StringComparison.OrdinalIgnoreCase) Then
                Return obj
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The volume and weight units, which an inventory amount can be converted to.
    ''' </summary>
    Public Shared Function GetVolumeWeightUnitsAsListItems() As List(Of GARDENIA.AEListItemString)
        Dim lst As New List(Of GARDENIA.AEListItemString)
        For Each obj As clsFMProUnits In GetUnitsList()
            If obj.UnitType = mcintUnitTypeVolume Or obj.UnitType = mcintUnitTypeWeight Then
                lst.Add(New GARDENIA.AEListItemString(obj.UnitID, obj.UnitName))
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' The amount in the unit strUnitIDTo. Units of one kind convert through their factors;
    ''' volume and weight convert through the crop's harvest weight (HarvestWeight of unit 1 in one
    ''' of unit 2, e.g. 60 lb in a bushel). Zero when no conversion exists.
    ''' </summary>
    Public Shared Function GetInventoryAmount(ByVal strUnitIDTo As String, ByVal objAmounts As clsFMProInventoryAmounts) As Decimal
        Dim dicUnits As Dictionary(Of String, clsFMProUnits) = GetUnitsDictionary()
        Dim lstConversions As List(Of clsFMProUnitConversions) = GetUnitConversionsList()
        Dim decFactor As Decimal
        Dim decFactor2 As Decimal

        If GetFactor(dicUnits, lstConversions, objAmounts.AmountUnitID, strUnitIDTo, decFactor) Then
            Return objAmounts.Amount * decFactor
        End If

        If objAmounts.HarvestWeight <> 0 Then
            ' Volume to weight: into unit 2, times the harvest weight gives unit 1.
            If GetFactor(dicUnits, lstConversions, objAmounts.AmountUnitID, objAmounts.HarvestWeightUnitID2, decFactor) AndAlso
               GetFactor(dicUnits, lstConversions, objAmounts.HarvestWeightUnitID1, strUnitIDTo, decFactor2) Then
                Return objAmounts.Amount * decFactor * objAmounts.HarvestWeight * decFactor2
            End If
            ' Weight to volume: into unit 1, divided by the harvest weight gives unit 2.
            If GetFactor(dicUnits, lstConversions, objAmounts.AmountUnitID, objAmounts.HarvestWeightUnitID1, decFactor) AndAlso
               GetFactor(dicUnits, lstConversions, objAmounts.HarvestWeightUnitID2, strUnitIDTo, decFactor2) Then
                Return objAmounts.Amount * decFactor / objAmounts.HarvestWeight * decFactor2
            End If
        End If

        Return 0D
    End Function

    Private Shared Function GetUnitConversionsList() As List(Of clsFMProUnitConversions)
        Dim lst As New List(Of clsFMProUnitConversions)
        Dim rdr As clsDbReader = GetDataReader("SELECT [RowID], [UnitIDFrom], [UnitIDTo], [ConversionFactor] FROM [UnitConversions]")
        While rdr.Read()
            Dim obj As New clsFMProUnitConversions
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.UnitIDFrom, 1)
            rdr.MapValue(obj.UnitIDTo, 2)
            rdr.MapValue(obj.ConversionFactor, 3)
            lst.Add(obj)
        End While
        rdr.Close()
        Return lst
    End Function

    ''' <summary>
    ''' How many of strTo make one strFrom: a listed conversion either way round, or else the two
    ''' units' factors down to the base unit they share.
    ''' </summary>
    Private Shared Function GetFactor(ByVal dicUnits As Dictionary(Of String, clsFMProUnits), ByVal lstConversions As List(Of clsFMProUnitConversions),
                                      ByVal strFrom As String, ByVal strTo As String, ByRef decFactor As Decimal) As Boolean
        If String.IsNullOrEmpty(strFrom) OrElse String.IsNullOrEmpty(strTo) Then Return False
        If strFrom = strTo Then
            decFactor = 1D
            Return True
        End If

        For Each obj As clsFMProUnitConversions In lstConversions
            If obj.UnitIDFrom = strFrom And obj.UnitIDTo = strTo And obj.ConversionFactor <> 0 Then
                decFactor = obj.ConversionFactor
                Return True
            ElseIf obj.UnitIDFrom = strTo And obj.UnitIDTo = strFrom And obj.ConversionFactor <> 0 Then
                decFactor = 1D / obj.ConversionFactor
                Return True
            End If
        Next

        Dim strBaseFrom As String = String.Empty
        Dim strBaseTo As String = String.Empty
        Dim decFrom As Decimal = GetBaseFactor(dicUnits, strFrom, strBaseFrom)
        Dim decTo As Decimal = GetBaseFactor(dicUnits, strTo, strBaseTo)
        If decFrom <> 0 And decTo <> 0 And strBaseFrom = strBaseTo And strBaseFrom <> String.Empty Then
            decFactor = decFrom / decTo
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Follows ConversionFactorUnitID from a unit down to the unit that names no other (its base),
    ''' multiplying the factors. Zero for an unknown unit or a loop.
    ''' </summary>
    Private Shared Function GetBaseFactor(ByVal dicUnits As Dictionary(Of String, clsFMProUnits), ByVal strUnitID As String, ByRef strBaseUnitID As String) As Decimal
        Dim decFactor As Decimal = 1D
        Dim strCurrent As String = strUnitID
        For intStep As Integer = 0 To dicUnits.Count
            If Not dicUnits.ContainsKey(strCurrent) Then Return 0D
            Dim obj As clsFMProUnits = dicUnits(strCurrent)
            If String.IsNullOrEmpty(obj.ConversionFactorUnitID) OrElse obj.ConversionFactorUnitID = obj.UnitID Then
                strBaseUnitID = obj.UnitID
                Return decFactor
            End If
            decFactor *= obj.ConversionFactor
            strCurrent = obj.ConversionFactorUnitID
        Next
        Return 0D
    End Function

#End Region

End Class
