Namespace Global.System_Ninja
    ''' <summary>
    ''' The program's shared services: its language, its error log, its busy state, the clipboard
    ''' and short alerts.
    ''' </summary>
    Public Class API
        ''' <summary>
        ''' Returns str in the program's language. Its strings are written in English and no other
        ''' language ships, so str comes back as it is.
        ''' </summary>
        Public Shared Function translate_string(ByVal str As String) As String
            Return str
        End Function

        ''' <summary>
        ''' Appends the time and the exception to error.log in the user's application data folder.
        ''' </summary>
        Public Shared Sub write_error(ByVal ex As Exception)
            IO.File.AppendAllText(IO.Path.Combine(Application.LocalUserAppDataPath, "error.log"), DateTime.Now & " " & ex.ToString() & Environment.NewLine)
        End Sub

        ''' <summary>
        ''' Shows the program busy, with the wait cursor, while a worker runs.
        ''' </summary>
        Public Shared Sub start_progress_marquee(ByVal busy As Boolean)
            Application.UseWaitCursor = busy
        End Sub

        Public Shared Sub copy_to_clipboard(ByVal text As String, ByVal message As String)
            Clipboard.SetText(text)
            display_tooltip_alert(translate_string(message))
        End Sub

        ''' <summary>
        ''' Shows message for a few seconds as a tooltip over the active window, or over the
        ''' program's first window while none of its windows is active.
        ''' </summary>
        Public Shared Sub display_tooltip_alert(ByVal message As String)
            Dim alert As New ToolTip
            alert.Show(message, If(Form.ActiveForm, Application.OpenForms(0)), 3000)
        End Sub
    End Class
End Namespace
