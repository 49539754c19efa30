Imports System.Management

''' <summary>
''' The machine's identifiers that an activation request carries. A value the host does not
''' give is an empty string.
''' </summary>
Public Class MachineID
    ''' <summary>
    ''' Runs a WMI query for one property and returns the first non-blank value, trimmed; a failed
    ''' query or no usable value gives "".
    ''' </summary>
    Private Function ReadWmi(ByVal WmiClass As String, ByVal Prop As String) As String
        Try
            ' The class text goes after FROM unchanged, so a caller can append a WHERE clause, as
            ' GetMacID does.
            Using Searcher As New ManagementObjectSearcher("SELECT " & Prop & " FROM " & WmiClass)
                For Each Obj As ManagementObject In Searcher.Get()
                    ' Blank values are skipped, so with several disks the first non-empty serial
                    ' wins.
                    If Obj(Prop) IsNot Nothing AndAlso Len(Trim(Obj(Prop).ToString)) > 0 Then Return Trim(Obj(Prop).ToString)
                Next
            End Using
        Catch
        End Try
        Return ""
    End Function

    Public Function GetCPUID() As String
        Return ReadWmi("Win32_Processor", "ProcessorId")
    End Function

    Public Function GetMacID() As String
        ' Only adapters with IP enabled are read.
        Return ReadWmi("Win32_NetworkAdapterConfiguration WHERE IPEnabled = True", "MACAddress")
    End Function

    Public Function GetBiosID() As String
        Return ReadWmi("Win32_BIOS", "SerialNumber")
    End Function

    Public Function GetDiskID() As String
        Return ReadWmi("Win32_DiskDrive", "SerialNumber")
    End Function
End Class
