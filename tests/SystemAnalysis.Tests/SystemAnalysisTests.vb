''' <summary>
''' One test for each job of the form, through the form as the program creates it.
''' </summary>
Public Class SystemAnalysisTests
    <Fact>
    Sub OperatingSystemTabListsItsRowsAfterLoad()
        ' OpenForm returns only after lbWindows holds seven rows, so the Operating System tab is
        ' already filled here.
        Using form = OpenForm()
            Assert.True(form.tabOS.IsSelected)
            Assert.Equal({"Windows Version", "Machine Name", "System Uptime (minutes)", "CLR Version", "Current User Name", "System Directory Path", "Windows Serial Key"},
                         form.lbWindows.Items.Cast(Of ListViewItem).Select(Function(row) row.Text))
            ' Row 1 is compared with the running machine's name, not with a value from the
            ' repository.
            Assert.Equal("Machine Name=" & Environment.MachineName, Rows(form.lbWindows)(1))
        End Using
    End Sub

    <Fact>
    Sub GetWindowsSerialDecodesBytes52To66()
        ' The array has 164 bytes, indexes 0 to 163.
        Dim product_id(163) As Byte
        ' Bytes 51 and 67 lie just outside 52 to 66 and are set to 255. If either took part in
        ' decoding, the expected key would not match.
        product_id(51) = 255
        product_id(52) = 25
        product_id(66) = 1
        product_id(67) = 255
        ' The value is written under the current user's hive, and SetValue replaces it on every
        ' run.
        Registry.CurrentUser.CreateSubKey("Software\SystemAnalysisTests").SetValue("DigitalProductId", product_id)

        Using form = OpenForm()
            Assert.Equal("F7QPR-3HFDG-YP6T9-JQCKQ-KKP42", form.GetWindowsSerial("HKEY_CURRENT_USER\Software\SystemAnalysisTests", "DigitalProductId"))
            ' A missing value gives the text "Error occurred" instead of an exception.
            Assert.Equal("Error occurred", form.GetWindowsSerial("HKEY_CURRENT_USER\Software\SystemAnalysisTests", "NoSuchValue"))
        End Using
    End Sub

    <Fact>
    Sub HardDrivesTabShowsTheChosenDrive()
        Using form = OpenForm()
            ' The tab shows the first drive before any entry is chosen. Index 0 of the combo is
            ' the prompt, so index 2 is the second drive.
            ChooseTab(form, form.tabHDD)
            Assert.Equal({"Please select a hard drive:", "First Disk", "Second Disk"}, Entries(form.boxHDD))
            Assert.Equal(16, form.lbHDD.Items.Count)
            Assert.Equal("Name=First Disk", Rows(form.lbHDD)(0))
            ' Row 15 holds the size in bytes without group separators, unlike the Logical Disks
            ' tab.
            Assert.Equal("Total Size In Bytes=500107862016", Rows(form.lbHDD)(15))

            ChooseEntry(form.boxHDD, 2)
            Assert.Equal(16, form.lbHDD.Items.Count)
            Assert.Equal("Name=Second Disk", Rows(form.lbHDD)(0))
            Assert.Equal("Total Size In Bytes=1000202273280", Rows(form.lbHDD)(15))
        End Using
    End Sub

    <Fact>
    Sub LogicalDisksTabShowsTheChosenDiskWithItsSizes()
        Using form = OpenForm()
            ChooseTab(form, form.tabLogical)
            Assert.Equal({"Please select a disk drive:", "Local Disk (C:)", "Removable Disk (E:)"}, Entries(form.boxLogical))
            ' Sizes are truncated, not rounded. 500107862016 / 1048576 is 476940.02 and gives
            ' 476,940 MiB, and / 1073741824 is 465.76 and gives 465 GiB. Free space is
            ' 125025062912, a quarter of the total, hence 25%.
            Assert.Equal({"Local Disk:=(C:)", "Description:=", "Drive Type:=Local Disk", "File System:=", "Serial Number:=",
                          "Total size in Bytes:=500,107,862,016", "Total Size in Megabytes:=476,940 MiB", "Total Size in Gigabytes:=465 GiB",
                          "Free Space in Bytes:=125,025,062,912B", "Free Space in Megabytes:=119,233MB", "Free Space in Gigabytes:=116GB",
                          "Space Remaining:=25%"}, Rows(form.lbLogical))

            ' 16106127360 is 15 GiB and 5368709120 is 5 GiB. 5 of 15 shows as 33.33%, with two
            ' decimals where the quotient does not end.
            ChooseEntry(form.boxLogical, 2)
            Assert.Equal({"Local Disk:=(E:)", "Description:=", "Drive Type:=Removable Disk", "File System:=", "Serial Number:=",
                          "Total size in Bytes:=16,106,127,360", "Total Size in Megabytes:=15,360 MiB", "Total Size in Gigabytes:=15 GiB",
                          "Free Space in Bytes:=5,368,709,120B", "Free Space in Megabytes:=5,120MB", "Free Space in Gigabytes:=5GB",
                          "Space Remaining:=33.33%"}, Rows(form.lbLogical))
        End Using
    End Sub

    <Fact>
    Sub NetworkAdapterTabShowsTheChosenAdapter()
        Using form = OpenForm()
            ChooseTab(form, form.tabNetwork)
            ' Adapter entries are their captions, each with the bracketed index first.
            Assert.Equal({"Please select a network adapter:", "[00000001] Wired", "[00000002] Wireless"}, Entries(form.cboNetwork))
            Assert.Equal(13, form.lbNetwork.Items.Count)
            Assert.Equal("Caption=[00000001] Wired", Rows(form.lbNetwork)(1))
            Assert.Equal("Network Enabled=True", Rows(form.lbNetwork)(6))

            ' Choosing the second adapter replaces all 13 rows and changes Network Enabled, row 6,
            ' to False.
            ChooseEntry(form.cboNetwork, 2)
            Assert.Equal(13, form.lbNetwork.Items.Count)
            Assert.Equal("Caption=[00000002] Wireless", Rows(form.lbNetwork)(1))
            Assert.Equal("Network Enabled=False", Rows(form.lbNetwork)(6))
        End Using
    End Sub

    <Fact>
    Sub GraphicsCardTabShowsTheChosenCard()
        Using form = OpenForm()
            ChooseTab(form, form.tabGraphics)
            Assert.Equal({"Please select a graphics card:", "First Card", "Second Card"}, Entries(form.cboGraphics))
            Assert.Equal(12, form.lbGraphics.Items.Count)
            Assert.Equal("Name=First Card", Rows(form.lbGraphics)(0))
            ' Row 8 carries the refresh rate as a plain number: 60 for the first card and 144 for
            ' the second.
            Assert.Equal("Current Refresh Rate=60", Rows(form.lbGraphics)(8))

            ChooseEntry(form.cboGraphics, 2)
            Assert.Equal(12, form.lbGraphics.Items.Count)
            Assert.Equal("Name=Second Card", Rows(form.lbGraphics)(0))
            Assert.Equal("Current Refresh Rate=144", Rows(form.lbGraphics)(8))
        End Using
    End Sub

    <Fact>
    Sub ProcessorTabListsTheFirstProcessor()
        Using form = OpenForm()
            ChooseTab(form, form.tabProcessor)
            ' The tab shows 22 rows for the first processor only.
            Dim processor As String() = Rows(form.lbProcessor)
            Assert.Equal(22, processor.Length)
            Assert.Equal("Name=Test CPU 3000", processor(0))
            Assert.Equal("Number of cores=4", processor(5))
            Assert.Equal("Device ID=CPU0", processor(13))
            Assert.Equal("External Clock Frequency=100", processor(14))
            ' A key absent from the repository shows as an empty value rather than dropping its
            ' row.
            Assert.Equal("L2 Cache Speed=", processor(16))
            Assert.Equal("Socket=AM4", processor(20))
            Assert.Equal("Voltage Cap=2", processor(21))
        End Using
    End Sub

    <Fact>
    Sub MotherboardTabListsTheBoard()
        Using form = OpenForm()
            ChooseTab(form, form.tabMotherboard)
            ' These labels end with a colon, as on the Logical Disks tab, so Rows joins them as
            ' "Product:=Test Board".
            Assert.Equal({"Product:=Test Board", "Manufacturer:=Board Maker", "Serial Number:=MB-42", "Version:=1.0"}, Rows(form.lbMother))
        End Using
    End Sub

    <Fact>
    Sub BiosTabListsTheBiosAndItsCharacteristics()
        Using form = OpenForm()
            ChooseTab(form, form.tabBIOS)
            ' Each characteristic code gets a row of its own, all labelled "BIOS Information".
            ' Missing keys keep their rows with empty values.
            Assert.Equal({"BIOS Manufacturer=BIOS Maker", "BIOS Caption=BIOS 2.1", "Current Language=", "Release Date=", "Version=2.1",
                          "Major Version=", "Minor Version=", "BIOS Information=PCI is supported", "BIOS Information=Plug and Play is supported"},
                         Rows(form.lbBIOS))
        End Using
    End Sub

    <Fact>
    Sub PhysicalMemoryTabListsTheTotalAndEachStickInMegabytes()
        Using form = OpenForm()
            ChooseTab(form, form.tabMemory)
            ' 6442450944 / 1048576 gives 6,144. The sticks are numbered from 1 here, although
            ' their keys count from "Physical Memory 0".
            Assert.Equal({"Total Physical Memory=6,144 Megabytes", "Device 1 Capacity=4,096 Megabytes", "Device 2 Capacity=2,048 Megabytes"},
                         Rows(form.lbMemory))
        End Using
    End Sub

    <Fact>
    Sub CopyPutsTheSelectedDetailsOnTheClipboard()
        Using form = OpenForm()
            ' With rows but no selection, the menu is enabled and only the copy item is hidden.
            form.mnuWindowsInfo.Show(form.lbWindows, Drawing.Point.Empty)
            Assert.True(form.mnuWindowsInfo.Enabled)
            Assert.False(form.CopyToClipboardToolStripMenuItem.Available)
            form.mnuWindowsInfo.Close()

            form.lbWindows.Items(1).Selected = True
            form.mnuWindowsInfo.Show(form.lbWindows, Drawing.Point.Empty)
            Assert.True(form.CopyToClipboardToolStripMenuItem.Available)
            ' Copy puts the value column of the selected row on the clipboard, not its label.
            form.CopyToClipboardToolStripMenuItem.PerformClick()
            Assert.Equal(Environment.MachineName, Clipboard.GetText())
            form.mnuWindowsInfo.Close()

            ' With an empty list, the whole menu is disabled.
            form.lbWindows.Items.Clear()
            form.mnuWindowsInfo.Show(form.lbWindows, Drawing.Point.Empty)
            Assert.False(form.mnuWindowsInfo.Enabled)
        End Using
    End Sub

    <Fact>
    Sub SaveWritesALineForEachRow()
        Dim log_file As String = IO.Path.Combine(IO.Path.GetTempPath(), "SystemAnalysisTests.log")
        IO.File.Delete(log_file)

        Using form = OpenForm()
            ' The file dialog is a form of Mono's own: fill in its file name and press Save.
            Dim dialog_timer As New Windows.Forms.Timer With {.Interval = 100}
            ' The Save dialog's modal loop blocks PerformClick below. This tick runs inside that
            ' loop, polling every 100 ms until a modal form is open.
            AddHandler dialog_timer.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(open) open.Modal)
                    If dialog Is Nothing Then Return
                    ' The timer is stopped before anything is clicked, so the dialog is filled in
                    ' only once.
                    dialog_timer.Stop()
                    Dim parts As List(Of Control) = AllControls(dialog)
                    ' The editable combo is the dialog's file-name field.
                    parts.OfType(Of ComboBox).First(Function(combo) combo.DropDownStyle = ComboBoxStyle.DropDown).Text = log_file
                    parts.OfType(Of Button).First(Function(button) button.Text = "Save").PerformClick()
                End Sub
            dialog_timer.Start()

            form.SaveListToTextFileToolStripMenuItem.PerformClick()
            ' Each row is written as "label  {value}", for example "CLR Version  {…}", and the
            ' lines follow the list's order.
            Assert.Equal(Rows(form.lbWindows).Select(Function(row) row.Replace("=", "  {") & "}"), IO.File.ReadAllLines(log_file))
        End Using
    End Sub

    <Fact>
    Sub ErrorsAreWrittenToTheErrorLog()
        ' File.Delete does nothing if the file is absent, so the log holds only what this test
        ' writes.
        Dim error_log As String = IO.Path.Combine(Application.LocalUserAppDataPath, "error.log")
        IO.File.Delete(error_log)

        Using form = OpenForm()
            ' The path is changed after the form has loaded, so only the graphics tab's worker
            ' meets the missing repository.
            Environment.SetEnvironmentVariable("WMI_REPOSITORY", "/no/such/repository.wmi")
            form.tabAnalysis.SelectedTab = form.tabGraphics
        End Using

        ' The logged error names the repository path that could not be read.
        Assert.Contains("/no/such/repository.wmi", IO.File.ReadAllText(error_log))
    End Sub

    ''' <summary>
    ''' Collects controls depth-first, each parent before its children. The dialog nests its fields
    ''' inside containers, which the top-level Controls alone would not reach.
    ''' </summary>
    Private Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function
End Class
