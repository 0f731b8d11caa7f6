''' <summary>
''' A CD drive, read from WMI's Win32_CDROMDrive. Its id is the DeviceID.
''' </summary>
Public Class CdromDrive
    Private info As ManagementObject

    ''' <summary>
    ''' The DeviceID of every instance, in WMI's order.
    ''' </summary>
    Public Shared ReadOnly Property CDromDriveList As List(Of String)
        Get
            Return Keys("Win32_CDROMDrive", "DeviceID")
        End Get
    End Property

    Public Sub New(ByVal id As String)
        info = Find("Win32_CDROMDrive", "DeviceID", id)
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Text(info, "Name")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Text(info, "Caption")
        End Get
    End Property

    Public ReadOnly Property Capability As String
        Get
            Return String.Join(", ", If(TryCast(info("CapabilityDescriptions"), String()), New String() {}))
        End Get
    End Property

    Public ReadOnly Property DriveLetter As String
        Get
            Return Text(info, "Drive")
        End Get
    End Property
End Class
