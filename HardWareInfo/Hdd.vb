''' <summary>
''' A disk drive, read from WMI's Win32_DiskDrive. Its id is the DeviceID, such as "\\.\PHYSICALDRIVE0".
''' </summary>
Public Class Hdd
    ''' <summary>
    ''' setDeviceID replaces this value, so it follows whichever disk was chosen last.
    ''' </summary>
    Private info As ManagementObject

    ''' <summary>
    ''' The DeviceID of every instance, in WMI's order.
    ''' </summary>
    Public Shared ReadOnly Property DrivesList As List(Of String)
        Get
            ' Runs the query again on every read. These DeviceIDs are what New and setDeviceID
            ' match against.
            Return Keys("Win32_DiskDrive", "DeviceID")
        End Get
    End Property

    Public Sub New(ByVal id As String)
        ' Goes through setDeviceID, so constructing the object and moving it to another disk share
        ' one lookup.
        setDeviceID(id)
    End Sub

    ''' <summary>
    ''' Loads the instance whose DeviceID is id, so that one object can be moved between devices.
    ''' </summary>
    Public Sub setDeviceID(ByVal id As String)
        ' Overwrites info with the first matching instance. An unmatched id sets it to Nothing,
        ' and every property read then throws NullReferenceException until a matching id is set.
        info = Find("Win32_DiskDrive", "DeviceID", id)
    End Sub

    Public ReadOnly Property Caption As String
        Get
            Return Text(info, "Caption")
        End Get
    End Property

    Public ReadOnly Property Model As String
        Get
            Return Text(info, "Model")
        End Get
    End Property

    Public ReadOnly Property BytesPerSector As String
        Get
            ' The geometry values arrive as text. TotalSizeInBytes is read directly and not
            ' derived from them.
            Return Text(info, "BytesPerSector")
        End Get
    End Property

    Public ReadOnly Property FirmwareRevision As String
        Get
            Return Text(info, "FirmwareRevision")
        End Get
    End Property

    Public ReadOnly Property InterfaceType As String
        Get
            Return Text(info, "InterfaceType")
        End Get
    End Property

    Public ReadOnly Property MediaType As String
        Get
            Return Text(info, "MediaType")
        End Get
    End Property

    Public ReadOnly Property Partitions As String
        Get
            Return Text(info, "Partitions")
        End Get
    End Property

    Public ReadOnly Property PNPDeviceID As String
        Get
            Return Text(info, "PNPDeviceID")
        End Get
    End Property

    Public ReadOnly Property SectorsPerTrack As String
        Get
            Return Text(info, "SectorsPerTrack")
        End Get
    End Property

    Public ReadOnly Property SerialNumber As String
        Get
            Return Text(info, "SerialNumber")
        End Get
    End Property

    Public ReadOnly Property TotalCylinders As String
        Get
            Return Text(info, "TotalCylinders")
        End Get
    End Property

    Public ReadOnly Property TotalHeads As String
        Get
            Return Text(info, "TotalHeads")
        End Get
    End Property

    Public ReadOnly Property TotalSectors As String
        Get
            Return Text(info, "TotalSectors")
        End Get
    End Property

    Public ReadOnly Property TotalTracks As String
        Get
            Return Text(info, "TotalTracks")
        End Get
    End Property

    Public ReadOnly Property TracksPerCylinder As String
        Get
            Return Text(info, "TracksPerCylinder")
        End Get
    End Property

    Public ReadOnly Property TotalSizeInBytes As String
        Get
            ' Reads WMI's Size property as text, so a disk of 500107862016 bytes gives that digit
            ' string. Numeric use needs UInt64.Parse first.
            Return Text(info, "Size")
        End Get
    End Property
End Class
