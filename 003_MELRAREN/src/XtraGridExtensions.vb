' Exports a grid view to a spreadsheet file in the temp folder and opens it with the program the
' shell associates with that extension. A counter is appended to a message string to form the file
' name.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports System.IO
Imports System.Runtime.CompilerServices

Module XtraGridExtensions
    ''' <summary>
    ''' Open a view in Excel
    ''' </summary>
    <Extension()> _
    Public Sub OpenInExcel(ByVal view As BaseView)
        Dim strFileName As String
        Dim i As Integer = 0
        ' Counts upward until a name is free: if name0 and name1 already exist, the file becomes
        ' name2.
        Do
            strFileName = Path.ChangeExtension(Path.Combine(Path.GetTempPath, utlMsg.GetString(1031712111, "", "", "") & i), ".xlt")
            i += 1
        Loop While File.Exists(strFileName)
        view.ExportToXls(strFileName, New DevExpress.XtraPrinting.XlsExportOptions(TextExportMode.Value, False, False))
        ' Launches only if the export created the file. ErrorDialog makes the shell report it when
        ' no program can open the file.
        If File.Exists(strFileName) Then
            Using p As New Process
                p.StartInfo = New ProcessStartInfo(strFileName)
                p.StartInfo.UseShellExecute = True
                p.StartInfo.ErrorDialog = True
                p.Start()
            End Using
        End If
    End Sub
End Module
