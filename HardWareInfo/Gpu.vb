''' <summary>
''' A graphics card, read from WMI's Win32_VideoController. Its id is the DeviceID, such as
''' "VideoController1".
''' </summary>
Public Class Gpu
    ''' <summary>
    ''' Holds the Win32_VideoController instance chosen by the constructor. Every property reads
    ''' from it.
    ''' </summary>
    Private info As ManagementObject

    ''' <summary>
    ''' The DeviceID of every instance, in WMI's order.
    ''' </summary>
    Public Shared ReadOnly Property GPUList As List(Of String)
        Get
            ' Runs the query again on each read. Pass one of these ids to New.
            Return Keys("Win32_VideoController", "DeviceID")
        End Get
    End Property

    Public Sub New(ByVal id As String)
        ' Keeps the first instance whose DeviceID text equals id. If none matches, info stays
        ' Nothing and property reads throw NullReferenceException.
        info = Find("Win32_VideoController", "DeviceID", id)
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

    Public ReadOnly Property DriverVersion As String
        Get
            Return Text(info, "DriverVersion")
        End Get
    End Property

    Public ReadOnly Property AdapterDACType As String
        Get
            Return Text(info, "AdapterDACType")
        End Get
    End Property

    Public ReadOnly Property AdapterRAM As String
        Get
            ' The memory size arrives as the text of WMI's number, so arithmetic on it needs
            ' parsing first.
            Return Text(info, "AdapterRAM")
        End Get
    End Property

    Public ReadOnly Property CurrentBitsPerPixel As String
        Get
            Return Text(info, "CurrentBitsPerPixel")
        End Get
    End Property

    Public ReadOnly Property CurrentHorizontalResolution As String
        Get
            Return Text(info, "CurrentHorizontalResolution")
        End Get
    End Property

    Public ReadOnly Property CurrentNumberOfColors As String
        Get
            ' An empty string here means that WMI held null for this value.
            Return Text(info, "CurrentNumberOfColors")
        End Get
    End Property

    Public ReadOnly Property CurrentRefreshRate As String
        Get
            Return Text(info, "CurrentRefreshRate")
        End Get
    End Property

    Public ReadOnly Property PNPDeviceID As String
        Get
            Return Text(info, "PNPDeviceID")
        End Get
    End Property

    Public ReadOnly Property VideoModeDescription As String
        Get
            Return Text(info, "VideoModeDescription")
        End Get
    End Property

    Public ReadOnly Property VideoProcessor As String
        Get
            Return Text(info, "VideoProcessor")
        End Get
    End Property
End Class
