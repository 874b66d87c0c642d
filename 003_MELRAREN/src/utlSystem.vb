' Gathers machine details as display strings: processor name through a WMI query, memory and disk
' space from the framework's computer and drive info, and a volume serial number from WMI.
' Failures in GetCPU are swallowed, giving an empty string, while GetVolumeSerialNumber logs them
' and returns 0.
Imports System.Management

Friend Class utlSystem

  Public Shared Function GetCPU() As String
    Dim mosProcessors As ManagementObjectSearcher
    Dim strCPU As String = String.Empty
    Try
      mosProcessors = New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
      ' Each processor overwrites strCPU, so only the last processor's name is returned.
      For Each moProcessor As ManagementObject In mosProcessors.Get()
        strCPU = moProcessor("name").ToString()
        strCPU = Replace(strCPU, vbCrLf, ", ")
        strCPU = Trim(Replace(strCPU, "  ", ""))
      Next
    Catch ex As Exception
    End Try
    Return strCPU
  End Function

  Public Shared Function GetFreeMemory() As String
    ' Bytes divided by 1024 give KB, and the custom format rounds to a whole number with group
    ' separators.
    Return String.Format("{0:###,###,###,###,###} KB", My.Computer.Info.AvailablePhysicalMemory / 1024)
  End Function

  Public Shared Function GetWindowsOs() As String
    Return My.Computer.Info.OSFullName & ", " & My.Computer.Info.OSVersion
  End Function

  Public Shared Function GetFreeDiskSpace() As String
    Dim drvInfo As New System.IO.DriveInfo(utlCmn.GetExecutablePath())
    Return String.Format("{0} {1:###,###,###,###,###} MB", drvInfo.ToString(), drvInfo.TotalFreeSpace / 1048576)
  End Function

  Public Shared Function GetInstalledRam() As String
    Return String.Format("{0:###,###,###,###,###} MB", My.Computer.Info.TotalPhysicalMemory / 1048576)
  End Function

  Public Shared Function GetVolumeSerialNumber(ByVal strDriveLetter As String) As Integer
    Try
      ' Only the first character of strDriveLetter is used; the hex serial is parsed into a signed
      ' Integer, so "FFFFFFFF" becomes -1.
      Return Integer.Parse(CStr(New ManagementObject(String.Format("Win32_LogicalDisk.DeviceID='{0}:'", strDriveLetter.Substring(0, 1))).Properties("VolumeSerialnumber").Value), Globalization.NumberStyles.AllowHexSpecifier)
    Catch ex As Exception
      glbError.SetError(ex, -1, "", "", "")
      Return 0
    End Try
  End Function

End Class
