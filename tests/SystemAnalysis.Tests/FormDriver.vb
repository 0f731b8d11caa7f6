' The form, the clipboard and WMI_REPOSITORY belong to the whole process: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the form on the tests' own repository file and drives it as a user would, pumping its
''' messages while its workers run.
''' </summary>
Module FormDriver
    Function OpenForm() As Global.SystemAnalysis.SystemAnalysis
        Environment.SetEnvironmentVariable("WMI_REPOSITORY", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "test.wmi"))
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)

        Dim form As New Global.SystemAnalysis.SystemAnalysis
        form.Show()
        WaitFor(Function() form.lbWindows.Items.Count = 7)
        Return form
    End Function

    ''' <summary>
    ''' Pumps messages until done holds, and fails after ten seconds.
    ''' </summary>
    Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until done()
            Assert.True(clock.Elapsed.TotalSeconds < 10, "Timed out")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Waits for the worker that a choice started: the program shows itself busy until it ends.
    ''' </summary>
    Sub WaitForWorker()
        WaitFor(Function() Not Application.UseWaitCursor)
    End Sub

    Sub ChooseTab(ByVal form As Global.SystemAnalysis.SystemAnalysis, ByVal tab As DevComponents.DotNetBar.SuperTabItem)
        form.tabAnalysis.SelectedTab = tab
        WaitForWorker()
    End Sub

    Sub ChooseEntry(ByVal combo As ComboBox, ByVal index As Integer)
        combo.SelectedIndex = index
        WaitForWorker()
    End Sub

    Function Entries(ByVal combo As ComboBox) As String()
        Return combo.Items.Cast(Of Object).Select(Function(entry) entry.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' A list's rows, each as "label=value".
    ''' </summary>
    Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(row) row.Text & "=" & row.SubItems(1).Text).ToArray()
    End Function
End Module
