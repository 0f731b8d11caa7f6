Imports HardWareInfo

''' <summary>
''' HardWareInfo's rules, on repository files of the tests' own.
''' </summary>
Public Class HardWareInfoTests
    ''' <summary>
    ''' Points the WMI stand-in at a repository that holds the given lines.
    ''' </summary>
    Private Sub UseRepository(ByVal ParamArray lines As String())
        ' GetTempFileName creates a new file on each call, so each test gets a repository of its
        ' own. The variable is shared by the whole process.
        Dim repository As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(repository, lines)
        Environment.SetEnvironmentVariable("WMI_REPOSITORY", repository)
    End Sub

    <Fact>
    Sub ListsHoldEveryKeyInOrderAndOneObjectMovesBetweenThem()
        ' An earlier test may have left WMI_REPOSITORY pointing at a temporary file, so the shared
        ' test.wmi is selected again.
        Environment.SetEnvironmentVariable("WMI_REPOSITORY", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "test.wmi"))

        Assert.Equal({"\\.\PHYSICALDRIVE0", "\\.\PHYSICALDRIVE1"}, Hdd.DrivesList)
        Assert.Equal({"Physical Memory 0", "Physical Memory 1"}, PhysicalMemory.MemoryList)
        ' 6442450944 is 4294967296 plus the 2147483648 of Physical Memory 1, so the total is the
        ' sum of both sticks.
        Assert.Equal(6442450944UL, PhysicalMemory.TotalPhysicalMemory)
        Assert.Equal(2147483648UL, New PhysicalMemory("Physical Memory 1").Capacity)

        Dim adapter As New NetworkAdapter("2")
        Assert.False(adapter.IsNetEnabled)
        ' setDeviceID moves this same object from adapter 2 to adapter 1, and Caption and
        ' IsNetEnabled then report adapter 1.
        adapter.setDeviceID("1")
        Assert.Equal("[00000001] Wired", adapter.Caption)
        Assert.True(adapter.IsNetEnabled)
    End Sub

    <Fact>
    Sub DriveTypeIsTheTextOfItsCode()
        ' Seven disks whose DeviceID and DriveType are both the codes 0 to 6, so the list order
        ' pairs each code with its expected text.
        UseRepository(Enumerable.Range(0, 7).SelectMany(Function(code) {"[Win32_LogicalDisk]", "DeviceID=" & code, "DriveType=" & code}).ToArray())

        Assert.Equal({"Unknown", "No Root Directory", "Removable Disk", "Local Disk", "Network Drive", "Compact Disc", "RAM Disk"},
                     LogicalDisk.LogicalDiskList.Select(Function(id) New LogicalDisk(id).DriveType))
    End Sub

    <Fact>
    Sub BiosCharacteristicsAreTheMeaningOfEachCode()
        ' 40 and 47, then 48 and 63, are the two ends of each vendor range, so both ends must give
        ' the same text.
        UseRepository("[Win32_BIOS]", "BIOSCharacteristics={0,3,39,40,47,48,63}")

        Assert.Equal({"Reserved", "BIOS Characteristics Not Supported", "Smart Battery is supported", "Reserved for BIOS vendor",
                      "Reserved for BIOS vendor", "Reserved for system vendor", "Reserved for system vendor"}, New Bios().BIOSCharacteristics)
    End Sub

    <Fact>
    Sub NullValuesGiveEmptyValues()
        ' Sections without value lines leave every key null.
        UseRepository("[Win32_BIOS]", "[Win32_CDROMDrive]", "DeviceID=CD0", "[Win32_LogicalDisk]", "DeviceID=C:")

        Assert.Empty(New Bios().BIOSCharacteristics)
        Assert.Equal("", New Bios().Manufacturer)
        Assert.Equal("", New CdromDrive("CD0").Capability)
        Assert.Equal(0UL, New LogicalDisk("C:").FreeSpace)
    End Sub
End Class
