Imports System.Windows.Forms
Imports Xunit

' The main window with units 0 and 3 attached.
Public Class MainFormTests
    Implements IDisposable

    Private ReadOnly Main As MainForm

    Public Sub New()
        Attach("0,3")
        Main = New MainForm()
        Main.Show()
        ' MainForm opens panels from its timer, so the loop is pumped for up to 3000 ms until both
        ' are visible.
        Pump(3000, Function() Titles().Length = 2)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The End test has already disposed the form.
        If Not Main.IsDisposed Then Main.Close()
        CloseAllPanels()
    End Sub

    Private Function Titles() As String()
        ' Hidden panels stay in OpenForms, so only visible ones count; sorting makes the result
        ' independent of opening order.
        Return Application.OpenForms.OfType(Of DevForm)().Where(Function(p) p.Visible).Select(Function(p) p.Text).OrderBy(Function(t) t).ToArray()
    End Function

    <Fact>
    Public Sub StartOpensAPanelForEachAttachedUnit()
        Assert.Equal({"ID = 0  Panel", "ID = 3  Panel"}, Titles())
        ' Attach cleared the log before MainForm was built, so loading the driver is its first
        ' line.
        Assert.Equal("Load", Told()(0))
    End Sub

    <Fact>
    Public Sub LostUnitHidesItsPanelAndReturningUnitReopensIt()
        Attach("0")
        Pump(2000, Function() Titles().Length = 1)
        Assert.Equal({"ID = 0  Panel"}, Titles())

        Attach("0,3")
        Pump(3000, Function() Titles().Length = 2)
        Assert.Equal({"ID = 0  Panel", "ID = 3  Panel"}, Titles())
    End Sub

    <Fact>
    Public Sub EndHidesThePanelsAndUnloadsTheDriver()
        Main.EndBtn.PerformClick()

        Assert.True(Main.IsDisposed)
        Assert.Empty(Titles())
        Assert.Equal("Unload", Told().Last())
        ' Pumps the full 700 ms so the timers can tick, showing that nothing reopens the panels.
        Pump(700, Function() False)
        Assert.Empty(Titles())
    End Sub
End Class
