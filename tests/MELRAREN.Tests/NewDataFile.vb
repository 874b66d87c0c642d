Imports System.IO

''' <summary>
''' A data file made the way File > New makes it: AEDB.AEDatabase.Create, then
''' utlGXDatabase.OpenDatabase (which brings it to the program's schema version), then the new-file
''' wizard's mgrNewDatabase.CreateDataFile. Open as the program's main connection until disposed.
''' </summary>
Public Class NewDataFile
    Implements IDisposable

    Public ReadOnly Property FileName As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Tests." & Guid.NewGuid().ToString("N") & ".agex")

    Public Sub New(Optional ByVal strProvince As String = "AB")
        InstallCommonSettings()
        Assert.True(AEDB.AEDatabase.Create(FileName, "en", False), "AEDatabase.Create failed")
        Assert.True(utlGXDatabase.OpenDatabase(FileName, False, False), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Assert.True(New mgrNewDatabase().CreateDataFile(New Date(2025, 1, 1), New Date(2025, 12, 31), "Test Farm", strProvince, "S",
                                                        New ArrayList, New Dictionary(Of String, List(Of String)), New clsGXPreferences),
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
