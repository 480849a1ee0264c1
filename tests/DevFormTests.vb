Imports Xunit

' A panel on unit 0, opened as MainForm.OpenPanel opens it.
Public Class DevFormTests
    Implements IDisposable

    ''' <summary>
    ''' Message expected whenever the panel addresses a unit that Attach has not listed, as Id 0
    ''' after Attach("9").
    ''' </summary>
    Const NoUnit As String = "デバイスが見つかりませんでした"
    Private Panel As DevForm

    Public Sub New()
        ' Attaches unit 0 and starts an empty log before the driver is loaded, so each test begins
        ' with only that unit.
        Attach("0")
        TUSBK01DA_Load()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes every DevForm still open, so no panel from one test remains in
        ' Application.OpenForms for the next.
        CloseAllPanels()
    End Sub

    ' Opens the panel, then forgets what its set-up told the unit.
    Private Sub Open()
        Panel = New DevForm()
        Panel.SetId(0)
        Panel.Show()
        ' Clearing after Show leaves Told() with only what the test itself causes, not the reads
        ' and writes made while the panel was set up.
        ClearLog()
    End Sub

    Private Sub StartWave(ByVal shape As Integer)
        Panel.WAVE_SHAPE.SelectedIndex = shape
        ' Eight samples per period; the Data_Set and Da_Start lines expected below depend on this
        ' length.
        Panel.DATA_LENG.Text = "8"
        Panel.DacStart.PerformClick()
    End Sub

    <Fact>
    Public Sub SetUpReadsTheModesAndTheMonitorShowsTheLines()
        ' D0 is set high and both lines to direction 1 before the panel opens, so the set-up reads
        ' them back: D0 as index 2 (output high) and D1 as index 1 (output low).
        TUSBK01DA_DIO_Out(0, 0, 1)
        TUSBK01DA_DIO_Dir(0, 0, 1)
        TUSBK01DA_DIO_Dir(0, 1, 1)
        Open()

        Assert.Equal("ID = 0  Panel", Panel.Text)
        Assert.Equal(2, Panel.IOSEL1.SelectedIndex)
        Assert.Equal(1, Panel.IOSEL2.SelectedIndex)
        Assert.Equal("1,000", Panel.ExtClockDisp.Text)
        Assert.Equal("100,000", Panel.IntClockDisp.Text)
        Assert.True(Panel.SelIntClk.Checked)
        Assert.Equal("Sin", Panel.WAVE_SHAPE.Text)
        ' D0State is filled later by the form's timer, so the loop is pumped for up to 1000 ms
        ' until it shows text.
        Pump(1000, Function() Panel.D0State.Text <> "")
        Assert.Equal("High", Panel.D0State.Text)
        Assert.Equal("Low", Panel.D1State.Text)
    End Sub

    <Fact>
    Public Sub SetUpErrorShowsItsMessageAndHidesThePanel()
        Open()
        ' Removes unit 0 after the panel is open, so the next SetId(0) fails.
        Attach("9")

        Assert.Equal(NoUnit, Answer(Sub() Panel.SetId(0)))
        Assert.False(Panel.Visible)
    End Sub

    <Fact>
    Public Sub OutputModesWriteTheLevelThenTheDirection()
        Open()
        Panel.IOSEL1.SelectedIndex = 1
        Panel.IOSEL2.SelectedIndex = 2
        Panel.IOSEL2.SelectedIndex = 0

        ' D0 at index 1 writes level 0 and then direction 1; D1 at index 2 writes level 1 and then
        ' direction 1; D1 back at index 0 writes only direction 0.
        Assert.Equal({"DIO_Out 0 0 0", "DIO_Dir 0 0 1", "DIO_Out 0 1 1", "DIO_Dir 0 1 1", "DIO_Dir 0 1 0"}, Told())
    End Sub

    <Fact>
    Public Sub ClockFromTheListRevertsWhenD1IsNotInClockMode()
        Open()
        ' Index 3 is clock mode, which the unit does not report for D1 here.
        Panel.IOSEL2.SelectedIndex = 3

        ' The list reverts to the mode read back, INPUT, which is written again.
        Assert.Equal(0, Panel.IOSEL2.SelectedIndex)
        Assert.Equal({"DIO_Dir 0 1 0"}, Told())
    End Sub

    <Fact>
    Public Sub ClockOutSetsTheTimerAndShowsD1AsClock()
        Open()
        Panel.ExtClock.Text = "2000"
        Panel.ClockOut.PerformClick()

        Assert.Equal({"ExtTimer_Set 0 2000"}, Told())
        ' After the timer is set, D1 reads back as clock mode, index 3.
        Assert.Equal(3, Panel.IOSEL2.SelectedIndex)
    End Sub

    ''' <summary>
    ''' 999 is below the range and 500000001 above it; 9999999999 also draws the range message,
    ''' while only a non-number draws the invalid-input message.
    ''' </summary>
    <Theory>
    <InlineData("999", "Cycle is outside the range.")>
    <InlineData("500000001", "Cycle is outside the range.")>
    <InlineData("9999999999", "Cycle is outside the range.")>
    <InlineData("x", "An input value is invalid.")>
    Public Sub ClockOutRejectsABadPeriod(ByVal period As String, ByVal message As String)
        Open()
        Panel.ExtClock.Text = period

        Assert.Equal(message, Answer(Sub() Panel.ClockOut.PerformClick()))
        Assert.Empty(Told())
    End Sub

    <Fact>
    Public Sub ActualDisplaysShowThePeriodTheUnitMakes()
        Open()
        Panel.ExtClock.Text = "1040"
        Panel.IntClock.Text = "100"
        Assert.Equal("1,000", Panel.ExtClockDisp.Text)
        Assert.Equal("83", Panel.IntClockDisp.Text)

        ' An out-of-range period and a non-number both blank the actual displays rather than
        ' keeping old values.
        Panel.ExtClock.Text = "1000000000"
        Panel.IntClock.Text = "x"
        Assert.Equal("", Panel.ExtClockDisp.Text)
        Assert.Equal("", Panel.IntClockDisp.Text)

        Panel.IntClock.Text = "9999999999"
        Assert.Equal("", Panel.IntClockDisp.Text)
    End Sub

    ''' <summary>
    ''' Codes run from -8192 to 8191, so 2.5 V gives 8191 (the top code), -2.5 V gives -8192, and
    ''' 1.25 V gives half of 8192.
    ''' </summary>
    <Theory>
    <InlineData("1.25", 4096)>
    <InlineData("2.5", 8191)>
    <InlineData("-2.5", -8192)>
    Public Sub ConvertOutputsTheScaledCode(ByVal volts As String, ByVal code As Integer)
        Open()
        Panel.DAC_DATA.Text = volts
        Panel.DacConvert.PerformClick()

        Assert.Equal({"DacOut 0 " & code}, Told())
    End Sub

    <Theory>
    <InlineData("2.51")>
    <InlineData("x")>
    Public Sub ConvertRejectsAnotherEntry(ByVal volts As String)
        Open()
        Panel.DAC_DATA.Text = volts

        Assert.Equal("入力値が不正です", Answer(Sub() Panel.DacConvert.PerformClick()))
        Assert.Empty(Told())
    End Sub

    <Fact>
    Public Sub ConvertDuringContinuousOutputReturnsToTheStoppedState()
        Open()
        StartWave(0)
        Panel.DacConvert.PerformClick()

        Assert.True(Panel.DacStart.Enabled)
        Assert.False(Panel.DacStop.Enabled)
    End Sub

    <Theory>
    <InlineData(0, "5", "0 5793 8191 5793 0 -5793 -8192 -5793")>
    <InlineData(1, "5", "0 4096 8191 4096 0 -4096 -8192 -4096")>
    <InlineData(2, "100", "8191 8191 8191 8191 -8192 -8192 -8192 -8192")>
    Public Sub StartLoadsOnePeriodOfTheShapeAndLocksTheSettings(ByVal shape As Integer, ByVal amplitude As String, ByVal samples As String)
        Open()
        Panel.AMPL.Text = amplitude
        StartWave(shape)

        ' 100000 is the internal clock shown at set-up.
        Assert.Equal({"Data_Set 0 8 " & samples, "Da_Start 0 100000 8"}, Told())
        Assert.False(Panel.DacStart.Enabled)
        Assert.False(Panel.WAVE_SHAPE.Enabled)
        Assert.True(Panel.DacStop.Enabled)
    End Sub

    <Fact>
    Public Sub StartOnTheExternalClockPassesZero()
        Open()
        Panel.SelExtClock.Checked = True
        StartWave(0)

        Assert.Equal("Da_Start 0 0 8", Told().Last())
    End Sub

    <Theory>
    <InlineData("DATA_LENG", "0", "DataLength設定に誤りがあります")>
    <InlineData("DATA_LENG", "4097", "DataLength設定に誤りがあります")>
    <InlineData("DATA_LENG", "9999999999", "DataLength設定に誤りがあります")>
    <InlineData("DATA_LENG", "x", "DataLength設定に誤りがあります")>
    <InlineData("AMPL", "x", "Amplitude設定に誤りがあります")>
    <InlineData("OFFSET", "x", "Offset設定に誤りがあります")>
    <InlineData("IntClock", "x", "IntClock設定に誤りがあります")>
    <InlineData("IntClock", "9999999999", "IntClock設定に誤りがあります")>
    Public Sub StartRejectsABadEntry(ByVal box As String, ByVal text As String, ByVal message As String)
        Open()
        ' Searches nested containers too, so each box is found by its control name.
        Panel.Controls.Find(box, True)(0).Text = text

        Assert.Equal(message, Answer(Sub() Panel.DacStart.PerformClick()))
        Assert.Empty(Told())
        Assert.True(Panel.DacStart.Enabled)
    End Sub

    <Fact>
    Public Sub StartShowsTheUnitsErrorAndStaysStopped()
        Open()
        Attach("9")

        Assert.Equal(NoUnit, Answer(Sub() StartWave(0)))
        Assert.True(Panel.DacStart.Enabled)
        Assert.False(Panel.DacStop.Enabled)
    End Sub

    <Theory>
    <InlineData("0", Nothing)>
    <InlineData("9", NoUnit)>
    Public Sub StopHaltsOutputAndUnlocksTheSettingsEvenOnAnError(ByVal units As String, ByVal message As String)
        Open()
        StartWave(0)
        ' Switching units after the start decides whether the stop reaches the unit.
        Attach(units)

        Assert.Equal(message, Answer(Sub() Panel.DacStop.PerformClick()))
        ' On the error nothing is logged, yet the settings below must still be unlocked.
        Assert.Equal(If(message Is Nothing, {"Da_Stop 0"}, {}), Told())
        Assert.True(Panel.DacStart.Enabled)
        Assert.True(Panel.WAVE_SHAPE.Enabled)
        Assert.False(Panel.DacStop.Enabled)
    End Sub

    <Theory>
    <InlineData(2, "ドライバが初期化されていません")>
    <InlineData(6, NoUnit)>
    <InlineData(8, "パラメータエラー")>
    <InlineData(9, "USB通信エラー")>
    <InlineData(-1, "不明なエラーです")>
    Public Sub ErrorCodeShowsItsMessage(ByVal code As Short, ByVal message As String)
        ' Each known code maps to its own text; any other, such as -1, gives the unknown-error
        ' message.
        Assert.Equal(message, Answer(Sub() TUSBK01DA_ErrorDisp(code)))
    End Sub
End Class
