Imports System.IO

''' <summary>
''' What a print job put on paper: the default printer is CUPS-PDF (README's install step), which
''' writes each job as a PDF into the printing user's ~/PDF. Returns the text (pdftotext) of the
''' PDF that the job wrote (laid out, or with -bbox each word with its place in points).
''' </summary>
Public Module PrintedPdf

    Public Function TextOf(ByVal subPrint As Action, Optional ByVal strOptions As String = "-layout") As String
        Dim strFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim datStart As Date = Date.Now.AddSeconds(-1)
        subPrint()
        Dim lngLength As Long = -1
        For intTry As Integer = 1 To 60
            Threading.Thread.Sleep(500)
            Dim objPdf As FileInfo = If(Directory.Exists(strFolder), New DirectoryInfo(strFolder).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= datStart).OrderBy(Function(f) f.LastWriteTime).LastOrDefault(), Nothing)
            If objPdf IsNot Nothing AndAlso objPdf.Length > 0 AndAlso objPdf.Length = lngLength Then
                Using objText As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", strOptions & " """ & objPdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Return objText.StandardOutput.ReadToEnd()
                End Using
            End If
            lngLength = If(objPdf Is Nothing, -1, objPdf.Length)
        Next
        Return "(no PDF written in " & strFolder & ")"
    End Function

    ''' <summary>TextOf a print that first shows the printer's pages in a print preview: once shown, the preview's Print is pressed.</summary>
    Public Function TextOfPreviewPrint(ByVal subPrint As Action) As String
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     For Each frmPreview In Application.OpenForms.OfType(Of PrintPreviewDialog)().Where(Function(f) f.Visible).ToList()
                                         frmPreview.Refresh()
                                         Dim bar = frmPreview.Controls.OfType(Of ToolBar)().First()
                                         GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                                         frmPreview.Close()
                                     Next
                                 End Sub
            tmr.Start()
            Return TextOf(subPrint)
        End Using
    End Function

End Module
