''' <summary>
''' Setup › Opening Balances, opened as its menu item opens it.
''' </summary>
Public Class OpeningBalanceTests

    ''' <summary>
    ''' Return on the menu item opens the screen on its key-down; the key-up then reaches the button
    ''' that has the focus (Save), which clicks only on a key that went down on it: the screen stays open.
    ''' </summary>
    <Fact>
    Public Sub MenusReturnKeyUpLeavesTheScreenOpen()
        Using objFile As New NewDataFile
            Using frm As New frmOpeningBalances
                ShowAndClose(frm, AddressOf frm.ShowDialog,
                             Sub()
                                 frm.btnSave.WindowTarget.OnMessage(Message.Create(frm.btnSave.Handle, &H101, New IntPtr(Keys.Enter), IntPtr.Zero))
                                 Assert.True(frm.Visible)
                             End Sub)
            End Using
        End Using
    End Sub

End Class
