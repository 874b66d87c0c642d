Imports GARDENIA
Imports Xunit

''' <summary>
''' The picker's filter box hands its navigation keys on to the picker grid.
''' </summary>
Public Class FilterTests

    ''' <summary>
    ''' Subclassed only to reach the protected OnKeyDown; PressKey returns e.Handled, which the test
    ''' reads as "the key was passed on to the grid".
    ''' </summary>
    Private Class FilterUnderKeys
        Inherits AEGridFilter

        Public Function PressKey(intKeyData As Keys) As Boolean
            Dim e As New KeyEventArgs(intKeyData)
            OnKeyDown(e)
            Return e.Handled
        End Function
    End Class

    <Fact>
    Public Sub FilterBox_PassesNavigationKeysOn_HomeAndEndOnlyWithCtrl()
        Dim txt As New FilterUnderKeys
        Dim lstKeys As New List(Of Keys)
        AddHandler txt.AENavigate, Sub(s, e) lstKeys.Add(e.Key)

        Assert.True(txt.PressKey(Keys.Down))
        Assert.False(txt.PressKey(Keys.Home))
        ' Ctrl+End is handled, but AENavigate reports plain End without the Ctrl flag; Home alone
        ' and Left stay with the text box and raise nothing.
        Assert.True(txt.PressKey(Keys.Control Or Keys.End))
        Assert.False(txt.PressKey(Keys.Left))

        Assert.Equal(New List(Of Keys) From {Keys.Down, Keys.End}, lstKeys)
    End Sub

End Class
