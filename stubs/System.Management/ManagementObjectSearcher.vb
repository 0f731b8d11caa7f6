' Stand-in for the framework's System.Management (WMI), which Mono leaves unimplemented and which
' these machines do not have. It holds only what HardWareInfo calls. A query
' "SELECT ... FROM Win32_ClassName" is answered with every instance of that class in a repository
' file, read on each query: the file that the WMI_REPOSITORY environment variable names, else
' machine.wmi beside this assembly. In that file a line "[Win32_ClassName]" opens an instance and
' "Property=Value" lines follow; "{a,b}" is an array, and a value in double quotes is a string as
' it stands, such as a GUID in braces. A property that an instance does not list is null.

''' <summary>
''' Runs a WQL query against the repository file.
''' </summary>
Public Class ManagementObjectSearcher
    Private ReadOnly class_name As String

    Public Sub New(ByVal queryString As String)
        Dim query As Match = Regex.Match(queryString, "^\s*SELECT\s+.+?\s+FROM\s+(\w+)\s*$", RegexOptions.IgnoreCase)
        If Not query.Success Then Throw New NotSupportedException("Only SELECT ... FROM class is answered: " & queryString)
        class_name = query.Groups(1).Value
    End Sub

    ''' <summary>
    ''' Every instance of the queried class, in the order of the file.
    ''' </summary>
    Public Function [Get]() As ManagementObjectCollection
        Dim path As String = Environment.GetEnvironmentVariable("WMI_REPOSITORY")
        If String.IsNullOrEmpty(path) Then path = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ManagementObjectSearcher).Assembly.Location), "machine.wmi")

        Dim found As New List(Of ManagementObject)
        Dim instance As ManagementObject = Nothing
        For Each line As String In IO.File.ReadAllLines(path)
            line = line.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                ' Instances of other classes are read too, and then dropped.
                instance = New ManagementObject
                If String.Equals(line.Trim("["c, "]"c), class_name, StringComparison.OrdinalIgnoreCase) Then found.Add(instance)
            ElseIf instance IsNot Nothing AndAlso line.Contains("=") Then
                Dim name As String = line.Substring(0, line.IndexOf("="c)).Trim()
                Dim value As String = line.Substring(line.IndexOf("="c) + 1).Trim()

                If value.Length > 1 AndAlso value.StartsWith("""") AndAlso value.EndsWith("""") Then
                    instance.properties(name) = value.Substring(1, value.Length - 2)
                ElseIf value.StartsWith("{") AndAlso value.EndsWith("}") Then
                    instance.properties(name) = Array.ConvertAll(value.Trim("{"c, "}"c).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries), Function(element) element.Trim())
                Else
                    instance.properties(name) = value
                End If
            End If
        Next

        Return New ManagementObjectCollection(found)
    End Function
End Class

''' <summary>
''' The instances that a query found.
''' </summary>
Public Class ManagementObjectCollection
    Implements IEnumerable

    Private ReadOnly instances As List(Of ManagementObject)

    Friend Sub New(ByVal instances As List(Of ManagementObject))
        Me.instances = instances
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return instances.GetEnumerator()
    End Function
End Class

''' <summary>
''' One instance of a WMI class: its properties by name.
''' </summary>
Public Class ManagementObject
    Friend ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' The property's value: a String, an array of String, or Nothing where WMI holds null.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Dim value As Object = Nothing
            properties.TryGetValue(propertyName, value)
            Return value
        End Get
    End Property
End Class
