''' <summary>
''' The motherboard, read from WMI's Win32_BaseBoard.
''' </summary>
Public Class Motherboard
    ''' <summary>
    ''' Filled once in the constructor from the first Win32_BaseBoard instance.
    ''' </summary>
    Private info As ManagementObject

    Public Sub New()
        ' Index 0 throws ArgumentOutOfRangeException when WMI returns no instance, so the object
        ' is never built with info left Nothing.
        info = Instances("Win32_BaseBoard")(0)
    End Sub

    Public ReadOnly Property Product As String
        Get
            Return Text(info, "Product")
        End Get
    End Property

    Public ReadOnly Property Manufacturer As String
        Get
            Return Text(info, "Manufacturer")
        End Get
    End Property

    Public ReadOnly Property SerialNumber As String
        Get
            Return Text(info, "SerialNumber")
        End Get
    End Property

    Public ReadOnly Property Version As String
        Get
            Return Text(info, "Version")
        End Get
    End Property
End Class
