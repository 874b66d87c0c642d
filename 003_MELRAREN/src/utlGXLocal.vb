Imports System.IO

''' <summary>
''' Local folders and the programs of this machine the data screens hand work to.
''' </summary>
Friend Class utlGXLocal

#Region "Declarations"

    Friend Enum menmLocalFolders
        iData
    End Enum

#End Region

#Region "Methods"

    Public Shared Function GetLocalPath(ByVal enmFolder As menmLocalFolders) As String
        Select Case enmFolder
            Case menmLocalFolders.iData
                Return utlLocal.GetLocalDataPath()
        End Select

        Return String.Empty
    End Function

    ''' <summary>
    ''' Whether the exports that fill an Excel workbook can write it here: they write it with NPOI,
    ''' which needs no Excel, from the template beside the program.
    ''' </summary>
    Public Shared Function ExcelInstalled() As Boolean
        Return File.Exists(Path.Combine(utlLocal.GetAgriStabilityTemplatePath(), mgrGXAgriStabilitySKExcel.mcstrTemplateFileName))
    End Function

    ''' <summary>
    ''' Opens the image file in the viewer the system associates with it. False, with the error
    ''' set, when it cannot be opened.
    ''' </summary>
    Public Shared Function ShowImageInWindows(ByVal strFileName As String) As Boolean
        Try
            Process.Start(New ProcessStartInfo(strFileName) With {.UseShellExecute = True})
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes the image to a temporary PNG file and opens that.
    ''' </summary>
    Public Shared Function ShowImageInWindows(ByVal objImage As Image) As Boolean
        Dim strFileName As String

        Try
            strFileName = utlLocal.GetUniqueTempFileNameFromSeed("Receipt", "png")
            objImage.Save(strFileName, Imaging.ImageFormat.Png)
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return ShowImageInWindows(strFileName)
    End Function

#End Region

End Class
