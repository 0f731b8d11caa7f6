' Shows system and hardware details in tabbed two-column lists, gathering most of them through the
' HardWareInfo types on BackgroundWorkers. Load fills the operating system list at once and labels
' the tabs. Selecting a tab either starts that tab's worker while its list is still empty, or
' fills a selection combo. A combo change stores the chosen device in a field, clears the list and
' starts the matching worker. Every worker posts rows through BeginInvoke to AddHardwareItem, and
' a shared completion handler stops the progress marquee and re-enables the idle combos. A context
' menu copies the selected value or saves the visible list to a log file.
Imports System_Ninja
Imports HardWareInfo

Public Class SystemAnalysis
    ''' <summary>
    ''' The selection fields below are written by the combo handlers on the UI thread just before
    ''' RunWorkerAsync, and read by the matching worker to pick the device whose rows it posts.
    ''' </summary>
    Dim hard_drive_selected As String
    Dim disk_drive_selected As String
    Dim network_adapter_selected As String
    Dim graphics_card_selected As String

    Private Sub SystemAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The CD drive tab is hidden from the start; its list, combo and worker stay wired up
        ' behind it.
        tabCDDrive.Visible = False

        ' Every list gets the same two columns, Property then Details. AddHardwareItem fills them
        ' in that order, as label then value, and save_log and the clipboard copy read them back
        ' by those indexes.
        lbProcessor.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbProcessor.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbHDD.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbHDD.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbLogical.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbLogical.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbNetwork.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbNetwork.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbMother.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbMother.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbBIOS.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbBIOS.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbMemory.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbMemory.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbGraphics.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbGraphics.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        lbWindows.Columns.Add(get_string("Property"), 162, HorizontalAlignment.Left)
        lbWindows.Columns.Add(get_string("Details"), 340, HorizontalAlignment.Left)

        Try
            ' OSVersion.ToString gives text such as "Microsoft Windows NT 6.1.7601 Service Pack
            ' 1". When the version fragment matches, "NT" is swapped for a release label, which
            ' here gives "Microsoft Windows 7 - 6.1.7601 Service Pack 1". Any other version is
            ' shown unchanged.
            Dim os_ver As String = System.Environment.OSVersion.ToString()

            If os_ver.Contains("6.1.76") Then
                os_ver = os_ver.Replace("NT", "7 -")
            ElseIf os_ver.Contains("6.2.8250") Then
                os_ver = os_ver.Replace("NT", "8 -")
            End If

            ' Load already runs on the UI thread, yet the rows are still posted through
            ' BeginInvoke, just as the workers post theirs. They are therefore added after Load
            ' returns, in the order they were posted.
            lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {os_ver, get_string("Windows Version"), Me.lbWindows})
            lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {System.Environment.MachineName, get_string("Machine Name"), Me.lbWindows})

            ' TickCount counts milliseconds in 32 bits and turns negative after about 24.9 days,
            ' so it is read as unsigned. Each \ truncates. For example, 7,260,000 ms becomes
            ' 7,260 s and then 121 minutes.
            Dim uptime As Double = System.Environment.TickCount And &HFFFFFFFFL
            uptime = uptime \ 1000 \ 60
            lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {uptime.ToString, get_string("System Uptime (minutes)"), Me.lbWindows})

            lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {System.Environment.Version.ToString(), get_string("CLR Version"), Me.lbWindows})
            lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {System.Environment.UserName, get_string("Current User Name"), Me.lbWindows})
            lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {System.Environment.SystemDirectory, get_string("System Directory Path"), Me.lbWindows})
            ' The serial is decoded synchronously here, on the UI thread, while the rows are being
            ' posted. A failure inside GetWindowsSerial comes back as text in the row rather than
            ' reaching this Catch.
            lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {GetWindowsSerial("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\", "DigitalProductId"), get_string("Windows Serial Key"), Me.lbWindows})

            Me.tabOS.Text = get_string("Operating System")
            Me.tabHDD.Text = get_string("Hard Drives")
            Me.tabProcessor.Text = get_string("Processor")
            Me.tabLogical.Text = get_string("Logical Disks")
            Me.tabMotherboard.Text = get_string("Motherboard")
            Me.tabBIOS.Text = get_string("BIOS")
            Me.tabCDDrive.Text = get_string("CD Drive")
            Me.tabMemory.Text = get_string("Physical Memory")
            Me.tabNetwork.Text = get_string("Network Adapter")
            Me.tabGraphics.Text = get_string("Graphics Card")

        Catch ex As Exception
            write_error(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Every visible label passes through here, so the text shown depends on the translation lookup
    ''' in System_Ninja.API.
    ''' </summary>
    Private Function get_string(ByVal str As String) As String
        Return System_Ninja.API.translate_string(str)
    End Function

    Private Sub write_error(ByVal ex As Exception)
        System_Ninja.API.write_error(ex)
    End Sub

    Private Sub tabAnalysis_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabAnalysis.SelectedTabChanged
        Try
            ' Processor, memory, motherboard and BIOS load only while their list is empty. Each
            ' therefore runs its worker once, on first visit, and later visits show the rows
            ' already gathered.
            If tabProcessor.IsSelected Then
                If Me.lbProcessor.Items.Count = 0 Then
                    Me.ThreadProcessor.RunWorkerAsync()
                    API.start_progress_marquee(True)

                End If

            ElseIf tabNetwork.IsSelected Then
                ' The combo text is reset to the prompt on each visit. The selection handlers
                ' compare against this exact translated prompt, so they ignore it.
                cboNetwork.Text = get_string("Please select a network adapter:")

                ' The adapters are listed only while the combo holds exactly one item, so they are
                ' added once. The first real adapter lands at index 1, and selecting it raises
                ' SelectedIndexChanged, which starts ThreadNetwork. One NetworkAdapter object is
                ' built on the first id and then repointed with setDeviceID for each id, so an
                ' empty adapter list fails at the constructor and is logged.
                If Me.cboNetwork.Items.Count = 1 Then
                    Dim adapter As NetworkAdapter = New NetworkAdapter(NetworkAdapter.NetworkAdapterList(0))

                    Dim adapter_string As String
                    For Each adapter_string In NetworkAdapter.NetworkAdapterList
                        adapter.setDeviceID(adapter_string)
                        Me.cboNetwork.Items.Add(adapter.Caption)
                    Next

                    If cboNetwork.Items.Count > 1 Then cboNetwork.SelectedItem = cboNetwork.Items(1)
                End If

            ElseIf tabHDD.IsSelected Then
                Me.boxHDD.Text = get_string("Please select a hard drive:")

                ' Same pattern as the network combo: it is filled once while it holds one item,
                ' and auto-selecting index 1 starts ThreadHardDrive. The entries are drive
                ' captions, which the worker later matches against.
                If Me.boxHDD.Items.Count = 1 Then
                    Dim drive As Hdd = New Hdd(Hdd.DrivesList(0))

                    Dim drive_string As String
                    For Each drive_string In Hdd.DrivesList
                        drive.setDeviceID(drive_string)
                        Me.boxHDD.Items.Add(drive.Caption)
                    Next

                    If Me.boxHDD.Items.Count > 1 Then Me.boxHDD.SelectedItem = Me.boxHDD.Items(1)
                End If

            ElseIf tabOS.IsSelected Then

            ElseIf tabLogical.IsSelected Then
                Me.boxLogical.Text = get_string("Please select a disk drive:")

                ' Entries are formatted as "<type> (<caption>)", and
                ' boxLogical_SelectedIndexChanged cuts the caption back out of the parentheses.
                ' Contains skips a second identical entry, so repeated type and caption pairs show
                ' once.
                If Me.boxLogical.Items.Count = 1 Then

                    Dim drive As LogicalDisk = New LogicalDisk(LogicalDisk.LogicalDiskList(0))

                    Dim drive_string As String
                    For Each drive_string In LogicalDisk.LogicalDiskList
                        drive.setDeviceID(drive_string)

                        If Not boxLogical.Items.Contains(drive.DriveType & " (" & drive.Caption & ")") Then
                            Me.boxLogical.Items.Add(drive.DriveType & " (" & drive.Caption & ")")
                        End If
                    Next

                    If Me.boxLogical.Items.Count > 1 Then Me.boxLogical.SelectedItem = Me.boxLogical.Items(1)
                End If

            ElseIf tabMemory.IsSelected Then
                If Me.lbMemory.Items.Count = 0 Then
                    Me.ThreadMemory.RunWorkerAsync()
                    API.start_progress_marquee(True)
                End If

            ElseIf tabCDDrive.IsSelected Then
                Me.boxCD.Text = get_string("Please select a disk drive:")

                If Me.boxCD.Items.Count = 1 Then
                    ' CD entries are the raw ids from CDromDriveList rather than captions, and
                    ' nothing is auto-selected here.
                    For Each cd As String In CdromDrive.CDromDriveList
                        Me.boxCD.Items.Add(cd)
                    Next
                End If

            ElseIf tabMotherboard.IsSelected Then
                If Me.lbMother.Items.Count = 0 Then
                    Me.ThreadMotherboard.RunWorkerAsync()
                    API.start_progress_marquee(True)
                End If

            ElseIf tabBIOS.IsSelected Then
                If Me.lbBIOS.Items.Count = 0 Then
                    Me.ThreadBios.RunWorkerAsync()
                    API.start_progress_marquee(True)
                End If

            ElseIf tabGraphics.IsSelected Then
                cboGraphics.Text = get_string("Please select a graphics card:")

                ' A new Gpu object is built per id and only its Name is listed.
                ' cboGraphics_SelectedIndexChanged later maps the chosen name back to an id
                ' through get_GPU_device_id.
                If Me.cboGraphics.Items.Count = 1 Then

                    For Each gpu_id As String In Gpu.GPUList
                        Dim device_gpu As Gpu = New Gpu(gpu_id)
                        cboGraphics.Items.Add(device_gpu.Name)
                    Next

                End If

                ' Unlike the other combos, this selection runs on every visit to the tab, not only
                ' on first fill.
                If cboGraphics.Items.Count > 1 Then cboGraphics.SelectedItem = cboGraphics.Items(1)

            End If

        Catch ex As Exception
            write_error(ex)

        End Try
    End Sub

    Private Sub mnuWindowsInfo_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuWindowsInfo.Opening
        ' The whole menu is disabled when the list under the active tab is empty. Copy is offered
        ' only when exactly one row is selected.
        If Me.return_active_control.Items.Count = 0 Then
            mnuWindowsInfo.Enabled = False
        Else
            mnuWindowsInfo.Enabled = True
        End If

        If Me.return_active_control.SelectedItems.Count = 1 Then
            CopyToClipboardToolStripMenuItem.Visible = True
        Else
            CopyToClipboardToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Picks the list behind the selected tab, falling back to lbWindows when no tab check matches.
    ''' Since only one tab is selected at a time, at most one assignment after the default takes
    ''' effect.
    ''' </summary>
    Function return_active_control() As ListView
        Dim control_to_save As ListView = Me.lbWindows

        If tabBIOS.IsSelected Then control_to_save = Me.lbBIOS
        If tabOS.IsSelected Then control_to_save = Me.lbWindows
        If tabHDD.IsSelected Then control_to_save = Me.lbHDD
        If tabProcessor.IsSelected Then control_to_save = Me.lbProcessor
        If tabLogical.IsSelected Then control_to_save = Me.lbLogical
        If tabMotherboard.IsSelected Then control_to_save = Me.lbMother
        If tabNetwork.IsSelected Then control_to_save = Me.lbNetwork
        If tabCDDrive.IsSelected Then control_to_save = Me.lbCD
        If tabMemory.IsSelected Then control_to_save = Me.lbMemory
        If tabGraphics.IsSelected Then control_to_save = Me.lbGraphics

        Return control_to_save
    End Function

    Private Sub SaveListToTextFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveListToTextFileToolStripMenuItem.Click
        Me.save_log(return_active_control)
    End Sub

    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        ' Copy takes column 1, the Details value, of each selected row. The menu shows this item
        ' only with one row selected, so a single value is copied.
        Try
            Dim value As String

            Dim item As System.Windows.Forms.ListViewItem
            For Each item In return_active_control.Items
                value = item.SubItems(1).Text

                If item.Selected Then
                    API.copy_to_clipboard(value, "The selected text was added to the clipboard")
                End If

            Next

        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the fixed BIOS properties in order and then one "BIOS Information" row per
    ''' characteristics entry. All rows share that label, so they are told apart only by their
    ''' value.
    ''' </summary>
    Private Sub ThreadBios_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadBios.DoWork
        Dim bios_info As New Bios

        Try
            Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {bios_info.Manufacturer, get_string("BIOS Manufacturer"), Me.lbBIOS})
            Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {bios_info.Caption, get_string("BIOS Caption"), Me.lbBIOS})
            Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {bios_info.CurrentLanguage, get_string("Current Language"), Me.lbBIOS})
            Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {bios_info.ReleaseDate, get_string("Release Date"), Me.lbBIOS})
            Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {bios_info.SMBIOSBIOSVersion, get_string("Version"), Me.lbBIOS})
            Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {bios_info.SMBIOSMajorVersion, get_string("Major Version"), Me.lbBIOS})
            Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {bios_info.SMBIOSMinorVersion, get_string("Minor Version"), Me.lbBIOS})

            ' If BIOSCharacteristics throws, the rows already posted stay, and the error is
            ' logged.
            For Each info As String In bios_info.BIOSCharacteristics
                Me.lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {info, get_string("BIOS Information"), Me.lbBIOS})
            Next

        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    Private Sub ThreadProcessor_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadProcessor.DoWork
        ' Only the first entry of CpusList is read, so on a machine with several processors the
        ' list describes one. The constructor runs before the Try, so a failure there ends the
        ' worker. BackgroundWorker then reports it through RunWorkerCompleted, and the list stays
        ' empty, so the next visit retries.
        Dim processor As Cpu = New Cpu(Cpu.CpusList(0))

        Try
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.Name, get_string("Name"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.Status, get_string("Status"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.Manufacturer, get_string("Manufacturer"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.Caption, get_string("Caption"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.Architecture, get_string("Architecture"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.NumberofCores, get_string("Number of cores"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.ProcessorType, get_string("Type"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.AddressWidth, get_string("Address Width"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.Availability, get_string("Availability"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.CurrentClockSpeed, get_string("Current Clock Speed"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.MaxClockSpeed, get_string("Maximum Clock Speed"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.CurrentVoltage, get_string("Current Voltage"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.DataWidth, get_string("Data Width"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.DeviceID, get_string("Device ID"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.ExternalClockFreq, get_string("External Clock Frequency"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.L2CacheSize, get_string("L2 Cache Size"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.L2CacheSpeed, get_string("L2 Cache Speed"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.L3CacheSize, get_string("L3 Cache Size"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.L3CacheSpeed, get_string("L3 Cache Speed"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.PowerManagementSupported, get_string("Power Management Supported"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.Socket, get_string("Socket"), Me.lbProcessor})
            Me.lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {processor.VoltageCap, get_string("Voltage Cap"), Me.lbProcessor})

        Catch ex As Exception
            write_error(ex)

        End Try
    End Sub

    Private Sub ThreadLogicalDisks_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadLogicalDisks.DoWork
        ' Walks every logical disk, repointing one object with setDeviceID, and posts rows only
        ' for the disk whose Caption equals disk_drive_selected. If two disks share that caption,
        ' rows for both are added.
        Dim _Drive As New HardWareInfo.LogicalDisk(HardWareInfo.LogicalDisk.LogicalDiskList(0))

        For Each v As String In HardWareInfo.LogicalDisk.LogicalDiskList
            _Drive.setDeviceID(v)
            If disk_drive_selected = _Drive.Caption Then
                Try
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {"(" & _Drive.Caption & ")", get_string("Local Disk:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.Description, get_string("Description:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.DriveType, get_string("Drive Type:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.FileSystem, get_string("File System:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.VolumeSerialNumber, get_string("Serial Number:"), Me.lbLogical})

                    ' Sizes are cut down with integer division, which truncates at each step. For
                    ' example, 500,107,862,016 bytes gives 476,940 MiB and then 465 GiB.
                    Dim size_in_mb As Double = _Drive.TotalSize \ 1024 \ 1024
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {FormatNumber(_Drive.TotalSize, 0), get_string("Total size in Bytes:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {FormatNumber(size_in_mb, 0) & " MiB", get_string("Total Size in Megabytes:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {FormatNumber(size_in_mb \ 1024, 0) & " GiB", get_string("Total Size in Gigabytes:"), Me.lbLogical})

                    Dim free_space_in_mb As Double = _Drive.FreeSpace \ 1024 \ 1024

                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {FormatNumber(_Drive.FreeSpace, 0) & "B", get_string("Free Space in Bytes:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {FormatNumber(free_space_in_mb, 0) & "MB", get_string("Free Space in Megabytes:"), Me.lbLogical})
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {((free_space_in_mb \ 1024) & "GB"), get_string("Free Space in Gigabytes:"), Me.lbLogical})

                    ' The percentage uses the truncated MiB values and is rounded to two places.
                    ' For example, 100,000 MiB free of 476,940 MiB gives 20.97.
                    Dim free_space_percent As Double = FormatNumber(Math.Round(free_space_in_mb / size_in_mb * 100, 2))
                    Me.lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {free_space_percent & "%", get_string("Space Remaining:"), Me.lbLogical})


                Catch ex As Exception
                    write_error(ex)

                End Try
            End If
        Next
    End Sub

    Private Sub ThreadMotherboard_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadMotherboard.DoWork
        ' Four fixed rows come from one Motherboard object created before the Try. An exception
        ' part way through keeps the rows already posted.
        Dim _Motherboard As New HardWareInfo.Motherboard

        Try
            Me.lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Motherboard.Product, get_string("Product:"), Me.lbMother})
            Me.lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Motherboard.Manufacturer, get_string("Manufacturer:"), Me.lbMother})
            Me.lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Motherboard.SerialNumber, get_string("Serial Number:"), Me.lbMother})
            Me.lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Motherboard.Version, get_string("Version:"), Me.lbMother})

        Catch ex As Exception
            write_error(ex)

        End Try
    End Sub

    Private Sub ThreadHardDrive_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadHardDrive.DoWork
        ' Same search as the logical disk worker: every drive id is visited and only captions
        ' equal to hard_drive_selected post rows. Equal captions therefore produce repeated
        ' blocks.
        Dim _Drive As New HardWareInfo.Hdd(HardWareInfo.Hdd.DrivesList(0))
        For Each v As String In HardWareInfo.Hdd.DrivesList
            _Drive.setDeviceID(v)

            If hard_drive_selected = _Drive.Caption Then
                Try
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.Caption, get_string("Name"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.Model, get_string("Model"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.BytesPerSector, get_string("Bytes Per Sector"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.FirmwareRevision, get_string("Firmware Revision"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.InterfaceType, get_string("Interface Type"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.MediaType, get_string("Media Type"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.Partitions, get_string("Partitions"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.PNPDeviceID, get_string("PNP Device ID"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.SectorsPerTrack, get_string("Sectors Per Track"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.SerialNumber, get_string("Serial Number"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.TotalCylinders, get_string("Total Cylinders"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.TotalHeads, get_string("Total Heads"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.TotalSectors, get_string("Total Sectors"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.TotalTracks, get_string("Total Tracks"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.TracksPerCylinder, get_string("Tracks Per Cylinder"), Me.lbHDD})
                    Me.lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {_Drive.TotalSizeInBytes, get_string("Total Size In Bytes"), Me.lbHDD})

                Catch ex As Exception
                    write_error(ex)
                End Try

            End If
        Next

    End Sub

    Private Sub ThreadNetwork_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadNetwork.DoWork
        ' Rows are posted for each adapter whose Caption equals the selection, so adapters that
        ' share a caption add one block of rows each.
        Dim adapter As NetworkAdapter = New NetworkAdapter(NetworkAdapter.NetworkAdapterList(0))

        For Each v As String In NetworkAdapter.NetworkAdapterList
            adapter.setDeviceID(v)

            If network_adapter_selected = adapter.Caption Then
                Try

                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.Name, get_string("Name"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.Caption, get_string("Caption"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.Description, get_string("Description"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.DeviceID, get_string("DeviceID"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.GUID, get_string("GUID"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.InterfaceIndex, get_string("Interface Index"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.IsNetEnabled.ToString, get_string("Network Enabled"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.MACAddress, get_string("MAC Address"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.Manufacturer, get_string("Manufacturer"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.NetConnectionID, get_string("Connection ID"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.PNPDeviceID, get_string("PNP Device ID"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.ServiceName, get_string("Service Name"), Me.lbNetwork})
                    Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {adapter.Speed, get_string("Speed"), Me.lbNetwork})

                Catch ex As Exception
                    write_error(ex)

                End Try

            End If
        Next
    End Sub

    Private Sub ThreadMemory_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadMemory.DoWork
        Dim x As Integer
        Try
            ' The first row is the total in whole megabytes, truncated, and grouping digits are
            ' forced on by TriState.True. After that, one capacity row follows per memory module,
            ' numbered from 1.
            Dim num_sticks As Integer = HardWareInfo.PhysicalMemory.MemoryList.Count
            Me.lbMemory.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {FormatNumber((HardWareInfo.PhysicalMemory.TotalPhysicalMemory) \ 1024 \ 1024, 0, , , TriState.True) & " " & get_string("Megabytes"), get_string("Total Physical Memory"), Me.lbMemory})

            For x = 0 To num_sticks - 1
                Dim _Ram As New HardWareInfo.PhysicalMemory(HardWareInfo.PhysicalMemory.MemoryList(x))

                Dim memory_size As Double = (_Ram.Capacity) \ 1024 \ 1024
                ' The label is built from separately translated words and then passed through
                ' get_string once more. The row label is thus the lookup result of "<Device> <n>
                ' <Capacity>".
                Me.lbMemory.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {FormatNumber(memory_size, 0, , , TriState.True) & " " & get_string("Megabytes"), get_string(get_string("Device") & " " & CStr(x + 1) & " " & get_string("Capacity")), Me.lbMemory})

            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ThreadGraphics_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadGraphics.DoWork
        ' graphics_card_selected holds a device id from get_GPU_device_id, not the display name.
        ' Every row names lbGraphics as its target list.
        Dim card As Gpu = New Gpu(graphics_card_selected)
        Try
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.Name, get_string("Name"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.Caption, get_string("Caption"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.DriverVersion, get_string("Driver Version"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.AdapterDACType, get_string("Adapter DAC Type"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.AdapterRAM, get_string("Adapter RAM"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.CurrentBitsPerPixel, get_string("Current Bits Per Pixel"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.CurrentHorizontalResolution, get_string("Current Horizontal Resolution"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.CurrentNumberOfColors, get_string("Current Number Of Colors"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.CurrentRefreshRate, get_string("Current Refresh Rate"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.PNPDeviceID, get_string("PNP Device ID"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.VideoModeDescription, get_string("Video Mode Description"), Me.lbGraphics})
            Me.lbNetwork.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {card.VideoProcessor, get_string("Video Processor"), Me.lbGraphics})

        Catch ex As Exception
            write_error(ex)

        End Try
    End Sub

    Private Sub ThreadCDDrive_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadCDDrive.DoWork
        ' Always describes the first CD drive in CDromDriveList. The boxCD selection is not read
        ' here.
        Dim cd As New CdromDrive(CdromDrive.CDromDriveList(0))
        Try
            Me.lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {cd.Name, get_string("Name"), Me.lbCD})
            Me.lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {cd.Caption, get_string("Caption"), Me.lbCD})
            Me.lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {cd.Capability, get_string("Capability"), Me.lbCD})
            Me.lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), New Object() {cd.DriveLetter, get_string("Drive Letter"), Me.lbCD})

        Catch ex As Exception
            write_error(ex)

        End Try
    End Sub

    Private Sub boxLogical_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxLogical.SelectedIndexChanged
        Try
            ' The prompt text itself is also a selected item, so it is filtered out by comparing
            ' against the same translated string set in the tab handler.
            If Me.boxLogical.Text <> get_string("Please select a disk drive:") Then
                Me.lbLogical.Items.Clear()
                ' The combo is disabled until the worker completes. This keeps a second selection
                ' from calling RunWorkerAsync while the worker is busy, which would throw.
                boxLogical.Enabled = False
                API.start_progress_marquee(True)

                ' Everything up to and including the first "(" is removed, then trailing ")"
                ' characters are trimmed. For example, "<type> (C:)" becomes "C:)" and then "C:",
                ' which is matched against each disk's Caption.
                Dim drive_caption As String = Me.boxLogical.Text.Remove(0, Me.boxLogical.Text.IndexOf("(") + 1)
                disk_drive_selected = drive_caption.TrimEnd(")"c)
                ThreadLogicalDisks.RunWorkerAsync()
            End If

        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    Private Sub boxHDD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxHDD.SelectedIndexChanged
        Try
            If Me.boxHDD.Text <> get_string("Please select a hard drive:") Then
                Me.lbHDD.Items.Clear()
                boxHDD.Enabled = False
                API.start_progress_marquee(True)

                ' The combo text is the drive caption itself, since the tab handler listed
                ' captions, so it is stored as is.
                hard_drive_selected = boxHDD.Text
                ThreadHardDrive.RunWorkerAsync()
            End If

        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    Private Sub cboNetwork_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNetwork.SelectedIndexChanged
        Try
            If Me.cboNetwork.Text <> get_string("Please select a network adapter:") Then
                Me.lbNetwork.Items.Clear()
                cboNetwork.Enabled = False
                API.start_progress_marquee(True)

                ' The combo entries are adapter captions, so the worker compares this text
                ' directly with each adapter's Caption.
                network_adapter_selected = cboNetwork.Text
                ThreadNetwork.RunWorkerAsync()
            End If

        Catch ex As Exception
            write_error(ex)

        End Try
    End Sub

    Private Sub cboGraphics_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGraphics.SelectedIndexChanged
        Try
            If Me.cboGraphics.Text <> get_string("Please select a graphics card:") Then
                Me.lbGraphics.Items.Clear()
                cboGraphics.Enabled = False
                API.start_progress_marquee(True)

                ' The chosen name is turned into a device id here on the UI thread. The first GPU
                ' with a matching name wins, and a failed match falls back to a fixed id.
                graphics_card_selected = get_GPU_device_id(cboGraphics.Text)

                ' Only this worker is guarded with IsBusy. If it is still running, the new id is
                ' stored, but no new run starts for it.
                If Not ThreadGraphics.IsBusy Then ThreadGraphics.RunWorkerAsync()
            End If

        Catch ex As Exception
            write_error(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Shared completion handler for every worker. It stops the marquee and re-enables each
    ''' selection combo whose worker is not still running, including ones whose worker never ran.
    ''' </summary>
    Private Sub AnalysisWorkersCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ThreadCDDrive.RunWorkerCompleted, ThreadProcessor.RunWorkerCompleted, _
          ThreadHardDrive.RunWorkerCompleted, ThreadLogicalDisks.RunWorkerCompleted, ThreadMotherboard.RunWorkerCompleted, ThreadMemory.RunWorkerCompleted, _
           ThreadBios.RunWorkerCompleted, ThreadNetwork.RunWorkerCompleted, ThreadGraphics.RunWorkerCompleted
        ' This pairs with the start_progress_marquee(True) call made before each worker is
        ' launched.
        API.start_progress_marquee(False)

        boxHDD.Enabled = Not ThreadHardDrive.IsBusy
        boxLogical.Enabled = Not ThreadLogicalDisks.IsBusy
        cboNetwork.Enabled = Not ThreadNetwork.IsBusy
        cboGraphics.Enabled = Not ThreadGraphics.IsBusy

    End Sub

    ''' <summary>
    ''' The delegate signature matches AddHardwareItem, so callers can queue it through BeginInvoke
    ''' with a three-element Object array of value, label and target list.
    ''' </summary>
    Delegate Sub AddHardwareValue(ByVal item As String, ByVal type As String, ByVal lv_ctrl As ListView)

    ''' <summary>
    ''' Must run on the thread that owns lv, which is why every caller queues it through
    ''' BeginInvoke. Each call appends one row whose column 0 is the label and column 1 is the
    ''' value, and a failure is logged.
    ''' </summary>
    Sub AddHardwareItem(ByVal item As String, ByVal type As String, ByVal lv As ListView)
        Dim element(1) As String
        Try
            element(0) = type
            element(1) = item

            Dim row As New ListViewItem(element)
            lv.Items.Add(row)
        Catch ex As Exception
            write_error(ex)
        End Try

    End Sub

    Sub save_log(ByVal control As ListView)
        ' The wait cursor is restored at the end. Because there is no Try here, an exception while
        ' writing skips that restore and travels up to the click handler.
        Me.Cursor = Cursors.WaitCursor

        Dim file_dialog As New SaveFileDialog
        file_dialog.Filter = "Log File (*.log)|*.log"
        file_dialog.DefaultExt = ".txt"
        file_dialog.FilterIndex = 2
        file_dialog.RestoreDirectory = True

        If file_dialog.ShowDialog = DialogResult.OK Then
            ' The old file is deleted first because each row below is appended with
            ' WriteAllText(…, True). Without the delete, a save over an existing file would add to
            ' its old contents.
            System.IO.File.Delete(file_dialog.FileName)

            Dim item As System.Windows.Forms.ListViewItem

            For Each item In control.Items
                Dim type As String = item.SubItems(0).Text
                Dim value As String = item.SubItems(1).Text

                ' Each row becomes one line, "<label>  {<value>}". For example, the machine name
                ' row is written as "Machine Name  {PC1}".
                My.Computer.FileSystem.WriteAllText(file_dialog.FileName, type & "  {" & value & "}" & Environment.NewLine, True)
            Next

            API.display_tooltip_alert(get_string("Log file saved!"))

        End If

        Me.Cursor = Cursors.Default
    End Sub

    Public Function GetWindowsSerial(ByVal KeyPath As String, ByVal ValueName As String) As String

        Try
            ' Registry.GetValue returns Nothing only when the key itself is missing. When just the
            ' value is missing, it returns the default 0, and indexing that fails and lands in the
            ' Catch, which returns the translated error text.
            Dim Key_Value = My.Computer.Registry.GetValue(KeyPath, ValueName, 0)
            If Key_Value Is Nothing Then Return "N/A"

            Dim i, Start, Finish As Integer

            Start = 52
            Finish = 67

            Dim Elements(24) As String
            Elements(0) = "B"
            Elements(1) = "C"
            Elements(2) = "D"
            Elements(3) = "F"
            Elements(4) = "G"
            Elements(5) = "H"
            Elements(6) = "J"
            Elements(7) = "K"
            Elements(8) = "M"
            Elements(9) = "P"
            Elements(10) = "Q"
            Elements(11) = "R"
            Elements(12) = "T"
            Elements(13) = "V"
            Elements(14) = "W"
            Elements(15) = "X"
            Elements(16) = "Y"
            Elements(17) = "2"
            Elements(18) = "3"
            Elements(19) = "4"
            Elements(20) = "6"
            Elements(21) = "7"
            Elements(22) = "8"
            Elements(23) = "9"

            Dim key_length, divided_bytes As Integer
            ' The output is 29 characters long, made of 25 key characters and 4 dashes.
            ' divided_bytes is the number of bytes divided on each pass.
            key_length = 29
            divided_bytes = 15

            ' key_cache receives the 16 bytes at offsets Start through Finish, in slots 0 to 15,
            ' and is then divided in place by the loop below.
            Dim key_cache(15) As String

            For i = Start To Finish

                key_cache(i - Start) = Key_Value(i)

            Next i

            Dim keyOutput As String
            Dim byte_index, position As Integer

            keyOutput = ""

            ' Characters are produced from position 28 down to 0, least significant digit first.
            ' That order is why the finished string is reversed before it is returned.
            For position = key_length - 1 To 0 Step -1
                ' A dash goes where (position + 1) is a multiple of 6, that is position = 23, 17, 11
                ' and 5. After reversal this gives five groups of five characters.
                If ((position + 1) Mod 6) = 0 Then
                    keyOutput = keyOutput & "-"
                Else
                    Dim remainder As Integer = 0
                    ' Long division by 24 of the number held in key_cache, with index 14 as the
                    ' most significant byte. Each byte is replaced by its quotient, and remainder
                    ' ends as the remainder of the whole division, which picks the character.
                    For byte_index = divided_bytes - 1 To 0 Step -1
                        ' Or works like + here because remainder * 256 has zero low bits and each
                        ' byte stays below 256. For example, remainder = 5 with byte 48 gives 1328,
                        ' which yields quotient 55 and remainder 8.
                        Dim x As Integer = (remainder * 256) Or key_cache(byte_index)
                        key_cache(byte_index) = (x \ 24)
                        remainder = x Mod 24
                    Next byte_index
                    ' The remainder is always between 0 and 23, so it indexes only the filled
                    ' slots of Elements.
                    keyOutput = keyOutput & Elements(remainder)
                End If
            Next

            Return StrReverse(keyOutput)

        Catch ex As Exception
            Return get_string("Error occurred")

        End Try

    End Function

    ''' <summary>
    ''' Builds a Gpu object for each id and returns the first id whose Name equals device_name. Both
    ''' the no-match path and any exception return the same fixed fallback id, so the caller always
    ''' receives a string.
    ''' </summary>
    Private Function get_GPU_device_id(ByVal device_name As String) As String

        Try
            Dim gpu_attributes As Gpu
            For Each card As String In Gpu.GPUList
                gpu_attributes = New Gpu(card)

                If gpu_attributes.Name = device_name Then
                    Return card
                End If

            Next

            Return "VideoController1"

        Catch ex As Exception
            write_error(ex)
            Return "VideoController1"
        End Try

    End Function
End Class
