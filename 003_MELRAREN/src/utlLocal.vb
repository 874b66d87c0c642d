''' <summary>
''' Builds the locations the application reads and writes: per-user document folders under My
''' Documents, per-user and shared settings folders under the application data roots, template
''' folders beside the executable, and unique names in the temp folder. Paths are assembled by
''' chaining the Combine helpers, optionally inserting a version segment. The local getters create
''' missing folders before appending the file name. It also seeds the user's data folder with sample
''' or payroll test files on first request, and supplies printer lists and file-name cleanup.
''' </summary>
Friend Class utlLocal

    Private Shared Function GetFolderName(ByVal enmFolder As menmFolders) As String

        ' YearEnd maps to SysBackup and Starters to Conversion, so those folder names on disk
        ' differ from the enum names; an unlisted value yields an empty name.
        Select Case enmFolder
            Case menmFolders.Backup
                Return "Backup"
            Case menmFolders.Support
                Return "Support"
            Case menmFolders.Data
                Return "Data"
            Case menmFolders.Drill
                Return "Drill"
            Case menmFolders.Log
                Return "Log"
            Case menmFolders.Samples
                Return "Samples"
            Case menmFolders.Sync
                Return "Sync"
            Case menmFolders.YearEnd
                Return "SysBackup"
            Case menmFolders.Starters
                Return "Conversion"
            Case menmFolders.AgriStability
                Return "AgriStability"
            Case Else
                Return String.Empty
        End Select

    End Function

    Private Shared Function CombineCompany(ByVal strPath As String) As String

        Return utlCmn.PathCombine(strPath, Application.CompanyName)

    End Function

    Private Shared Function CombineProduct(ByVal strPath As String) As String

        Return utlCmn.PathCombine(strPath, Application.ProductName)

    End Function

    Private Shared Function CombineVersion(ByVal strPath As String) As String

        ' The format "####-##" puts a hyphen before the last two digits, so the version segment is
        ' named 2026-03.
        Return utlCmn.PathCombine(strPath, (202603).ToString("####-##"))

    End Function

    Private Shared Function CombineFolder(ByVal strPath As String, ByVal enmFolder As menmFolders) As String

        Return utlCmn.PathCombine(strPath, GetFolderName(enmFolder))

    End Function

    Public Shared Sub CheckDirectory(ByVal strPath As String)

        If Not IO.Directory.Exists(strPath) Then

            ' CreateDirectory also builds any missing parent folders, so one call covers the whole
            ' chain.
            IO.Directory.CreateDirectory(strPath)

        End If

    End Sub

    ''' <summary>
    ''' Builds Personal\Product[\version]\Folder and creates only that folder; the file name is
    ''' appended afterwards and the file itself is never created here.
    ''' </summary>
    Public Shared Function GetLocalDocumentPath(ByVal enmFolder As menmFolders,
                                                Optional ByVal strFile As String = "",
                                                Optional ByVal blnVersioned As Boolean = False) As String

        Dim strPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        strPath = CombineProduct(strPath)

        If blnVersioned Then strPath = CombineVersion(strPath)

        strPath = CombineFolder(strPath, enmFolder)

        Call CheckDirectory(strPath)

        Return utlCmn.PathCombine(strPath, strFile)

    End Function

    Public Shared Function GetLocalSettingsPath(Optional ByVal strFile As String = "",
                                                Optional ByVal blnVersioned As Boolean = False) As String

        ' Builds LocalApplicationData\Company\Product, plus the version segment when requested.
        Dim strPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

        strPath = CombineCompany(strPath)

        strPath = CombineProduct(strPath)

        If blnVersioned Then strPath = CombineVersion(strPath)

        Call CheckDirectory(strPath)

        Return utlCmn.PathCombine(strPath, strFile)

    End Function

    Public Shared Function GetLocalSyncPath() As String

        ' The settings folder is already created by GetLocalSettingsPath; only the unversioned
        ' Sync subfolder is created here.
        Dim strPath As String = CombineFolder(GetLocalSettingsPath(), menmFolders.Sync)

        Call CheckDirectory(strPath)

        Return strPath

    End Function

    Public Shared Function GetCommonSettingsPath(Optional ByVal strFile As String = "",
                                                 Optional ByVal blnVersioned As Boolean = False) As String

        ' Unlike the local getters, this one never creates the folder, so the returned path may
        ' not exist.
        Dim strPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

        strPath = CombineCompany(strPath)

        strPath = CombineProduct(strPath)

        If blnVersioned Then strPath = CombineVersion(strPath)

        Return utlCmn.PathCombine(strPath, strFile)

    End Function

    Public Shared Function GetCommonStarterPath() As String

        ' The starter file lives under the versioned shared folder, e.g.
        ' CommonApplicationData\Company\Product\2026-03\Conversion\StarterE.ag0 when the culture
        ' is English.
        Dim strStarter As String = GetCommonSettingsPath("", True)

        strStarter = CombineFolder(strStarter, menmFolders.Starters)

        If glbCulture.IsEnglish Then
            strStarter = utlCmn.PathCombine(strStarter, "StarterE.ag0")
        Else
            strStarter = utlCmn.PathCombine(strStarter, "StarterF.ag0")
        End If

        Return strStarter

    End Function

    Private Shared Function GetCommonSamplePath() As String

        ' The shared sample is read from the unversioned settings folder, unlike the starter file.
        Dim strPath As String = GetCommonSettingsPath()

        strPath = CombineFolder(strPath, menmFolders.Samples)

        If glbCulture.IsEnglish Then
            strPath = utlCmn.PathCombine(strPath, "AgExpert Sample.agex")
        Else
            strPath = utlCmn.PathCombine(strPath, "AgExpert Exemple.agex")
        End If

        Return strPath

    End Function

    Public Shared Function GetCommonStaticPath() As String

        Return GetCommonSettingsPath("Static.ags", True)

    End Function

    Private Shared Sub CheckSample(ByVal strLocalSamplePath As String)

        ' Copies only when the local file is missing and the shared one exists, so an existing
        ' local copy is never overwritten.
        If Not IO.File.Exists(strLocalSamplePath) Then
            Dim strSampleCommon As String = GetCommonSamplePath()

            If IO.File.Exists(strSampleCommon) Then
                IO.File.Copy(strSampleCommon, strLocalSamplePath)
            End If
        End If

    End Sub


    Public Shared Function GetLocalSamplePath() As String


        Dim strLocalSamplePath As String

        If glbCulture.IsEnglish Then
            strLocalSamplePath = GetLocalDataPath("AgExpert Sample.agex")
        Else
            strLocalSamplePath = GetLocalDataPath("AgExpert Exemple.agex")
        End If

        ' Runs on every call, so a deleted local sample is restored on the next request; if the
        ' shared sample is also absent, the returned path names no file.
        CheckSample(strLocalSamplePath)

        Return strLocalSamplePath

    End Function

    Public Shared Function GetLocalPayrollTestPath() As String

        Dim strPath As String = GetLocalDataPath("PayrollTestData.agex")

        If Not IO.File.Exists(strPath) Then

            ' A missing test file is written from the embedded resource named
            ' AEF.PayrollTestData.agex; an existing one is returned untouched.
            Using stream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("AEF.PayrollTestData.agex")
                Using outputStream As New IO.FileStream(strPath, IO.FileMode.Create, IO.FileAccess.Write)
                    stream.CopyTo(outputStream)
                End Using
            End Using

        End If

        Return strPath

    End Function

    Public Shared Function GetLocalDataPath(Optional ByVal strFile As String = "") As String

        Return GetLocalDocumentPath(menmFolders.Data, strFile)

    End Function

    Public Shared Function GetLocalLogPath(Optional ByVal strFile As String = "") As String

        Return GetLocalDocumentPath(menmFolders.Log, strFile)

    End Function

    Public Shared Function GetLocalBackupPath(Optional ByVal strFile As String = "") As String

        Return GetLocalDocumentPath(menmFolders.Backup, strFile)

    End Function

    Public Shared Function GetLocalYearEndPath(Optional ByVal strFile As String = "") As String

        Return GetLocalDocumentPath(menmFolders.YearEnd, strFile)

    End Function

    Public Shared Function GetDrillTemplatePath() As String

        ' Both template paths sit beside the executable, as ExePath\Support\Drill or
        ' ExePath\Support\AgriStability, and neither folder is created here.
        Return CombineFolder(CombineFolder(utlCmn.GetExecutablePath(), menmFolders.Support), menmFolders.Drill)

    End Function

    Public Shared Function GetAgriStabilityTemplatePath() As String

        Return CombineFolder(CombineFolder(utlCmn.GetExecutablePath(), menmFolders.Support), menmFolders.AgriStability)

    End Function

    Public Shared Function GetUniqueTempPDF() As String

        Return GetUniqueTempFileNameByExtension(".pdf")

    End Function

    Private Shared Function GetUniqueTempFileNameByExtension(ByVal strExtension As String) As String

        ' A GUID name avoids clashes without checking the disk; GetTempPath ends with a separator,
        ' so plain concatenation gives a valid path, and no file is created.
        Return IO.Path.GetTempPath() & Guid.NewGuid.ToString & strExtension

    End Function

    Public Shared Function GetUniqueTempFileNameFromSeed(ByVal strFileName As String, ByVal strExtension As String) As String

        Dim strFolder As String = IO.Path.GetTempPath()

        Dim strFileSeed As String = IO.Path.Combine(strFolder, strFileName)

        Dim strFileFinal As String = IO.Path.ChangeExtension(strFileSeed, strExtension)

        If Not IO.File.Exists(strFileFinal) Then

            Return strFileFinal

        End If

        Dim intIndex As Integer = 1

        While True

            ' Example: seed "Report" with ".pdf" tries Report.pdf, then Report(1).pdf,
            ' Report(2).pdf and so on. ChangeExtension with Nothing strips any extension first, so
            ' a seed "Report.txt" yields Report(1).pdf.
            strFileFinal = IO.Path.ChangeExtension(IO.Path.ChangeExtension(strFileSeed, Nothing) & "(" & intIndex.ToString & ")", strExtension)

            If Not IO.File.Exists(strFileFinal) Then

                Return strFileFinal

            End If

            intIndex += 1

        End While

        Return strFileFinal

    End Function

    Public Shared Function GetUniqueFileName(ByVal strFileNameFull As String) As String

        If Not IO.File.Exists(strFileNameFull) Then

            Return strFileNameFull

        End If

        Dim strPath As String = IO.Path.GetDirectoryName(strFileNameFull)

        Dim strSeed As String = IO.Path.GetFileNameWithoutExtension(strFileNameFull)

        Dim strExtension As String = IO.Path.GetExtension(strFileNameFull)

        Dim intIndex As Integer = 1

        While True

            ' Keeps the original folder and extension and numbers only the base name, e.g.
            ' C:\Out\a.csv becomes C:\Out\a(1).csv when a.csv exists.
            strFileNameFull = IO.Path.Combine(strPath, strSeed) & "(" & intIndex.ToString & ")" & strExtension

            If Not IO.File.Exists(strFileNameFull) Then

                Return strFileNameFull

            End If

            intIndex += 1

        End While

        Return strFileNameFull

    End Function

    Public Shared Function GetMyDocuments() As String

        Return Environment.GetFolderPath(Environment.SpecialFolder.Personal)

    End Function

    Public Shared Function GetPrintersAsListItems() As Generic.List(Of GARDENIA.AEListItemString)

        Dim objPrinterListItems As New Generic.List(Of GARDENIA.AEListItemString)

        'add the <none> option
        objPrinterListItems.Add(New GARDENIA.AEListItemString("", utlMsg.GetString(utlMsgBase.Common.WindowsDefaultPrinter, "", "", "")))

        For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters

            objPrinterListItems.Add(New GARDENIA.AEListItemString(strPrinter))

        Next

        Return objPrinterListItems

    End Function

    Public Shared Function GetPrinterOrDefault(ByVal strName As String) As String

        If strName <> String.Empty Then

            ' The printer list is rebuilt on each call and matched on ID. An empty name, or one no
            ' longer installed, falls through to a new PrinterSettings, whose PrinterName is the
            ' system default printer.
            If GetPrintersAsListItems.Find(Function(x) x.ID = strName) IsNot Nothing Then Return strName

        End If

        'if it does not exist, return the default printer
        Dim objSettings As New System.Drawing.Printing.PrinterSettings

        Return objSettings.PrinterName

    End Function

    Public Shared Function RemoveInvalidFileNameChars(ByVal strFileName As String) As String

        Dim invalidChars As Char() = IO.Path.GetInvalidFileNameChars

        'remove invalid characters
        For Each field As Char In invalidChars

            strFileName = strFileName.Replace(field, "")

        Next

        ' Spaces are stripped as well even though file names allow them, so "Q1 Report: Farm"
        ' becomes "Q1ReportFarm".
        strFileName = strFileName.Replace(" ", "")

        Return strFileName

    End Function

    ''' <summary>
    ''' Values are never stored or compared numerically; GetFolderName maps each member to its
    ''' folder name.
    ''' </summary>
    Public Enum menmFolders

        Backup
        Support
        Data
        Drill
        Log
        Samples
        Sync
        YearEnd
        Starters
        AgriStability

    End Enum


End Class
