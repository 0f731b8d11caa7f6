''' <summary>
''' A network adapter, read from WMI's Win32_NetworkAdapter. Its id is the DeviceID, such as "1".
''' </summary>
Public Class NetworkAdapter
    ''' <summary>
    ''' setDeviceID replaces this value, so one object can read several adapters in turn.
    ''' </summary>
    Private info As ManagementObject

    ''' <summary>
    ''' The DeviceID of every instance, in WMI's order.
    ''' </summary>
    Public Shared ReadOnly Property NetworkAdapterList As List(Of String)
        Get
            ' Runs the query again on every read. The DeviceIDs are digit strings such as "1" and
            ' are matched as text, not as numbers.
            Return Keys("Win32_NetworkAdapter", "DeviceID")
        End Get
    End Property

    Public Sub New(ByVal id As String)
        ' Shares its lookup with setDeviceID.
        setDeviceID(id)
    End Sub

    ''' <summary>
    ''' Loads the instance whose DeviceID is id, so that one object can be moved between devices.
    ''' </summary>
    Public Sub setDeviceID(ByVal id As String)
        ' Keeps the first instance whose DeviceID text equals id, so "01" does not match "1". If
        ' nothing matches, info is left Nothing and property reads throw NullReferenceException.
        info = Find("Win32_NetworkAdapter", "DeviceID", id)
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

    Public ReadOnly Property Description As String
        Get
            Return Text(info, "Description")
        End Get
    End Property

    Public ReadOnly Property DeviceID As String
        Get
            Return Text(info, "DeviceID")
        End Get
    End Property

    Public ReadOnly Property GUID As String
        Get
            Return Text(info, "GUID")
        End Get
    End Property

    Public ReadOnly Property InterfaceIndex As String
        Get
            Return Text(info, "InterfaceIndex")
        End Get
    End Property

    Public ReadOnly Property IsNetEnabled As Boolean
        Get
            ' Unlike the text properties, this converts with CBool. A null value gives False,
            ' "True" and "False" parse, and any other text throws InvalidCastException.
            Return CBool(info("NetEnabled"))
        End Get
    End Property

    Public ReadOnly Property MACAddress As String
        Get
            Return Text(info, "MACAddress")
        End Get
    End Property

    Public ReadOnly Property Manufacturer As String
        Get
            Return Text(info, "Manufacturer")
        End Get
    End Property

    Public ReadOnly Property NetConnectionID As String
        Get
            Return Text(info, "NetConnectionID")
        End Get
    End Property

    Public ReadOnly Property PNPDeviceID As String
        Get
            Return Text(info, "PNPDeviceID")
        End Get
    End Property

    Public ReadOnly Property ServiceName As String
        Get
            Return Text(info, "ServiceName")
        End Get
    End Property

    Public ReadOnly Property Speed As String
        Get
            ' Speed is WMI's number as text, unconverted, so numeric use needs parsing first.
            Return Text(info, "Speed")
        End Get
    End Property
End Class
