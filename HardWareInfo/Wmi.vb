''' <summary>
''' Reads the instances of a WMI class for the hardware classes. Each instance is found by its WMI
''' key, and its values are read as WMI holds them.
''' </summary>
Friend Module Wmi
    Function Instances(ByVal wmi_class As String) As List(Of ManagementObject)
        Dim found As New List(Of ManagementObject)
        For Each instance As ManagementObject In New ManagementObjectSearcher("SELECT * FROM " & wmi_class).Get()
            found.Add(instance)
        Next
        Return found
    End Function

    ''' <summary>
    ''' The key value of every instance, in WMI's order.
    ''' </summary>
    Function Keys(ByVal wmi_class As String, ByVal key As String) As List(Of String)
        Return Instances(wmi_class).ConvertAll(Function(instance) Text(instance, key))
    End Function

    ''' <summary>
    ''' The instance whose key is id, or Nothing when WMI has none.
    ''' </summary>
    Function Find(ByVal wmi_class As String, ByVal key As String, ByVal id As String) As ManagementObject
        Return Instances(wmi_class).Find(Function(instance) Text(instance, key) = id)
    End Function

    ''' <summary>
    ''' A value as its text. A null value gives an empty string.
    ''' </summary>
    Function Text(ByVal instance As ManagementObject, ByVal name As String) As String
        Return If(instance(name), "").ToString()
    End Function
End Module
