Imports System.Globalization
Imports System.Threading

''' <summary>
''' Runs a block under a UI culture, as glbCulture.SetLanguage sets it when the user picks a
''' language, and puts the previous one back.
''' </summary>
Friend Class UICulture
    Implements IDisposable

    Private ReadOnly mculPrevious As CultureInfo = Thread.CurrentThread.CurrentUICulture

    Public Sub New(strName As String)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(strName)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentUICulture = mculPrevious
    End Sub
End Class
