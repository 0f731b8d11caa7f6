''' <summary>
''' The BIOS, read from WMI's Win32_BIOS.
''' </summary>
Public Class Bios
    ''' <summary>
    ''' Holds the Win32_BIOS instance that the constructor loads. Every property reads from it, so
    ''' values stay those of that one query for the object's life.
    ''' </summary>
    Private info As ManagementObject

    ''' <summary>
    ''' The meaning of each Win32_BIOS.BIOSCharacteristics code from 0 to 39, as the SMBIOS BIOS
    ''' characteristics list gives it.
    ''' </summary>
    Private Shared ReadOnly characteristics As String() = {
        "Reserved", "Reserved", "Unknown", "BIOS Characteristics Not Supported", "ISA is supported",
        "MCA is supported", "EISA is supported", "PCI is supported", "PC Card (PCMCIA) is supported",
        "Plug and Play is supported", "APM is supported", "BIOS is Upgradeable (Flash)",
        "BIOS shadowing is allowed", "VL-VESA is supported", "ESCD support is available",
        "Boot from CD is supported", "Selectable Boot is supported", "BIOS ROM is socketed",
        "Boot From PC Card (PCMCIA) is supported", "EDD (Enhanced Disk Drive) Specification is supported",
        "Int 13h - Japanese Floppy for NEC 9800 1.2mb (3.5"", 1k Bytes/Sector, 360 RPM) is supported",
        "Int 13h - Japanese Floppy for Toshiba 1.2mb (3.5"", 360 RPM) is supported",
        "Int 13h - 5.25"" / 360 KB Floppy Services are supported",
        "Int 13h - 5.25"" /1.2MB Floppy Services are supported",
        "Int 13h - 3.5"" / 720 KB Floppy Services are supported",
        "Int 13h - 3.5"" / 2.88 MB Floppy Services are supported",
        "Int 5h, Print Screen Service is supported", "Int 9h, 8042 Keyboard services are supported",
        "Int 14h, Serial Services are supported", "Int 17h, printer services are supported",
        "Int 10h, CGA/Mono Video Services are supported", "NEC PC-98", "ACPI is supported",
        "USB Legacy is supported", "AGP is supported", "I2O boot is supported", "LS-120 boot is supported",
        "ATAPI ZIP Drive boot is supported", "1394 boot is supported", "Smart Battery is supported"}

    Public Sub New()
        ' Takes the first instance in WMI's order. If the query returns none, the list index
        ' throws ArgumentOutOfRangeException, so construction fails rather than leaving info
        ' Nothing.
        info = Instances("Win32_BIOS")(0)
    End Sub

    Public ReadOnly Property Manufacturer As String
        Get
            ' Text turns a null value into an empty string, so a missing property reads as ""
            ' rather than Nothing.
            Return Text(info, "Manufacturer")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Text(info, "Caption")
        End Get
    End Property

    Public ReadOnly Property CurrentLanguage As String
        Get
            Return Text(info, "CurrentLanguage")
        End Get
    End Property

    Public ReadOnly Property ReleaseDate As String
        Get
            ' The date comes back as WMI's own text and is not parsed into a DateTime.
            Return Text(info, "ReleaseDate")
        End Get
    End Property

    Public ReadOnly Property SMBIOSBIOSVersion As String
        Get
            Return Text(info, "SMBIOSBIOSVersion")
        End Get
    End Property

    Public ReadOnly Property SMBIOSMajorVersion As String
        Get
            ' The major and minor parts are separate texts, so callers join them themselves, for
            ' example "2" and "7" into "2.7".
            Return Text(info, "SMBIOSMajorVersion")
        End Get
    End Property

    Public ReadOnly Property SMBIOSMinorVersion As String
        Get
            Return Text(info, "SMBIOSMinorVersion")
        End Get
    End Property

    ''' <summary>
    ''' The meaning of each code in BIOSCharacteristics, in WMI's order. Codes 40 to 47 are reserved
    ''' for the BIOS vendor and 48 to 63 for the system vendor. A null value gives an empty list.
    ''' </summary>
    Public ReadOnly Property BIOSCharacteristics As List(Of String)
        Get
            Dim meanings As New List(Of String)
            ' A null array becomes an empty Integer array, so the loop runs zero times. Each
            ' element is converted to Integer as the loop takes it.
            For Each code As Integer In If(info("BIOSCharacteristics"), New Integer() {})
                ' Codes 0 to 39 index the table directly, so code 7 gives "PCI is supported".
                ' Codes 40 to 47 and 48 upward fall to the two fixed texts below, so code 52 gives
                ' "Reserved for system vendor".
                If code < 40 Then
                    meanings.Add(characteristics(code))
                ElseIf code < 48 Then
                    meanings.Add("Reserved for BIOS vendor")
                Else
                    meanings.Add("Reserved for system vendor")
                End If
            Next
            ' Holds one entry per code, in the array's order, so duplicate codes give duplicate
            ' entries.
            Return meanings
        End Get
    End Property
End Class
