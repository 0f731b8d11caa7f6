''' <summary>
''' A logical disk, read from WMI's Win32_LogicalDisk. Its id is the DeviceID, such as "C:".
''' </summary>
Public Class LogicalDisk
    Private info As ManagementObject

    ''' <summary>
    ''' The text of each Win32_LogicalDisk.DriveType code, from 0 to 6.
    ''' </summary>
    Private Shared ReadOnly drive_types As String() = {"Unknown", "No Root Directory", "Removable Disk", "Local Disk", "Network Drive", "Compact Disc", "RAM Disk"}

    ''' <summary>
    ''' The DeviceID of every instance, in WMI's order.
    ''' </summary>
    Public Shared ReadOnly Property LogicalDiskList As List(Of String)
        Get
            Return Keys("Win32_LogicalDisk", "DeviceID")
        End Get
    End Property

    Public Sub New(ByVal id As String)
        setDeviceID(id)
    End Sub

    ''' <summary>
    ''' Loads the instance whose DeviceID is id, so that one object can be moved between devices.
    ''' </summary>
    Public Sub setDeviceID(ByVal id As String)
        info = Find("Win32_LogicalDisk", "DeviceID", id)
    End Sub

    Public ReadOnly Property Caption As String
        Get
            Return Text(info, "Caption")
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            Return Text(info, "Description")
        End Get
    End Property

    Public ReadOnly Property DriveType As String
        Get
            Return drive_types(CInt(info("DriveType")))
        End Get
    End Property

    Public ReadOnly Property FileSystem As String
        Get
            Return Text(info, "FileSystem")
        End Get
    End Property

    Public ReadOnly Property VolumeSerialNumber As String
        Get
            Return Text(info, "VolumeSerialNumber")
        End Get
    End Property

    Public ReadOnly Property TotalSize As UInt64
        Get
            Return CULng(info("Size"))
        End Get
    End Property

    Public ReadOnly Property FreeSpace As UInt64
        Get
            Return CULng(info("FreeSpace"))
        End Get
    End Property
End Class
