''' <summary>
''' A processor, read from WMI's Win32_Processor. Its id is the DeviceID, such as "CPU0".
''' </summary>
Public Class Cpu
    ''' <summary>
    ''' Holds the Win32_Processor instance matched in the constructor. Every property reads from it
    ''' through Text.
    ''' </summary>
    Private info As ManagementObject

    ''' <summary>
    ''' The DeviceID of every instance, in WMI's order.
    ''' </summary>
    Public Shared ReadOnly Property CpusList As List(Of String)
        Get
            ' Runs the query again on each read, so the list reflects WMI at that moment. These
            ' ids are the values that New expects.
            Return Keys("Win32_Processor", "DeviceID")
        End Get
    End Property

    Public Sub New(ByVal id As String)
        ' Find scans every instance and keeps the first whose DeviceID text equals id. If no
        ' instance matches, info stays Nothing and each property read then throws
        ' NullReferenceException.
        info = Find("Win32_Processor", "DeviceID", id)
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Text(info, "Name")
        End Get
    End Property

    Public ReadOnly Property Status As String
        Get
            Return Text(info, "Status")
        End Get
    End Property

    Public ReadOnly Property Manufacturer As String
        Get
            Return Text(info, "Manufacturer")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Text(info, "Caption")
        End Get
    End Property

    Public ReadOnly Property Architecture As String
        Get
            ' Returns WMI's numeric code as its digits, not as an architecture name.
            Return Text(info, "Architecture")
        End Get
    End Property

    Public ReadOnly Property NumberofCores As String
        Get
            ' The public name and the WMI name differ only in the case of one letter. The name
            ' passed to WMI is NumberOfCores.
            Return Text(info, "NumberOfCores")
        End Get
    End Property

    Public ReadOnly Property ProcessorType As String
        Get
            Return Text(info, "ProcessorType")
        End Get
    End Property

    Public ReadOnly Property AddressWidth As String
        Get
            Return Text(info, "AddressWidth")
        End Get
    End Property

    Public ReadOnly Property Availability As String
        Get
            Return Text(info, "Availability")
        End Get
    End Property

    Public ReadOnly Property CurrentClockSpeed As String
        Get
            ' Clock speeds come back as the text of WMI's number, unconverted, so comparing them
            ' needs parsing first: as strings, "800" sorts after "3000".
            Return Text(info, "CurrentClockSpeed")
        End Get
    End Property

    Public ReadOnly Property MaxClockSpeed As String
        Get
            Return Text(info, "MaxClockSpeed")
        End Get
    End Property

    Public ReadOnly Property CurrentVoltage As String
        Get
            Return Text(info, "CurrentVoltage")
        End Get
    End Property

    Public ReadOnly Property DataWidth As String
        Get
            Return Text(info, "DataWidth")
        End Get
    End Property

    Public ReadOnly Property DeviceID As String
        Get
            Return Text(info, "DeviceID")
        End Get
    End Property

    Public ReadOnly Property ExternalClockFreq As String
        Get
            ' The WMI property is ExtClock. Looking up ExternalClockFreq in WMI would find
            ' nothing.
            Return Text(info, "ExtClock")
        End Get
    End Property

    Public ReadOnly Property L2CacheSize As String
        Get
            Return Text(info, "L2CacheSize")
        End Get
    End Property

    Public ReadOnly Property L2CacheSpeed As String
        Get
            Return Text(info, "L2CacheSpeed")
        End Get
    End Property

    Public ReadOnly Property L3CacheSize As String
        Get
            Return Text(info, "L3CacheSize")
        End Get
    End Property

    Public ReadOnly Property L3CacheSpeed As String
        Get
            Return Text(info, "L3CacheSpeed")
        End Get
    End Property

    Public ReadOnly Property PowerManagementSupported As String
        Get
            Return Text(info, "PowerManagementSupported")
        End Get
    End Property

    Public ReadOnly Property Socket As String
        Get
            ' Reads SocketDesignation, the WMI name behind Socket.
            Return Text(info, "SocketDesignation")
        End Get
    End Property

    Public ReadOnly Property VoltageCap As String
        Get
            ' Reads VoltageCaps, which is plural in WMI, though the public property is VoltageCap.
            Return Text(info, "VoltageCaps")
        End Get
    End Property
End Class
