Imports System.IO

''' <summary>
''' A data file made the way File > New makes it: AEDB.AEDatabase.Create, then
''' utlGXDatabase.OpenDatabase (which brings it to the program's schema version), then the new-file
''' wizard's mgrNewDatabase.CreateDataFile. Open as the program's main connection until disposed.
''' </summary>
Public Class NewDataFile
    Implements IDisposable

    Public ReadOnly Property FileName As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Tests." & Guid.NewGuid().ToString("N") & ".agex")

    Public Sub New(Optional ByVal strProvince As String = "AB", Optional ByVal strCategory As String = "A")
        InstallCommonSettings()
        ' The program's startup (MyApplication_Startup) sets the language before any file is made.
        Assert.True(glbCulture.SetLanguage("en"), glbError.ErrorMessage)
        Assert.True(AEDB.AEDatabase.Create(FileName, "en", False), "AEDatabase.Create failed")
        Assert.True(utlGXDatabase.OpenDatabase(FileName, False, False), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        ' The wizard's Save with one starter category checked and all its commodities picked (as its
        ' test setup picks them); a category with commodities needs at least one selected.
        Dim objStarter As New mgrNewDatabase
        Dim dicCommodities As New Dictionary(Of String, List(Of String))
        Dim lstCommodities As List(Of String) = objStarter.GetStarterCommoditiesForCategory(strCategory)
        If lstCommodities.Count > 0 Then dicCommodities.Add(strCategory, lstCommodities)
        Assert.True(objStarter.CreateDataFile(New Date(2025, 1, 1), New Date(2025, 12, 31), "Test Farm", strProvince, "S",
                                              New ArrayList From {strCategory}, dicCommodities, New clsGXPreferences),
                    glbError.ErrorMessage & " " & glbError.ExceptionMessage)
    End Sub

    ''' <summary>
    ''' The payroll rate tables that ship beside the program go to the common settings folder,
    ''' where prxCRA reads them (an installed program has them there).
    ''' </summary>
    Public Shared Sub InstallCommonSettings()
        Dim strTarget As String = utlLocal.GetCommonSettingsPath("CRA.xml", True)
        If Not File.Exists(strTarget) Then
            Directory.CreateDirectory(Path.GetDirectoryName(strTarget))
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "CRA.xml"), strTarget)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        utlGXDatabase.CloseDatabase()
        If File.Exists(FileName) Then File.Delete(FileName)
    End Sub

End Class
