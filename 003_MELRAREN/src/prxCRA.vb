Option Strict On
Option Explicit On

Imports AEF.GlobalErrors
Imports System.IO
Imports System.Xml
Imports MELRAREN.Reports

''' <summary>
''' This class contains the APPCS provincial personal rates and variables,
''' the CCA schedule, and the AIIP factors.
''' </summary>
Friend Class prxCRA

#Region "private variables"

    ''' <summary>
    ''' Shared across all calls and filled lazily by LoadXMLData.
    ''' </summary>
    Private Shared mds As DataSet

    'captions which should match Tax XML column captions

    Private Const mcstrID As String = "ID"
    Private Const mcstrVersion As String = "Version"
    ''' <summary>
    ''' Resolved once, when the class is first used.
    ''' </summary>
    Private Shared ReadOnly mcstrCRAXmlPath As String = utlLocal.GetCommonSettingsPath("CRA.xml", True)

#End Region

    ''' <summary>
    ''' Check whether system has a version of CRA tables (i.e., with WCB max field).  Used for 'safety' check that CRA XML upgrade has occurred.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function HasVersions() As Boolean

        'There must be at least one version
        Return GetVersions("FD").Count > 0

    End Function

    ''' <summary>
    ''' Gets the latest version of CRA tables
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Assume that the CRA table must have at least one version which is acceptable (i.e., with WCB max field present).</remarks>
    Public Shared Function LatestVersion() As Date

        'assume that the first province (Federal government which has no PST) is "always" present in the CRA tables.
        Return XmlConvert.ToDateTime(GetVersionForDate("FD", Nothing), XmlDateTimeSerializationMode.RoundtripKind)

    End Function

    ''' <summary>
    ''' </summary>
    Public Shared Function GetCRA(ByVal strProvince As String, ByVal dteDate As Date) As clsCRA

        'This is used by Paycast when other versions are displayed. We don't do it 
        'here because paycast will be running with a different UICulture then any other
        'EXCEPT if someone runs Paycast and WC simulateneously which they really shouldn't.
        Dim wasNonNeutral As Boolean = False
        Try
            ' Parsing and conversions must run under the neutral culture so values with '.'
            ' decimals in the XML read the same in every UI language; wasNonNeutral records
            ' whether this call changed it.
            If glbCulture.IsNeutral = False Then
                glbCulture.SetCultureNeutral()
                wasNonNeutral = True
            End If

            Dim tbl As DataTable = GetPersonalRates()
            If tbl IsNot Nothing Then
                ' Passing True raises the not-exact warning, but the latest version is still
                ' returned and mapped.
                Dim strVersion As String = GetVersionForDate(strProvince, dteDate, True)
                Return MapCRA(tbl, strVersion, strProvince)
            End If

            Return Nothing
        Catch
            ' Any failure here yields Nothing without recording an error, unlike the other
            ' lookups, which call SetError.
            Return Nothing
        Finally
            ' Restore only what this call changed. MapCRA sees the culture already neutral, so it
            ' leaves the restore to this outer call.
            If wasNonNeutral Then
                glbCulture.SetCultureNormal()
            End If
        End Try
    End Function

    ''' <summary>
    ''' </summary>
    Public Shared Function GetStarterTaxRatesByProvince(ByVal strProvince As String) As clsStarterTaxRates
        'This is used by Paycast when other versions are displayed. We don't do it 
        'here because paycast will be running with a different UICulture then any other
        'EXCEPT if someone runs Paycast and WC simulateneously which they really shouldn't.
        Dim wasNonNeutral As Boolean = False
        Try
            If glbCulture.IsNeutral = False Then
                glbCulture.SetCultureNeutral()
                wasNonNeutral = True
            End If
            ' The first row whose ProvinceName matches wins; this table has no version or date, so
            ' there is one rate set per province.
            For Each row As DataRow In GetSalesTaxRates.Rows
                If row("ProvinceName").ToString = strProvince Then
                    Return New clsStarterTaxRates With {
                        .ProvinceName = CStr(row("ProvinceName")),
                        .GSTRate = CDec(row("GSTRate")),
                        .PSTRate = CDec(row("PSTRate")),
                        .PSTBasis = CStr(row("PSTBasis")),
                        .PSTDetail = CStr(row("PSTDetail")),
                        .GSTName = CStr(row("GSTName")),
                        .PSTName = CStr(row("PSTName"))
                    }
                End If
            Next
        Catch ex As Exception
            SetError(ex)
        Finally
            If wasNonNeutral Then
                glbCulture.SetCultureNormal()
            End If
        End Try

        ' Reached when no province matches or an error was recorded above.
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns a class which contains information about the ccaClass
    ''' specified by strClassNumber.
    ''' </summary>
    ''' <returns>clsGXCCAScheduleRates - a class with information from the ccaclass</returns>
    Public Shared Function GetCCAScheduleRatesByClassNumber(
            ByVal strClassNumber As String,
            dtmPurchaseDate As Date
        ) As clsGXCCAScheduleRates

        Dim wasNonNeutral As Boolean = False

        Try
            ' load the xml data

            ' We don't want this number to be translated
            If glbCulture.IsNeutral = False Then
                glbCulture.SetCultureNeutral()
                wasNonNeutral = True
            End If

            ' try to check for a "X.Y" for classnumbers like "8.1"
            If strClassNumber <> "10.1" AndAlso InStr(strClassNumber, ".") > 0 Then
                ' Class numbers are cut at the first dot, e.g. "8.1" becomes "8". Only "10.1" is
                ' kept whole as its own class.
                strClassNumber = strClassNumber.Substring(0, InStr(strClassNumber, ".") - 1)
            End If

            Dim matchingRatesByNewestFirst As New List(Of clsGXCCAScheduleRates)
            For Each pclsRowOld As DataRow In GetCCAScheduleRates().Rows
                If pclsRowOld.GetValue(Of String)("ClassNumber") = strClassNumber Then
                    matchingRatesByNewestFirst.Add(
                        New clsGXCCAScheduleRates(
                            pclsRowOld.GetValue(Of Date)("EffectiveDate"),
                            pclsRowOld.GetValue(Of String)("ClassNumber"),
                            pclsRowOld.GetValue(Of Decimal)("MaximumRate"),
                            pclsRowOld.GetValue(Of Decimal)("MaximumCost")
                        )
                    )
                End If
            Next

            If matchingRatesByNewestFirst.Count = 0 Then
                ' An unknown class gives a blank entry dated 1900-01-01 with zero rate and cost
                ' rather than Nothing, so callers need no null check.
                Return New clsGXCCAScheduleRates(
                    New Date(1900, 1, 1),
                    strClassNumber,
                    0,
                    0
                )
            ElseIf dtmPurchaseDate = Nothing Then
                ' A purchase date equal to Date's default (Nothing) takes the first matching row
                ' in file order, not the newest by EffectiveDate.
                Return matchingRatesByNewestFirst.First()
            Else
                ' This picks the newest rate in effect on the purchase date. E.g. with rows
                ' effective 2000-01-01 and 2019-11-21, a purchase on 2018-06-01 gets the 2000 row.
                ' A date earlier than every row makes First throw; SetError records it and the
                ' blank entry below is returned.
                Return matchingRatesByNewestFirst.OrderByDescending(
                    Function(x) x.EffectiveDate
                ).First(
                    Function(x) dtmPurchaseDate >= x.EffectiveDate
                )
            End If

        Catch ex As Exception
            SetError(ex)
        Finally
            ' reset the culture
            If wasNonNeutral Then
                glbCulture.SetCultureNormal()
            End If
        End Try

        ' blank as a last result
        Return New clsGXCCAScheduleRates(
            New Date(1900, 1, 1),
            strClassNumber,
            0,
            0
        )

    End Function

    ''' <summary>
    ''' Returns the CCA Advance In Intended Purchase Factor.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetCCAAIIPFactorByClassNumber(ByVal strClassNumber As String) As Decimal

        Dim wasNonNeutral As Boolean = False

        ' Decimal Nothing is 0, so with neither a match nor a "Default" row the factor is zero.
        Dim defaultValue As Decimal = Nothing
        Dim row As DataRow

        Try
            ' load the xml data

            ' We don't want this number to be translated
            If glbCulture.IsNeutral = False Then
                glbCulture.SetCultureNeutral()
                wasNonNeutral = True
            End If

            For Each row In GetCCAAIIPFactors().Rows
                If row.GetValue(Of String)("ClassNumber") = strClassNumber Then
                    Return row.GetValue(Of Decimal)("Factor")
                ElseIf row.GetValue(Of String)("ClassNumber") = "Default" Then
                    ' The "Default" row may sit anywhere in the table; it is remembered and used
                    ' only if no row matches exactly.
                    defaultValue = row.GetValue(Of Decimal)("Factor")
                End If
            Next

        Catch ex As Exception
            SetError(ex)
        Finally
            ' reset the culture
            If wasNonNeutral Then
                glbCulture.SetCultureNormal()
            End If
        End Try

        ' return the default value as a last result
        Return defaultValue

    End Function

    Public Shared Function GetCCAAIIPPhaseFactorByClassNumber(ByVal strClassNumber As String) As Decimal

        Dim wasNonNeutral As Boolean = False

        ' There is no "Default" row fallback for the phase factor; an unmatched class gives 0.
        Dim defaultValue As Decimal = Nothing
        Dim row As DataRow

        Try
            ' load the xml data

            ' We don't want this number to be translated
            If glbCulture.IsNeutral = False Then
                glbCulture.SetCultureNeutral()
                wasNonNeutral = True
            End If

            For Each row In GetCCAAIIPFactors().Rows
                If row.GetValue(Of String)("ClassNumber") = strClassNumber Then

                    Return row.GetValue(Of Decimal)("PhaseFactor")

                End If
            Next

        Catch ex As Exception
            SetError(ex)
        Finally
            ' reset the culture
            If wasNonNeutral Then
                glbCulture.SetCultureNormal()
            End If
        End Try

        ' return the default value as a last result
        Return defaultValue

    End Function

    ''' <summary>
    ''' </summary>
    Private Shared Function LoadXMLData() As Boolean
        Try
            ' The file is read once per process and the DataSet is shared by every lookup. Nothing
            ' here reloads it, so edits to the file are not seen until the process restarts.
            If mds Is Nothing Then
                mds = New DataSet
                mds.ReadXml(mcstrCRAXmlPath)
            End If

        Catch ex As System.IO.DirectoryNotFoundException
            ' Clearing the cache on a missing folder or file means the next lookup retries the
            ' read instead of using an empty DataSet.
            mds = Nothing
            SetError(367394272, mcstrCRAXmlPath)
            Return False

        Catch ex As FileNotFoundException
            mds = Nothing
            SetError(367394272, mcstrCRAXmlPath)
            Return False

        Catch ex As Exception
            mds = Nothing
            Throw

        End Try

        ' Also True when the data was already cached from an earlier call.
        Return True

    End Function


    ''' <summary>
    ''' </summary>
    Private Shared Function GetPersonalRates() As DataTable

        If LoadXMLData() Then
            ' DataSet.Tables returns Nothing when the file has no element with this name.
            Return mds.Tables("PersonalRatesAndVariables")
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' </summary>
    Private Shared Function GetSalesTaxRates() As DataTable

        If LoadXMLData() Then
            Return mds.Tables("CurrentSalesTaxRates")
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' </summary>
    Private Shared Function GetCCAScheduleRates() As DataTable

        If LoadXMLData() Then
            Return mds.Tables("CurrentCCAScheduleRates")
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' </summary>
    Private Shared Function GetCCAAIIPFactors() As DataTable
        If LoadXMLData() Then
            Return mds.Tables("CurrentCCAAIIPFactors")
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns a version for the given date (exact match or the best match).
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetVersionForDate(
            ByVal strProv As String,
            ByVal dteDate As Date?,
            Optional ByVal blnWarnIfNotExact As Boolean = False
        ) As String

        Dim lst As List(Of String) = GetVersions(strProv)

        ' An empty string signals that the province has no versions at all.
        If lst.Count = 0 Then
            'must have at least one version
            Return String.Empty
        End If

        ' Nothing means "newest": the list is ascending, so the last entry is the latest version.
        If dteDate Is Nothing Then
            Return lst(lst.Count - 1)
        End If

        Dim dteStart As Date, dteEnd As Date
        Try
            ' look for a version for given period
            For index As Integer = 0 To lst.Count - 2
                ' Each version string must begin with a 10-character date that CDate can parse
                ' under the current culture.
                dteStart = CDate(lst(index).Substring(0, 10))
                dteEnd = CDate(lst(index + 1).Substring(0, 10))

                ' see if date is between current and next date
                If dteDate.Value < dteStart Then
                    ' A date before the earliest version matches nothing; it falls through to the
                    ' warning and the latest version.
                    Exit Try
                End If

                ' Each version covers the half-open span from its own start up to the next
                ' version's start. E.g. with versions 2020-01-01 and 2020-07-01, the date
                ' 2020-06-30 maps to the first version and 2020-07-01 maps to the second.
                If dteDate.Value >= dteStart And dteDate.Value < dteEnd Then
                    Return lst(index)
                End If
            Next

            dteStart = CDate(lst(lst.Count - 1).Substring(0, 10))

            ' see if date matches last date
            If dteDate.Value = dteStart Then
                Return lst(lst.Count - 1)
            End If

            ' see if last version is the same time period (ex. Jan-Jun 2007)
            If dteDate.Value.Year = dteStart.Year Then
                ' The last version has no successor, so it is treated as covering its own
                ' half-year (Jan–Jun or Jul–Dec). E.g. a last version of 2007-01-01 covers
                ' 2007-03-15 but not 2007-08-01.
                If dteStart.Month <= 6 And dteDate.Value.Month <= 6 Then
                    Return lst(lst.Count - 1)

                ElseIf dteStart.Month >= 7 And dteDate.Value.Month >= 7 Then
                    Return lst(lst.Count - 1)

                End If
            End If

        Catch ex As Exception
            'return most up-to-date if an error occurs

        End Try

        If blnWarnIfNotExact Then
            ' The warning shows the covered range from the first version's date to the end of the
            ' last version's half-year; the latest version is returned anyway.
            SetError(-1012104016, CoverageStartDate(lst).ToShortDateString,
                CoverageEndDate(lst).ToShortDateString)
        End If

        ' This is the fallback for out-of-range dates and parse errors alike: the most recent
        ' version.
        Return lst(lst.Count - 1)

    End Function


    ''' <summary>
    ''' Get list of versions (sorted ascending).
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetVersions(ByVal strProv As String) As List(Of String)

        Dim lst As New List(Of String)
        Dim tbl As DataTable = GetPersonalRates()

        If tbl IsNot Nothing Then
            Dim strLast As String = String.Empty

            ' The rows are filtered by province ID and sorted by the Version column. Equal
            ' versions are therefore adjacent, so comparing with the previous entry is enough to
            ' drop duplicates.
            Dim filter As String = String.Format("{0} = '{1}'", mcstrID, strProv)
            For Each row As DataRow In tbl.Select(filter, mcstrVersion)
                If strLast <> row(mcstrVersion).ToString() Then
                    lst.Add(row(mcstrVersion).ToString())
                    strLast = row(mcstrVersion).ToString()
                End If
            Next

        End If

        Return lst

    End Function
    ''' <summary>
    ''' Get the start date for CRA table based on input list of versions
    ''' </summary>
    ''' <param name="lst">List of string</param>
    ''' <returns>Start date</returns>
    ''' <remarks></remarks>
    Private Shared Function CoverageStartDate(ByVal lst As List(Of String)) As Date
        If lst.Count = 0 Then
            Return Date.MinValue
        Else
            ' Versions are parsed as XML dates, keeping any time-zone kind written in the file.
            Return XmlConvert.ToDateTime(lst(0), XmlDateTimeSerializationMode.RoundtripKind)
        End If
    End Function

    ''' <summary>
    ''' Get the end date for CRA table based on input list of versions
    ''' </summary>
    ''' <param name="lst">List of string</param>
    ''' <returns>End date</returns>
    ''' <remarks></remarks>
    Private Shared Function CoverageEndDate(ByVal lst As List(Of String)) As Date
        If lst.Count = 0 Then
            Return Date.MinValue
        Else
            ' The end is the close of the last version's half-year. E.g. a last version of
            ' 2007-07-01 gives 2007-12-31, and 2007-01-01 gives 2007-06-30.
            Dim lastDate As Date = XmlConvert.ToDateTime(lst(lst.Count - 1), XmlDateTimeSerializationMode.RoundtripKind)
            'Return June 30/Dec 31 with year of last date
            Return If(lastDate.Month <= 6,
                New Date(lastDate.Year, 6, 30),
                New Date(lastDate.Year, 12, 31))
        End If
    End Function

    ''' <summary>
    ''' </summary>
    Private Shared Function MapCRA(ByRef tbl As DataTable, ByVal strVersion As String, ByVal strProvince As String) As clsCRA

        Dim wasNonNeutral As Boolean = False
        Dim cra2 As clsCRA = Nothing

        Try
            'force to invariant culture otherwise we
            'may have problems with decimal points ',' or '.'
            If glbCulture.IsNeutral = False Then
                glbCulture.SetCultureNeutral()
                wasNonNeutral = True
            End If

            For Each row As DataRow In tbl.Rows

                ' Both version and province must match. Every column read below must exist and
                ' convert to Decimal, or the whole lookup returns Nothing.
                If row(mcstrVersion).ToString = strVersion And _
                    row(mcstrID).ToString = strProvince Then

                    cra2 = New clsCRA
                    cra2.Version = row(mcstrVersion).ToString
                    cra2.ID = row(mcstrID).ToString
                    cra2.CPPMaxContribution = CDec(row("CPPMaxContribution"))
                    cra2.CPPRate = CDec(row("CPPRate"))
                    cra2.CPPBaseMaxContribution = CDec(row("CPPBaseMaxContribution"))
                    cra2.CPPBaseRate = CDec(row("CPPBaseRate"))
                    cra2.CPPBasicExemption = CDec(row("CPPBasicExemption"))
                    cra2.CPPEarningsMax = CDec(row("CPPEarningsMax"))
                    cra2.CPP2MaxContribution = CDec(row("CPP2MaxContribution"))
                    cra2.CPP2Rate = CDec(row("CPP2Rate"))
                    cra2.CPP2EarningsMax = CDec(row("CPP2EarningsMax"))
                    cra2.EIMaxT4Contribution = CDec(row("EIMaxT4Contribution"))
                    cra2.EIPremiumRate = CDec(row("EIPremiumRate"))

                    cra2.Basis = row("Basis").ToString
                    cra2.Rate1 = CDec(row("Rate1"))
                    cra2.K1 = CDec(row("K1"))
                    cra2.Over1 = CDec(row("Over1"))
                    cra2.Rate2 = CDec(row("Rate2"))
                    cra2.K2 = CDec(row("K2"))
                    cra2.Over2 = CDec(row("Over2"))
                    cra2.Rate3 = CDec(row("Rate3"))
                    cra2.K3 = CDec(row("K3"))
                    cra2.Over3 = CDec(row("Over3"))
                    cra2.Rate4 = CDec(row("Rate4"))
                    cra2.K4 = CDec(row("K4"))
                    cra2.Over4 = CDec(row("Over4"))
                    cra2.Rate5 = CDec(row("Rate5"))
                    cra2.K5 = CDec(row("K5"))
                    cra2.Over5 = CDec(row("Over5"))
                    cra2.Rate6 = CDec(row("Rate6"))
                    cra2.K6 = CDec(row("K6"))
                    cra2.Over6 = CDec(row("Over6"))
                    cra2.Rate7 = CDec(row("Rate7"))
                    cra2.K7 = CDec(row("K7"))
                    cra2.Over7 = CDec(row("Over7"))
                    cra2.Rate8 = CDec(row("Rate8"))
                    cra2.K8 = CDec(row("K8"))
                    cra2.Over8 = CDec(row("Over8"))
                    cra2.SurtaxRate1 = CDec(row("SurtaxRate1"))
                    cra2.SurtaxOver1 = CDec(row("SurtaxOver1"))
                    cra2.SurtaxRate2 = CDec(row("SurtaxRate2"))
                    cra2.SurtaxOver2 = CDec(row("SurtaxOver2"))
                    cra2.SurtaxRate3 = CDec(row("SurtaxRate3"))
                    cra2.SurtaxOver3 = CDec(row("SurtaxOver3"))
                    cra2.HSFUseMin = CDec(row("HSFUseMin"))
                    cra2.HSFMinRate = CDec(row("HSFMinRate"))
                    cra2.HSFUseMax = CDec(row("HSFUseMax"))
                    cra2.HSFMaxRate = CDec(row("HSFMaxRate"))
                    cra2.HSFVariableBase = CDec(row("HSFVariableBase"))
                    cra2.HSFVariableMultiplier = CDec(row("HSFVariableMultiplier"))

                    cra2.HealthBase1 = CDec(row("HealthBase1"))
                    cra2.HealthRate1 = CDec(row("HealthRate1"))
                    cra2.HealthOver1 = CDec(row("HealthOver1"))
                    cra2.HealthMax1 = CDec(row("HealthMax1"))
                    cra2.HealthBase2 = CDec(row("HealthBase2"))
                    cra2.HealthRate2 = CDec(row("HealthRate2"))
                    cra2.HealthOver2 = CDec(row("HealthOver2"))
                    cra2.HealthMax2 = CDec(row("HealthMax2"))
                    cra2.HealthBase3 = CDec(row("HealthBase3"))
                    cra2.HealthRate3 = CDec(row("HealthRate3"))
                    cra2.HealthOver3 = CDec(row("HealthOver3"))
                    cra2.HealthMax3 = CDec(row("HealthMax3"))
                    cra2.HealthBase4 = CDec(row("HealthBase4"))
                    cra2.HealthRate4 = CDec(row("HealthRate4"))
                    cra2.HealthOver4 = CDec(row("HealthOver4"))
                    cra2.HealthMax4 = CDec(row("HealthMax4"))
                    cra2.HealthBase5 = CDec(row("HealthBase5"))
                    cra2.HealthRate5 = CDec(row("HealthRate5"))
                    cra2.HealthOver5 = CDec(row("HealthOver5"))
                    cra2.HealthMax5 = CDec(row("HealthMax5"))
                    cra2.HealthBase6 = CDec(row("HealthBase6"))
                    cra2.HealthRate6 = CDec(row("HealthRate6"))
                    cra2.HealthOver6 = CDec(row("HealthOver6"))
                    cra2.HealthMax6 = CDec(row("HealthMax6"))
                    cra2.HealthBase7 = CDec(row("HealthBase7"))
                    cra2.HealthRate7 = CDec(row("HealthRate7"))
                    cra2.HealthOver7 = CDec(row("HealthOver7"))
                    cra2.HealthMax7 = CDec(row("HealthMax7"))
                    cra2.HealthBase8 = CDec(row("HealthBase8"))
                    cra2.HealthRate8 = CDec(row("HealthRate8"))
                    cra2.HealthOver8 = CDec(row("HealthOver8"))
                    cra2.HealthMax8 = CDec(row("HealthMax8"))
                    cra2.HealthBase9 = CDec(row("HealthBase9"))
                    cra2.HealthRate9 = CDec(row("HealthRate9"))
                    cra2.HealthOver9 = CDec(row("HealthOver9"))
                    cra2.HealthMax9 = CDec(row("HealthMax9"))
                    cra2.HealthBase10 = CDec(row("HealthBase10"))
                    cra2.HealthRate10 = CDec(row("HealthRate10"))
                    cra2.HealthOver10 = CDec(row("HealthOver10"))
                    cra2.HealthMax10 = CDec(row("HealthMax10"))
                    cra2.HealthBase11 = CDec(row("HealthBase11"))
                    cra2.HealthRate11 = CDec(row("HealthRate11"))
                    cra2.HealthOver11 = CDec(row("HealthOver11"))
                    cra2.HealthMax11 = CDec(row("HealthMax11"))
                    cra2.HealthBase12 = CDec(row("HealthBase12"))
                    cra2.HealthRate12 = CDec(row("HealthRate12"))
                    cra2.HealthOver12 = CDec(row("HealthOver12"))
                    cra2.HealthMax12 = CDec(row("HealthMax12"))
                    cra2.HealthBase13 = CDec(row("HealthBase13"))
                    cra2.HealthRate13 = CDec(row("HealthRate13"))
                    cra2.HealthOver13 = CDec(row("HealthOver13"))
                    cra2.HealthMax13 = CDec(row("HealthMax13"))
                    cra2.HealthBase14 = CDec(row("HealthBase14"))
                    cra2.HealthRate14 = CDec(row("HealthRate14"))
                    cra2.HealthOver14 = CDec(row("HealthOver14"))
                    cra2.HealthMax14 = CDec(row("HealthMax14"))
                    cra2.HealthBase15 = CDec(row("HealthBase15"))
                    cra2.HealthRate15 = CDec(row("HealthRate15"))
                    cra2.HealthOver15 = CDec(row("HealthOver15"))
                    cra2.HealthMax15 = CDec(row("HealthMax15"))
                    cra2.HealthBase16 = CDec(row("HealthBase16"))
                    cra2.HealthRate16 = CDec(row("HealthRate16"))
                    cra2.HealthOver16 = CDec(row("HealthOver16"))
                    cra2.HealthMax16 = CDec(row("HealthMax16"))
                    cra2.HealthBase17 = CDec(row("HealthBase17"))
                    cra2.HealthRate17 = CDec(row("HealthRate17"))
                    cra2.HealthOver17 = CDec(row("HealthOver17"))
                    cra2.HealthMax17 = CDec(row("HealthMax17"))
                    cra2.HealthBase18 = CDec(row("HealthBase18"))
                    cra2.HealthRate18 = CDec(row("HealthRate18"))
                    cra2.HealthOver18 = CDec(row("HealthOver18"))
                    cra2.HealthMax18 = CDec(row("HealthMax18"))
                    cra2.HealthBase19 = CDec(row("HealthBase19"))
                    cra2.HealthRate19 = CDec(row("HealthRate19"))
                    cra2.HealthOver19 = CDec(row("HealthOver19"))
                    cra2.HealthMax19 = CDec(row("HealthMax19"))

                    cra2.SFactor = CDec(row("SFactor"))
                    cra2.SFactor2 = CDec(row("SFactor2"))
                    cra2.SFactor3 = CDec(row("SFactor3"))
                    cra2.PPIPMaxT4Contribution = CDec(row("PPIPMaxT4Contribution"))
                    cra2.PPIPPremiumRate = CDec(row("PPIPPremiumRate"))

                    cra2.CECRate = CDec(row("CECRate"))
                    cra2.CECMax = CDec(row("CECMax"))

                    cra2.IndexFactor = CDec(row("IndexFactor"))
                    cra2.WCBMax = CDec(row("WCBMax"))

                    cra2.EIEarningsMax = CDec(row("EIEarningsMax"))
                    cra2.PPIPEarningsMax = CDec(row("PPIPEarningsMax"))

                    ' The first matching row wins; any later duplicate of the same version and
                    ' province is ignored.
                    Exit For
                End If
            Next

            If wasNonNeutral Then
                glbCulture.SetCultureNormal()
            End If

            Return cra2

        Catch ex As Exception
            SetError(ex)
        Finally
            'force to gui language 
            If wasNonNeutral Then
                glbCulture.SetCultureNormal()
            End If
        End Try

        Return Nothing

    End Function


End Class
