Imports System.IO

''' <summary>
''' File > New: AEDatabase.Create makes a data file with prvDbCreate's schema, which AEDB's own
''' classes then read and write.
''' </summary>
Public Class NewDataFileTests
    Implements IDisposable

    Private ReadOnly mstrFile As String = Path.Combine(Path.GetTempPath(), "AEDB.Tests." & Guid.NewGuid().ToString("N") & ".agex")

    ''' <summary>Opens the file as the current connection, as the prv classes expect.</summary>
    Private Sub OpenFile()
        Dim objHelper As New clsDbHelper
        objHelper.OpenConnection(mstrFile)
        glbConnections.AddConnection("test", objHelper)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If glbConnections.Connection("test") IsNot Nothing Then glbConnections.Connection("test").CloseConnection()
        glbConnections.RemoveConnection("test")
        prvGXSystemSettings.ResetRecord()
        If File.Exists(mstrFile) Then File.Delete(mstrFile)
    End Sub

    <Fact>
    Public Sub CreateMakesAFileOfSchema201304WithEveryTable()
        Assert.True(AEDatabase.Create(mstrFile, "en", False), glbError.ErrorExpMessage)
        Assert.True(File.Exists(mstrFile))

        OpenFile()
        Dim objSettings As clsGXSystemSettings = prvGXSystemSettings.GetRecord()
        Assert.Equal(201304, objSettings.VersionNumber)
        Assert.False(objSettings.IsSample)
        For Each strTable As String In [Enum].GetNames(GetType(mgrDbCommon.genmTable))
            Assert.Equal(If(strTable = "SystemSettings", 1, 0), glbConnections.Connection.Count("[" & strTable & "]", ""))
        Next
    End Sub

End Class
