' Packages company data files into zip containers for exchange with an accountant, and builds an
' accountant copy of the open database. ExportClientsCopy and ImportClientsCopy wrap or unwrap a
' single data file, never overwrite an existing target, and report problems through glbError.
' CreateAccountantsCopy backs up the open database and copies it to the temp folder. It then
' registers the copy as a second connection under a fixed key, writes the divider date and a
' shared copy identifier into both databases by switching the current connection, and zips the
' copy into the destination folder.
Imports C1.C1Zip
Imports GARDENIA.Utils
Imports AEF.Utils
Imports System.IO

Friend Class mgrGXSyncUtils

#Region "Private Types"

	''' <summary>
	''' Selects which registered connection SetDb makes current.
	''' </summary>
	Private Enum menmDb
		Local
		Accountant
	End Enum

#End Region

#Region "Private Constants"

	''' <summary>
	''' Key for the accountant copy's connection in glbConnections; ConnectDb, DisconnectDb and
	''' SetDb must all use this same key.
	''' </summary>
	Private Const mcstrAccountant As String = "ACCOUNTANT"

#End Region

#Region "Private Variables"

	''' <summary>
	''' Connection to the temporary accountant database, set by ConnectDb and cleared by
	''' DisconnectDb.
	''' </summary>
	Private mobjAConnect As clsDbHelper
	Private mstrAFileName As String

	''' <summary>
	''' Generated once per CreateAccountantsCopy call and written into both the local and the
	''' accountant settings, so the two databases carry the same identifier.
	''' </summary>
	Private mstrAccountantCopyID As String

#End Region

#Region "Internal Functions"

	''' <summary>
	''' Stores the data file as the single entry of a zip named after it in the export folder, with
	''' extension .agextransfer. For example, C:\d\Firm.agacc with folder E:\out gives
	''' E:\out\Firm.agextransfer. Returns False with glbError set on any failure.
	''' </summary>
	Friend Function ExportClientsCopy(ByVal strDataFileName As String, ByVal strExportToPathName As String) As Boolean

		Dim blnReopen As Boolean = False

		Try

			If Not File.Exists(strDataFileName) Then
				glbError.SetError(utlMsgBase.AccountantSync.ErFileNotFound, ".agacc", "", "")
				Return False
			End If

			' The open connection is closed while the file is zipped; the Finally block reopens it
			' by its file name on every exit, including the early returns.
			If glbConnections.Connection IsNot Nothing AndAlso glbConnections.Connection.IsDBOpen Then

				glbConnections.Connection.CloseConnection()
				blnReopen = True
			End If

			'transfer extension - .agextransfer
			Dim strExportFilename As String = Path.Combine(strExportToPathName, Path.GetFileName(strDataFileName))
			strExportFilename = Path.ChangeExtension(strExportFilename, ".agextransfer")

			' An existing export is never replaced; the caller has to remove or rename it first.
			If File.Exists(strExportFilename) Then
				glbError.SetError(utlMsgBase.AccountantSync.FileExistsCantOverwrite, strExportFilename, "", "")
				Return False
			End If

			'use zipfile object as storage facility for the data file
			Dim objZipFile As New C1ZipFile
			objZipFile.Create(strExportFilename)
			objZipFile.Entries.Add(strDataFileName)
			objZipFile.Close()

		Catch ex As Exception
			glbError.SetError(utlMsgBase.AccountantSync.ErDataFileExceptionExportClient, "", "", "")
			Return False
		Finally
			If blnReopen Then
				glbConnections.Connection.OpenConnection(glbConnections.Connection.FileName)
			End If
		End Try

		Return True

	End Function

	''' <summary>
	''' Extracts the first entry of a transfer zip into the given folder. Returns False with
	''' glbError set if the zip is missing, is not a zip, is empty, has a first entry not ending in
	''' .agacc, or the target file already exists.
	''' </summary>
	Friend Function ImportClientsCopy(ByVal strZipFileName As String, ByRef strExtractToPathName As String) As Boolean

		Try
			If Not File.Exists(strZipFileName) Then
				glbError.SetError(utlMsgBase.AccountantSync.ErFileNotFound, ".agacctransfer", "", "")
				Return False
			End If

			If Not C1ZipFile.IsZipFile(strZipFileName) Then
				glbError.SetError(utlMsgBase.AccountantSync.ErInvalidZip, ".agextransfer", "", "")
				Return False
			End If

			Dim objZipFile As New C1ZipFile
			objZipFile.Open(strZipFileName)
			' Only the first entry is checked and extracted, and any others are ignored; the
			' extension test is case-sensitive.
			If objZipFile.Entries.Count = 0 OrElse Not objZipFile.Entries(0).FileName.EndsWith(".agacc") Then
				glbError.SetError(utlMsgBase.AccountantSync.ErInvalidZip, ".agacctransfer", "", "")
				Return False
			End If

			' The target path is built by utlCmn.ChangeDirectory from the entry's file name and
			' the extract folder.
			Dim strExtractedFileName As String = utlCmn.ChangeDirectory(objZipFile.Entries(0).FileName, strExtractToPathName)

			If File.Exists(strExtractedFileName) Then
				glbError.SetError(utlMsgBase.AccountantSync.FileExistsCantOverwrite, strExtractedFileName, "", "")
				Return False
			End If

			objZipFile.Entries.Extract(0, strExtractedFileName)

		Catch ex As Exception
			glbError.SetError(utlMsgBase.AccountantSync.ErDataFileException, "", "", "")
			Return False
		End Try

		Return True

	End Function

	''' <summary>
	''' Returns the path of the zipped copy through strZipFileName. The order matters: validate the
	''' divider date, back up, copy, mark both databases, then zip. The divider date may not equal
	''' the end of the most recent fiscal year.
	''' </summary>
	Friend Function CreateAccountantsCopy(ByVal dtmDividerDate As Date, ByVal strDestinationFolder As String, ByRef strZipFileName As String) As Boolean

		Dim strFileName As String = glbConnections.Connection.FileName
		Dim strBackupFolder As String
		Dim strBackupFileName As String
		Dim strTempFileName As String

		'first check if date is valid
		If Not mgrGXFiscalYears.IsValidDateAnyFiscal(dtmDividerDate, True) Then
			Return False
		End If

		'check that dtmDividerDate is not the end of the latest year
		Dim objLatestFiscalYear = mgrGXFiscalYears.GetMostRecentFiscalYear()
		If dtmDividerDate = objLatestFiscalYear.FiscalYearEnd Then
			glbError.SetError(utlMsgBase.FiscalYears.DividerDateLastFiscalYearEndDate, "", "", "")
			Return False
		End If

		'make an accountant copy identifier
		mstrAccountantCopyID = Guid.NewGuid.ToString

		'make a backup
		strBackupFileName = Path.GetFileName(Path.ChangeExtension(strFileName, ".agexbackup"))
		' Despite its name, strBackupFolder holds the full backup file path in the local support
		' folder; any earlier backup of the same name is deleted first.
		strBackupFolder = Path.Combine(utlLocal.GetLocalDocumentPath(utlLocal.menmFolders.Support, "", False), strBackupFileName)
		If File.Exists(strBackupFolder) Then File.Delete(strBackupFolder)

		'use zipfile object as storage facility for the data file
		Dim objZipFile As New C1ZipFile
		objZipFile.Create(strBackupFolder)
		' The main connection is closed only while the file is added, and reopened before the zip
		' is closed.
		glbConnections.Connection.CloseConnection()
		objZipFile.Entries.Add(strFileName)
		glbConnections.Connection.ReopenConnection()
		objZipFile.Close()


		'make a temporary copy in the temp folder
		strTempFileName = Path.Combine(Path.GetTempPath, Path.GetFileName(strFileName))
		strTempFileName = Path.ChangeExtension(strTempFileName, ".agacc")
		If File.Exists(strTempFileName) Then File.Delete(strTempFileName)

		'create the accountant DB
		glbConnections.Connection.CloseConnection()
		' Same close and reopen pattern as for the backup; the temp target was deleted beforehand
		' because File.Copy throws if it exists.
		CopyFile(strFileName, strTempFileName)
		glbConnections.Connection.ReopenConnection()

		' ConnectDb opens this path and registers it under mcstrAccountant.
		mstrAFileName = strTempFileName
		If Not ConnectDb() Then Return False

		Try
			SetDb(menmDb.Local)
			' Each database gets its own transaction on whichever connection is current. An early
			' Return False leaves the Using without Commit, and Finally still restores the main
			' connection and disconnects the copy.
			Using objTrans = glbConnections.Connection.CreateTransaction

				If Not AddDividerDateLocal(dtmDividerDate) Then Return False

				objTrans.Commit()
			End Using

			' The local settings get IsAccountantCopy False and the copy gets True; both carry the
			' same divider date and copy ID.
			SetDb(menmDb.Accountant)
			Using objTrans = glbConnections.Connection.CreateTransaction

				If Not AddDividerDateAccountant(dtmDividerDate) Then Return False

				objTrans.Commit()
			End Using

		Catch ex As Exception
			glbError.SetError(ex, -1, "", "", "")
			Return False
		Finally
			' The main connection is made current again before the accountant connection is
			' removed, so later calls run against the main database.
			SetDb(menmDb.Local)
			DisconnectDb()
		End Try

		'ok now zip it up
		strZipFileName = AddToZipCreate(strTempFileName, strDestinationFolder)

		Return True

	End Function

	''' <summary>
	''' Resets the divider date to Date.MinValue and clears the copy ID in the current connection's
	''' settings, returning UpdateSystemSettings' result.
	''' </summary>
	Friend Function UndoAccountantsCopy() As Boolean

		Dim objSysSettings As clsGXSystemSettings = prvGXSystemSettings.GetRecord()

		objSysSettings.DividerDate = Date.MinValue
		objSysSettings.AccountantCopyID = Nothing

		Return mgrGXSystemSettings.UpdateSystemSettings(objSysSettings)

	End Function

