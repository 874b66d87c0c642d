' Provides shared data access for the [T2042Codes] table by building SQL text and handing it to
' Connection to execute, count or read. Reads go through GetSelectString to a clsDbReader, and
' MapToObject turns each row into a clsGXT2042Codes that the list, dictionary and GetBy lookups
' collect. Inserts, updates and deletes are keyed on T2042CodeID. A lazily built in-memory list of
' codes, descriptions and account types also acts as seed data: GetIDFromStaticByCodeAndInsert
' writes an entry into the table the first time its code is requested and not found there.
Namespace AEDB

Friend Class prvGXT2042Codes
  ''' <summary>
  ''' Cached seed list. It stays Nothing until GetStaticList or GetStaticListByAccountType first
  ''' runs LoadStaticList, and after that the same instance is returned on every call.
  ''' </summary>
  Private Shared mlstStaticList As List(Of clsGXT2042Codes)

  ''' <summary>
  ''' Returns the value from Connection.Execute, which QuickInsert treats as a success only when it
  ''' is greater than zero.
  ''' </summary>
  Public Shared Function Insert(ByRef obj As clsGXT2042Codes) As Integer
    ' Only blank keys are replaced with a new GUID, so a caller can supply its own ids. Any
    ' generated ids stay on obj, and later calls such as Delete depend on them.
    If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid
    If obj.T2042CodeID = String.Empty Then obj.T2042CodeID = Connection.GetGuid

    Dim strSql As String

    strSql = "INSERT INTO [T2042Codes] ("
    strSql &= "[RowID],"
    strSql &= "[T2042CodeID],"
    strSql &= "[Code],"
    strSql &= "[Description],"
    strSql &= "[AccountType]) VALUES ("
    strSql &= DbString(obj.RowID) & ","
    strSql &= DbString(obj.T2042CodeID) & ","
    strSql &= DbString(obj.Code) & ","
    strSql &= DbString(obj.Description) & ","
    strSql &= DbString(obj.AccountType) & ");"

    Insert = Connection.Execute(strSql)
  End Function

  ''' <summary>
  ''' Writes only Code, Description and AccountType. RowID and T2042CodeID are not changed, and the
  ''' row is found by T2042CodeID alone.
  ''' </summary>
  Public Shared Function Update(ByRef obj As clsGXT2042Codes) As Integer

    Dim strSql As String

    strSql = "UPDATE [T2042Codes] SET "
    strSql &= "[Code] = " & DbString(obj.Code) & ","
    strSql &= "[Description] = " & DbString(obj.Description) & ","
    ' No space follows the value here; the leading space in the " WHERE " text from
    ' GetPkWhereClause keeps the statement valid.
    strSql &= "[AccountType] = " & DbString(obj.AccountType)
    strSql &= GetPkWhereClause(obj)

    Update = Connection.Execute(strSql)
  End Function

  ''' <summary>
  ''' Adds a row limit by building the plain SELECT first and then inserting TOP after its first 7
  ''' characters. For example, with intRows 10, "SELECT [RowID], ..." becomes "SELECT TOP(10)
  ''' [RowID], ...". This only works while the plain SELECT text starts with exactly "SELECT ".
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
    GetSelectString = GetSelectString(strWhere, strOrderBy)
    GetSelectString = "SELECT TOP(" & DbString(intRows) & ") " & GetSelectString.Substring(7)
  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

    GetSelectString = "SELECT "
    ' The column order here has to match the ordinals 0 to 4 used in MapToObject. Reordering
    ' columns on one side only would put values into the wrong properties.
    GetSelectString &= "[RowID], [T2042CodeID], [Code], [Description], [AccountType] "
    GetSelectString &= "FROM [T2042Codes]"
    ' An empty strWhere or strOrderBy leaves out its clause entirely, so calling with "" and ""
    ' returns every row in database order.
    If Len(strWhere) > 0 Then GetSelectString &= " WHERE " & strWhere
    If Len(strOrderBy) > 0 Then GetSelectString &= " ORDER BY " & strOrderBy
  End Function

  ''' <summary>
  ''' Returns True when one or more rows carry the key. It runs a COUNT through Count instead of
  ''' loading any row.
  ''' </summary>
  Public Shared Function Exists(ByVal strT2042CodeID As String) As Boolean
    Dim strWhere As String = String.Empty
    strWhere = "[T2042CodeID] = " & DbString(strT2042CodeID)
    Return Count(strWhere) > 0
  End Function

  ''' <summary>
  ''' strWhere is inserted as raw SQL, so callers have to pass already formatted values, as Exists
  ''' does with DbString. An empty string counts the whole table, which is how CountAll works.
  ''' </summary>
  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return Connection.Count("[T2042Codes]", strWhere)
  End Function

  ''' <summary>
  ''' Starts with a space so it can be appended straight after the last SET assignment in Update.
  ''' </summary>
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXT2042Codes) As String
    GetPkWhereClause = " WHERE "
    GetPkWhereClause &= "[T2042CodeID] = " & DbString(obj.T2042CodeID)
  End Function

  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Same as the two-argument overload, except the SELECT is limited to intRows rows by the TOP
  ''' variant of GetSelectString.
  ''' </summary>
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
    GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
    GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Builds a new object from the reader's current row, so the caller must already have moved to a
  ''' row with Read. Ordinals 0 to 4 follow the column list in GetSelectString.
  ''' </summary>
  Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXT2042Codes
    MapToObject = New clsGXT2042Codes
    With rdr
      .MapValue(MapToObject.RowID, 0)
      .MapValue(MapToObject.T2042CodeID, 1)
      .MapValue(MapToObject.Code, 2)
      .MapValue(MapToObject.Description, 3)
      .MapValue(MapToObject.AccountType, 4)
    End With
  End Function

  ''' <summary>
  ''' Returns Nothing in two cases: when the object fails IsValidForInsertUpdateGen, in which case
  ''' no SQL runs, or when Execute reports zero rows. On success it returns the same obj, now
  ''' holding any generated ids.
  ''' </summary>
  Public Shared Function QuickInsert(ByRef obj As clsGXT2042Codes) As clsGXT2042Codes
    If Not obj.IsValidForInsertUpdateGen() Then Return Nothing
    If Insert(obj) > 0 Then
      Return obj
    Else
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Keys entries by GetListKey. Hashtable.Add throws on a duplicate key, so two rows with the same
  ''' list key stop the load, and the reader is then left unclosed.
  ''' </summary>
  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    GetHashTable = New Hashtable
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXT2042Codes = MapToObject(rdr)
      GetHashTable.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
  End Function

  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    GetArrayList = New ArrayList
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXT2042Codes = MapToObject(rdr)
      GetArrayList.Add(obj)
    Loop
    rdr.Close()
  End Function

  ''' <summary>
  ''' Reads every matching row into a new list in reader order. If nothing matches, the result is an
  ''' empty list, never Nothing.
  ''' </summary>
  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXT2042Codes)
    Dim lst As New List(Of clsGXT2042Codes)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      lst.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return lst
  End Function

  ''' <summary>
  ''' Same as GetList but capped at intRows rows. The strOrderBy value decides which rows count as
  ''' the top ones.
  ''' </summary>
  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXT2042Codes)
    Dim lst As New List(Of clsGXT2042Codes)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read
      lst.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return lst
  End Function

  ''' <summary>
  ''' Loads the whole table sorted by [Code].
  ''' </summary>
  Public Shared Function GetListAll() As List(Of clsGXT2042Codes)
    Return GetList("", "[Code]")
  End Function

  ''' <summary>
  ''' Like GetHashTable but typed. Dictionary.Add also throws when two rows produce the same
  ''' GetListKey.
  ''' </summary>
  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXT2042Codes)
    GetDictionary = New Dictionary(Of String, clsGXT2042Codes)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXT2042Codes = MapToObject(rdr)
      GetDictionary.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
  End Function

  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXT2042Codes)
    Return GetDictionary("", "[Code]")
  End Function

  Public Shared Function CountAll() As Integer
    Return Count("")
  End Function

  ''' <summary>
  ''' An empty id returns Nothing without querying the database. If several rows share the key, the
  ''' loop keeps overwriting the result, so the last row read is the one returned.
  ''' </summary>
  Public Shared Function GetByKey(ByVal strT2042CodeID As String) As clsGXT2042Codes
    GetByKey = Nothing
    Dim strWhere As String = String.Empty

    If strT2042CodeID = String.Empty Then Return Nothing

    strWhere = "[T2042CodeID] = " & DbString(strT2042CodeID)

    Dim rdr As clsDbReader = GetDataReader(strWhere, "")
    Do While rdr.Read
      GetByKey = MapToObject(rdr)
    Loop
    rdr.Close()
  End Function

  ''' <summary>
  ''' Returns Nothing when no row has this code, and returns the last row read when several do.
  ''' GetIDFromStaticByCodeAndInsert relies on the Nothing result to decide whether to seed a row.
  ''' </summary>
  Public Shared Function GetByCode(ByVal intCode As Integer) As clsGXT2042Codes
    GetByCode = Nothing
    Dim strWhere As String = String.Empty

    strWhere = "[Code] = " & DbString(intCode)

    Dim rdr As clsDbReader = GetDataReader(strWhere, "")
    Do While rdr.Read
      GetByCode = MapToObject(rdr)
    Loop
    rdr.Close()
  End Function

  ''' <summary>
  ''' Looks up by RowID and does not check for an empty argument first, unlike GetByKey.
  ''' </summary>
  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXT2042Codes
    GetByRowID = Nothing
    Dim strWhere As String = String.Empty

    strWhere = "[RowID] = " & DbString(strRowID)

    Dim rdr As clsDbReader = GetDataReader(strWhere, "")
    Do While rdr.Read
      GetByRowID = MapToObject(rdr)
    Loop
    rdr.Close()
  End Function

  ''' <summary>
  ''' Returns the number of rows Connection.Execute reports. This is zero when the key is not
  ''' present.
  ''' </summary>
  Private Shared Function DeleteByKey(ByVal strT2042CodeID As String) As Integer
    Dim strSql As String

    strSql = "DELETE FROM [T2042Codes] WHERE "
    strSql &= "[T2042CodeID] = " & DbString(strT2042CodeID)

    DeleteByKey = Connection.Execute(strSql)
  End Function

  ''' <summary>
  ''' Deletes by T2042CodeID only, so the other fields on obj play no part.
  ''' </summary>
  Public Shared Function Delete(ByRef obj As clsGXT2042Codes) As Integer
    Delete = DeleteByKey(obj.T2042CodeID)
  End Function

  ''' <summary>
  ''' Loads the matching rows first and then deletes each one by its key, adding up the counts
  ''' Execute reports. An empty strWhere removes the whole table, which is what DeleteAll relies on.
  ''' </summary>
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    Dim intCount As Integer
    For Each obj As clsGXT2042Codes In GetList(strWhere, "")
      intCount += Delete(obj)
    Next
    Return intCount
  End Function

  Public Shared Function DeleteAll() As Integer
    DeleteAll = DeleteWhere("")
  End Function

  ''' <summary>
  ''' Queries the database, sorted by [Code]. GetStaticListByAccountType does the same filtering on
  ''' the in-memory list without any query.
  ''' </summary>
  Public Shared Function GetListByAccountType(ByVal strAccountType As String) As List(Of clsGXT2042Codes)
    Return GetList("[AccountType] = " & DbString(strAccountType), "[Code]")
  End Function

#Region "Static Functions"

  ''' <summary>
  ''' Resolves a code to its T2042CodeID. Zero gives String.Empty straight away, a code already in
  ''' the table gives the stored id, and a code found only in the seed list is inserted first. The
  ''' result is Nothing when that insert fails and String.Empty when the code is in neither place,
  ''' so callers can tell the two apart.
  ''' </summary>
  Public Shared Function GetIDFromStaticByCodeAndInsert(ByVal intCode As Integer) As String
    If intCode = 0 Then Return String.Empty

    Dim obj As clsGXT2042Codes = GetByCode(intCode)
    If obj IsNot Nothing Then Return obj.T2042CodeID

    For Each obj In GetStaticList()
      If obj.Code = intCode Then
        ' The object passed here is the cached seed entry, so Insert writes its generated ids onto
        ' the shared list item, and later callers see those ids on that item.
        If QuickInsert(obj) Is Nothing Then Return Nothing
        Return obj.T2042CodeID
      End If
    Next
    Return String.Empty
  End Function

  Public Shared Function GetStaticList() As List(Of clsGXT2042Codes)
    ' Builds the list on first use. Later calls return the same instance, so any change a caller
    ' makes to it changes the cache for everyone.
    If mlstStaticList Is Nothing Then LoadStaticList()
    Return mlstStaticList
  End Function

  ''' <summary>
  ''' Compares AccountType for exact equality and returns a new list on each call. The items in it
  ''' are still the cached objects. An empty strAccountType picks the entries stored with an empty
  ''' account type.
  ''' </summary>
  Public Shared Function GetStaticListByAccountType(ByVal strAccountType As String) As List(Of clsGXT2042Codes)
    If mlstStaticList Is Nothing Then LoadStaticList()

    Dim lst As New List(Of clsGXT2042Codes)
    For Each obj As clsGXT2042Codes In mlstStaticList
      If obj.AccountType = strAccountType Then lst.Add(obj)
    Next
    Return lst
  End Function

  ''' <summary>
  ''' Rebuilds the cache from scratch and replaces any earlier list. Each entry passes a code, the
  ''' result of Translate on an English and a French description, and an account type of "I", "E" or
  ''' empty. Translate runs only at load time, so the descriptions stay as they were when the list
  ''' was first built.
  ''' </summary>
  Private Shared Sub LoadStaticList()
    mlstStaticList = New List(Of clsGXT2042Codes)

    mlstStaticList.Add(New clsGXT2042Codes(9370, Translate("Other grains and oilseeds", "Autres des céréales et oléagineux"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9371, Translate("Wheat", "Blé"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9372, Translate("Oats", "Avoine"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9373, Translate("Barley", "Orge"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9374, Translate("Mixed Grains", "Céréales mélangées"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9375, Translate("Corn", "Mais"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9376, Translate("Canola", "Canola"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9377, Translate("Flaxseed", "Graines de lin"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9378, Translate("Soybeans", "Soja"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9420, Translate("Other crops", "Autres récoltes"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9421, Translate("Fruit", "Fruits"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9422, Translate("Potatoes", "Pommes de terre"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9423, Translate("Vegetables (excluding potatoes)", "Légumes (autres que les pommes de terre)"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9424, Translate("Tobacco", "Tabac"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9425, Translate("Greenhouse and nursery products", "Produits de serre et de pépinière"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9426, Translate("Forage crops", "Récoltes de fourrage ou semences"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9470, Translate("Livestock sold - other animal specialties", "Vente de bétail - Autres spécialités"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9471, Translate("Livestock sold - cattle", "Vente de bétail - Bovins"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9472, Translate("Livestock sold - swine", "Vente de bétail - Porcs"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9473, Translate("Livestock sold - poultry", "Vente de bétail - Volaille"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9474, Translate("Livestock sold - sheep and lambs", "Vente de bétail - Moutons et agreaux"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9476, Translate("Milk and cream (excluding dairy subsidies)", "Lait ou crème (sauf les subventions pour produits laitiers)"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9477, Translate("Eggs", "Oeufs"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9520, Translate("Other commodities", "Autres produits"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9540, Translate("Program payments - other payments", "Paiements provenant de programmes - Autres versements"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9541, Translate("Program payments - dairy subsidies", "Paiements provenant de programmes - Subventions pour produits laitiers"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9542, Translate("Program payments - crop insurance", "Paiements provenant de programmes - Assurance-récolte"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9570, Translate("Rebates", "Dégrèvements"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9600, Translate("Other income", "Autres revenus"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9601, Translate("Custom or contract work and machine rentals", "Travail à façon et à contrat et louage de machinerie"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9604, Translate("Insurance proceeds", "Produits d'assurance"), "I"))
    mlstStaticList.Add(New clsGXT2042Codes(9605, Translate("Patronage dividends", "Ristournes"), "I"))
    ' This entry and the others with an empty account type are skipped when filtering on "I" or
    ' "E", but they are still returned by GetStaticList and by the code lookup.
    mlstStaticList.Add(New clsGXT2042Codes(9659, Translate("Gross income", "Revenu brut"), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9661, Translate("Containers, twine and bailing wire", "Contenants et ficelles"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9662, Translate("Fertilizers and lime", "Engrais et chaux"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9663, Translate("Pesticides (herbicides, insecticides, fungicides)", "Pesticides (herbicides, insecticides, fongicides)"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9664, Translate("Seeds and plants", "Semences et plantes"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9711, Translate("Feed supplements, straw and bedding", "Fourrage, suppléments, paille et litière"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9712, Translate("Livestock purchased", "Achat de bétail"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9713, Translate("Veterinary fees, medicine and breeding fees", "Honoraires de vétérinaire, médicaments et droits de monte"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9760, Translate("Machinery expenses - repairs, licenses and insurance", "Dépenses de machinerie - Réparations, permis et assurances"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9764, Translate("Machinery expenses - gasoline, diesel fuel and oil", "Dépenses de machinerie - essence, carburan diesel et huile"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9790, Translate("Total other expenses", "Total des autres dépenses"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9795, Translate("Building and fence repairs", "Réparations de bâtiments ou de clôtures"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9796, Translate("Clearing, levelling and draining land", "Défrichage, nivellement ou drainage de terrains"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9797, Translate("Crop insurance, GRIP and stabilization premiums", "Primes d'assurance-récolte"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9798, Translate("Custom or contract work and machinery rental", "Travail à façon et à contrat et louage de machinerie"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9799, Translate("Electricity", "Électricité"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9802, Translate("Heating fuel", "Chauffage"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9803, Translate("Insurance program overpayment recapture", "Remboursement de paiements en trop provenant d'un programme d'assurance"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9804, Translate("Other insurance", "Autres assurances"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9805, Translate("Interest", "Intérêts"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9808, Translate("Office expenses", "Frais de bureau"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9809, Translate("Legal and accounting fees", "Frais comptables et juridiques"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9810, Translate("Property taxes", "Impôts fonciers"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9811, Translate("Rent (land, buildings, pasture)", "Loyers (terrains, bâtiments et pâturages)"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9814, Translate("Salaries, wages and benefits (including employer's contributions)", "Salaires, traitements et avantages (y compris les cotisations de l'employeur)"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9819, Translate("Motor vehicle expenses (not including CCA)", "Dépenses relatives aux véhicules à moteur (sans la DPA)"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9820, Translate("Small tools", "Petit outillage"), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9898, Translate("Total farm expenses", "Total des dépenses agricoles"), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9899, Translate("Net income (loss) before adjustments", "Revenu net (perte nette) avant rajustements"), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9935, Translate("Allowance on eligible capital property", "Déduction annuelle pour les immobilisations admissibles"), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9936, Translate("Capital cost allowance", "Déduction pour amortissement "), "E"))
    mlstStaticList.Add(New clsGXT2042Codes(9937, Translate("Mandatory inventory adjustment included in previous year", "Rajustement obligatoire de l'inventaire inclus dans l'année auparavant"), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9938, Translate("Optional inventory adjustment included in previous year", "Rajustement facultatif de l'inventaire inclus dans l'année auparavant"), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9941, Translate("Optional inventory adjustments include in current year", "Rajustement facultatif de l'inventaire inclus dans l'année fiscale "), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9942, Translate("Mandatory inventory adjustments included in current year", "Rajustement obligatoire de l'inventaire inclus dans l'année fiscale"), ""))
    mlstStaticList.Add(New clsGXT2042Codes(9946, Translate("Your net income (loss)", "Votre revenu net (perte nette)"), ""))

  End Sub


#End Region

End Class

End Namespace
