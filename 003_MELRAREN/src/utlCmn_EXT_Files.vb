Imports C1.Win.C1FlexGrid

Partial Friend Class utlCmn

    ''' <summary>
    ''' Writes a clone of flx to a temporary spreadsheet, then opens it with the program associated
    ''' with the extension. Returns False only when every save attempt fails; other errors
    ''' propagate.
    ''' </summary>
    Public Shared Function SaveGridToExcel(ByVal flx As C1FlexGrid) As Boolean

        'save the grid to excel (or other incompatible program) and use the shell to open it in the user's default program for the file extension.

        Dim filPath As String
        Dim intX As Integer = 0

        Const intLoopLimit As Integer = 5

        filPath = System.IO.Path.ChangeExtension(System.IO.Path.Combine(System.IO.Path.GetTempPath, utlMsg.GetString(1031712111, "", "", "")), ".xlt")

        Try

            Cursor.Current = Cursors.WaitCursor

            ' Working on a clone keeps style and frozen-column changes off the grid on screen.
            Using clone = flx.Clone()

                For y As Integer = 0 To clone.Rows.Count - 1

                    For Each objColumn As Column In clone.Cols

                        Dim objRange As CellRange = clone.GetCellRange(y, objColumn.Index)

                        If objRange.StyleDisplay IsNot Nothing Then
                            ' White cell backgrounds become transparent, in the clone only.
                            If objRange.StyleDisplay.BackColor = Color.White Then
                                objRange.StyleDisplay.BackColor = Color.Transparent
                            End If
                        End If

                    Next

                Next

                'set the frozen columns to exlclude the ones that are not visible - catch up to built-in flaw of flexgrid (doesn't hide frozen rows)
                Dim intFrozen As Integer = clone.Cols.Frozen

                ' VisibleOnly leaves hidden columns out of the file, so hidden columns inside the
                ' frozen range are subtracted from the count.
                For i As Integer = 0 To clone.Cols.Frozen - 1
                    If Not clone.Cols(i).Visible Then intFrozen -= 1
                Next i

                clone.Cols.Frozen = intFrozen

                Do While True

                    Try

                        'filPath is the temporary file name used to 
                        'save the grid contents for use by Excel or another PC app.
                        clone.SaveExcel(filPath, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly Or FileFlags.AsDisplayed Or FileFlags.SaveMergedRanges Or FileFlags.LoadMergedRanges)

                        'Either there was no IO exception or 
                        'intX tells us how many times we've looped.
                        '------------------------------------------------------

                        'if the file (with name filPath has been created) then open it.
                        Exit Do


                    Catch exp As System.IO.IOException

                        ' On an IOException the save is retried under a new name with the counter
                        ' appended. After the plain name and suffixes 0 to 5 have all failed, the
                        ' error is recorded and False is returned.
                        If intX > intLoopLimit Then
                            'If you get no file after intLoopLimit times looping, 
                            'we can't go on so exit the routine.
                            '------------------------------------------------------
                            'Report an error.
                            glbError.SetError(-1267196985, filPath, "", "")
                            'Exit the routine and don't open any spreadsheet.
                            Return False
                        Else

                            'Form the new file name by appending the loop counter to it.
                            filPath = System.IO.Path.ChangeExtension(System.IO.Path.Combine(System.IO.Path.GetTempPath, utlMsg.GetString(1031712111, "", "", "") & intX), ".xlt")
                            intX = intX + 1
                        End If

                    End Try

                Loop

            End Using

            'If the initial save of the flex to our excel/other file or if the subsequent saves
            'worked, then open the flex data.
            '--------------------------------
            If System.IO.File.Exists(filPath) Then

                'Open the destination excel workbook.
                '------------------------------------
                Dim siStart As New ProcessStartInfo(filPath)
                ' UseShellExecute lets a document path, not an executable, be started. ErrorDialog
                ' shows the system message when no program can open it.
                siStart.UseShellExecute = True
                siStart.ErrorDialog = True

                Process.Start(siStart)

            End If

        Finally

            ' The cursor is restored however the method ends.
            Cursor.Current = Cursors.Default

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Prints flx in landscape after a page-setup dialog. The preview is shown only when that
    ''' dialog is confirmed. Always returns True.
    ''' </summary>
    Public Shared Function PrintGrid(ByVal flx As C1FlexGrid) As Boolean

        With flx.PrintParameters.PrintDocument.DefaultPageSettings
            .Landscape = True
            ' Margins are in hundredths of an inch: 0.75 in at top and bottom, 0.5 in at the
            ' sides.
            .Margins.Top = 75
            .Margins.Bottom = 75
            .Margins.Left = 50
            .Margins.Right = 50
        End With

        With flx.PrintParameters
            .HeaderFont = New Drawing.Font("Arial", 12, FontStyle.Bold)
            .FooterFont = New Drawing.Font("Arial", 8, FontStyle.Regular)
        End With

        Using PageSetupDialog1 As New PageSetupDialog()

            PageSetupDialog1.Document = flx.PrintParameters.PrintDocument

            'Popup PageSetup
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then

                Using ppd As New PrintPreviewDialog

                    ppd.Document = flx.PrintParameters.PrintDocument

                    'PrintPreview
                    ppd.ShowDialog()

                End Using

            End If

        End Using

        Return True

    End Function

#Region "File Size"

    Public Enum enmFileSizeSuffix

        ''' <summary>
        ''' Closest is -1 so that B to YB equal their power of 1024, which FormatFileSize uses
        ''' directly.
        ''' </summary>
        Closest = -1
        B
        KB
        MB
        GB
        TB
        PB
        EB
        ZB
        YB

    End Enum

#End Region


End Class
