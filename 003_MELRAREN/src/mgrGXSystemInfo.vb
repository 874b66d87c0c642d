' Collects a snapshot of machine information once, in the constructor, by querying WMI classes
' through System.Management and reading free disk space on the drive of the last opened directory.
' The read-only properties then return the stored strings. Each source has its own Try, so a
' failure there only sets that source's values to fallbacks such as "N/A" while the other sources
' still fill in. Numbers are formatted between SetCultureNeutral and SetCultureNormal, and every
' exception is caught, so the culture is always restored.
Imports System.IO
Imports System.Management

Friend Class mgrGXSystemInfo


    Private objOS As ManagementObjectSearcher
    Private objCS As ManagementObjectSearcher
    Private objP As ManagementObjectSearcher
    Private objMgmt As ManagementObject

    Private msComputerName As String
    Private msManufacturer As String
    Private msModel As String
    Private msOSName As String
    Private msOSVersion As String
    Private msSystemType As String
    Private msTPM As String
    Private msWindowsDir As String

    Private msDiskSpace As String
    Private msCPU As String
    Private msFreeMemory As String
    Private msFreeResources As String

    Public Sub New()

        'Use culture neutral display of numbers
        glbCulture.SetCultureNeutral()

        'Operating System Info
        Try

            objOS = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")

            Using colOS As ManagementObjectCollection = objOS.Get()
            For Each objMgmt In colOS
                ' Keeps the Name text before the first "|". InStr is 1-based, so a "|" at position
                ' 4 keeps 3 characters. With no "|", InStr returns 0, Substring throws, and the
                ' catch sets all OS values to fallbacks.
                msOSName = objMgmt("name").ToString().Substring(0, InStr(objMgmt("name").ToString(), "|") - 1)
                msOSVersion = objMgmt("version").ToString
                msComputerName = objMgmt("csname").ToString
                msWindowsDir = objMgmt("windowsdirectory").ToString()
                ' With the "#" pattern a value of 0 formats as an empty string, leaving only "
                ' KB".
                msFreeMemory = Format(objMgmt("FreeVirtualMemory"), "###,###,###,###,###") & " KB"
            Next
            End Using
        Catch ex As Exception
            msOSName = "N/A"
            msOSVersion = Environment.OSVersion.ToString()
            msComputerName = "N/A"
            msWindowsDir = Environment.CurrentDirectory
            msFreeMemory = "N/A"
        Finally
            ' The searcher is disposed whether or not the query succeeded.
            If objOS IsNot Nothing Then objOS.Dispose()
        End Try

        'Computer System Info
        Try

            objCS = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")

            Using colCS As ManagementObjectCollection = objCS.Get()
            For Each objMgmt In colCS

                msManufacturer = objMgmt("manufacturer").ToString
                msModel = objMgmt("model").ToString
                msSystemType = objMgmt("systemtype").ToString
                ' Converts bytes to megabytes: 8589934592 / 1048576 = 8192, shown as "8,192 MB".
                msTPM = Format((Val(objMgmt("totalphysicalmemory").ToString) / 1048576), "###,###,###,###,###") & " MB"
            Next
            End Using
        Catch ex As Exception
            msManufacturer = "N/A"
            msModel = "N/A"
            msSystemType = "N/A"
            msTPM = "N/A"
        Finally
            If objCS IsNot Nothing Then objCS.Dispose()
        End Try

        Try


            objP = New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
            Using colP As ManagementObjectCollection = objP.Get()
            ' With several processor entries, msCPU keeps the last one enumerated.
            For Each objMgmt In colP
                msCPU = objMgmt("Name").ToString
            Next
            End Using
        Catch ex As Exception
            msCPU = "N/A"
        Finally
            If objP IsNot Nothing Then objP.Dispose()
        End Try


        msFreeResources = "N/A"

        Try
            Dim di As New IO.DriveInfo(prxFinance.LastOpenDirectory)
            ' TotalFreeSpace is in bytes, so dividing by 1024 gives KB, and the drive's name from
            ' ToString comes first.
            msDiskSpace = System.String.Format("{0} {1:###,###,###,###,###} KB", di.ToString, (di.TotalFreeSpace / 1024))
        Catch ex As Exception
            msDiskSpace = "N/A"
        End Try

        glbCulture.SetCultureNormal()

    End Sub

    Public ReadOnly Property FreeMemory() As String
        Get
            FreeMemory = msFreeMemory
        End Get
    End Property

    Public ReadOnly Property CPU() As String
        Get
            CPU = msCPU
        End Get
    End Property

    Public ReadOnly Property DiskSpace() As String
        Get
            DiskSpace = msDiskSpace
        End Get
    End Property

    Public ReadOnly Property OsName() As String
        Get
            OsName = msOSName
        End Get
    End Property

    Public ReadOnly Property OSVersion() As String
        Get
            OSVersion = msOSVersion
        End Get
    End Property

    Public ReadOnly Property TotalPhysicalMemory() As String
        Get
            TotalPhysicalMemory = msTPM
        End Get
    End Property

End Class
