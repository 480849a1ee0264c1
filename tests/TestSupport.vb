Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' What the tests share: the device stand-in's attached units and log, the message loop, and the
''' message boxes that the program shows.
''' </summary>
Module TestSupport
    ReadOnly LogPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "K01DASample.Tests.log")

    ' Attaches the units with these Ids and starts a new log.
    Sub Attach(ByVal ids As String)
        Environment.SetEnvironmentVariable("TUSBKDA_UNITS", ids)
        Environment.SetEnvironmentVariable("TUSBKDA_LOG", LogPath)
        ClearLog()
    End Sub

    Sub ClearLog()
        IO.File.WriteAllText(LogPath, "")
    End Sub

    ' The lines that the units were told since the log was last cleared.
    Function Told() As String()
        Return IO.File.ReadAllLines(LogPath)
    End Function

    ' Runs the message loop, and so the forms' timers, until done holds or ms have passed.
    Sub Pump(ByVal ms As Integer, ByVal done As Func(Of Boolean))
        Dim Deadline As Date = Now.AddMilliseconds(ms)
        Do Until done() Or Now > Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Runs action, closes the message box that it shows and returns its text (Nothing if none).
    Function Answer(ByVal action As Action) As String
        Dim Text As String = Nothing
        Dim Closer As New Timer() With {.Interval = 50}
        AddHandler Closer.Tick,
            Sub()
                Dim Box As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If Box Is Nothing Then Exit Sub
                Text = CStr(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                Box.Close()
            End Sub
        Closer.Start()
        action()
        Closer.Dispose()
        Return Text
    End Function

    Sub CloseAllPanels()
        For Each Panel As DevForm In Application.OpenForms.OfType(Of DevForm)().ToList()
            Panel.Close()
        Next
    End Sub
End Module
