Imports GARDENIA
Imports Xunit

''' <summary>
''' List items as the drop-downs and the picker list use them: the ID is the value, the text follows
''' the language.
''' </summary>
Public Class ListItemTests

    Private Shared Function AccountTypes() As List(Of AEListItemString)
        Return New List(Of AEListItemString) From {
            New AEListItemString("A", "Asset", "Actif"),
            New AEListItemString("L", "Liability", "Passif")}
    End Function

    <Fact>
    Public Sub DropDownString_KeepsTheItemID_AndShowsTheTextOfTheCurrentLanguage()
        Using New UICulture("en-CA")
            Dim cbo As New AEDropDownString
            cbo.AESetup(AccountTypes(), "L")

            Assert.Equal("L", cbo.AEValue)
            Assert.Equal("Liability", cbo.Text)
            Using New UICulture("fr-CA")
                ' The same selected item, read again after the language changed.
                Assert.Equal("L", cbo.AESelectedItem.ID)
                Assert.Equal("Passif", cbo.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DropDownInteger_CountItemsShowTheirNumber_AndAnUnknownIDIsRefused()
        ' The "show N transactions" list of the transaction history: items made from the ID alone.
        Dim lst As New List(Of AEListItemInteger)
        lst.AddRange({New AEListItemInteger(1), New AEListItemInteger(5), New AEListItemInteger(100)})
        Dim cbo As New AEDropDownInteger
        cbo.AESetup(lst, 100)

        Assert.Equal("100", cbo.Text)
        Assert.False(cbo.AETrySet(7))
        Assert.Equal(100, cbo.AEValue)
        Assert.True(cbo.AETrySet(5))
        Assert.Equal("5", cbo.Text)
    End Sub

    <Fact>
    Public Sub PickerList_SortsByTheTextOfTheCurrentLanguage()
        Dim lst As New List(Of AEListItemString) From {
            New AEListItemString("1", "Apple", "Pomme"),
            New AEListItemString("2", "Pear", "Abricot"),
            New AEListItemString("3", "Fig", "Figue")}

        Using New UICulture("en-CA")
            lst.Sort()
            Assert.Equal({"1", "3", "2"}, lst.Select(Function(x) x.ID))
        End Using
        Using New UICulture("fr-CA")
            lst.Sort()
            Assert.Equal({"2", "3", "1"}, lst.Select(Function(x) x.ID))
        End Using
    End Sub

End Class
