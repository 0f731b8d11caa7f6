''' <summary>
''' A memory stick, read from WMI's Win32_PhysicalMemory. Its id is the Tag, such as
''' "Physical Memory 0".
''' </summary>
Public Class PhysicalMemory
    Private info As ManagementObject

    ''' <summary>
    ''' The Tag of every instance, in WMI's order.
    ''' </summary>
    Public Shared ReadOnly Property MemoryList As List(Of String)
        Get
            Return Keys("Win32_PhysicalMemory", "Tag")
        End Get
    End Property

    ''' <summary>
    ''' The machine's memory in bytes, from Win32_ComputerSystem.
    ''' </summary>
    Public Shared ReadOnly Property TotalPhysicalMemory As UInt64
        Get
            Return CULng(Instances("Win32_ComputerSystem")(0)("TotalPhysicalMemory"))
        End Get
    End Property

    Public Sub New(ByVal id As String)
        info = Find("Win32_PhysicalMemory", "Tag", id)
    End Sub

    ''' <summary>
    ''' The stick's size in bytes.
    ''' </summary>
    Public ReadOnly Property Capacity As UInt64
        Get
            Return CULng(info("Capacity"))
        End Get
    End Property
End Class
