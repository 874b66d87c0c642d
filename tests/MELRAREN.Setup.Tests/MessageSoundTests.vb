''' <summary>
''' Every message box with an icon plays a system sound (frmMessageAutoSize). Under Mono with no
''' sound device each sound left a thread spinning; .ci/test and .ci/start send sound to a null
''' ALSA device (.ci/asound.conf).
''' </summary>
Public Class MessageSoundTests

    <Fact>
    Public Sub TenMessageBoxesLeaveTheProcessorIdle()
        Using objAnswer As New MessageAnswer(DialogResult.OK)
            For intBox As Integer = 1 To 10
                utlMsg.ShowErrorMessage(utlMsgBase.Common.ErPrintSetupIncomplete)
            Next
            Assert.Equal(10, objAnswer.Count)
        End Using
        Threading.Thread.Sleep(1000)
        Dim tsStart As TimeSpan = Process.GetCurrentProcess().TotalProcessorTime
        Threading.Thread.Sleep(2000)
        Assert.InRange((Process.GetCurrentProcess().TotalProcessorTime - tsStart).TotalSeconds, 0, 0.5)
    End Sub

End Class