#End Region

#Region "Private Functions"

	''' <summary>
	''' Always returns True; failures surface as exceptions from File.Copy.
	''' </summary>
	Private Function CopyFile(ByVal strFrom As String, ByVal strTo As String) As Boolean

		File.Copy(strFrom, strTo)

		Return True

	End Function

	''' <summary>
	''' Zips the temp file beside itself as .agacctransfer, then moves the zip into the destination
	''' folder, replacing any file of that name. For example, %TEMP%\Firm.agacc ends up as
	''' &lt;dest&gt;\Firm.agacctransfer, and that final path is returned.
	''' </summary>
	Private Function AddToZipCreate(ByVal strTempFilePath As String, ByVal strDestinationFolder As String) As String

		Dim objZipFile As New C1.C1Zip.C1ZipFile

		Dim strTempZipFilePath As String = Path.ChangeExtension(strTempFilePath, ".agacctransfer")
		Dim strZipFilename As String = Path.GetFileName(strTempZipFilePath)
		Dim strDestinationFilePath As String = Path.Combine(strDestinationFolder, strZipFilename)

		If File.Exists(strTempZipFilePath) Then File.Delete(strTempZipFilePath)

		'create zip file
		objZipFile.Create(strTempZipFilePath)
		objZipFile.Entries.Add(strTempFilePath)

		objZipFile.Close()

		If File.Exists(strDestinationFilePath) Then File.Delete(strDestinationFilePath)

		File.Move(strTempZipFilePath, strDestinationFilePath)
		Return strDestinationFilePath

	End Function

	Private Function AddDividerDateLocal(ByVal dtmDividerDate As Date) As Boolean

		SetDb(menmDb.Local)

		' Works on a clone of the settings record; nothing is written if IsValidForUpdate fails.
		Dim objLocalSysSettings As clsGXSystemSettings = prvGXSystemSettings.GetRecord.Clone
		objLocalSysSettings.IsAccountantCopy = False
		objLocalSysSettings.DividerDate = dtmDividerDate
		objLocalSysSettings.AccountantCopyID = mstrAccountantCopyID

		If Not objLocalSysSettings.IsValidForUpdate() Then Return False

		prvGXSystemSettings.Update(objLocalSysSettings)
		Return True

	End Function

	Private Function AddDividerDateAccountant(ByVal dtmDividerDate As Date) As Boolean

		SetDb(menmDb.Accountant)

		Dim objAccSysSettings As clsGXSystemSettings = prvGXSystemSettings.GetRecord.Clone
		objAccSysSettings.IsAccountantCopy = True
		objAccSysSettings.DividerDate = dtmDividerDate
		objAccSysSettings.AccountantCopyID = mstrAccountantCopyID
		If Not objAccSysSettings.IsValidForUpdate() Then Return False

		prvGXSystemSettings.Update(objAccSysSettings)

		Dim objAccBizInfo As clsGXBusinessInformation = prvGXBusinessInformation.GetRecord.Clone

		' In the copy, the current fiscal year becomes the one containing the divider date; if
		' none is found, business information stays unchanged.
		Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmDividerDate)
		If objFY IsNot Nothing Then
			objAccBizInfo.CurrentFiscalYearID = objFY.FiscalYearID
			If Not objAccBizInfo.IsValidForUpdate() Then Return False

			prvGXBusinessInformation.Update(objAccBizInfo)
		End If

		Return True

	End Function

	''' <summary>
	''' Opens the database at mstrAFileName and registers it. On failure the field is reset to
	''' Nothing and False is returned.
	''' </summary>
	Private Function ConnectDb() As Boolean

		Try

			mobjAConnect = New clsDbHelper
			If Not mobjAConnect.OpenConnection(mstrAFileName) Then
				mobjAConnect = Nothing
				Return False
			End If

			glbConnections.AddConnection(mcstrAccountant, mobjAConnect)

		Catch ex As Exception
			mobjAConnect = Nothing
			glbError.SetError(ex, -1, "", "", "")
			Return False
		End Try

		Return True

	End Function

	''' <summary>
	''' Expects a prior successful ConnectDb, since mobjAConnect is used without a Nothing check.
	''' </summary>
	Private Sub DisconnectDb()

		glbConnections.RemoveConnection(mcstrAccountant)
		mobjAConnect.CloseConnection()
		mobjAConnect = Nothing

	End Sub

#End Region

#Region "Private Subs"

	''' <summary>
	''' Any value other than Accountant selects the "MAIN" connection.
	''' </summary>
	Private Sub SetDb(ByVal intDb As menmDb)

		If intDb = menmDb.Accountant Then
			glbConnections.SetCurrentConnection(mcstrAccountant)
		Else
			glbConnections.SetCurrentConnection("MAIN")
		End If

	End Sub

#End Region

End Class
