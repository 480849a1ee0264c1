' Runs a control panel for one device, selected by DevId. From it the user can write a single D/A
' value, build a waveform table and start or stop continuous D/A output, set the external clock
' output, and drive and poll two DIO lines. SetId must be called first: it stores the id, reads
' the DIO status into IOStatus, fills the controls and starts Timer1. Timer1 then polls the device
' every 100 ms and shows the two input states, and hides the form when the check or DIO read
' fails. The combo handlers write IOStatus and push it to the device through SetDio and SetDir,
' and EnableDisableCont locks the waveform settings while continuous output runs.
Option Strict Off
Option Explicit On
Public Class DevForm
	Inherits System.Windows.Forms.Form
	
	Public Sub New()
		MyBase.New()
		
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
		
	End Sub
	
	''' <summary>
	''' Device id passed to every TUSBK01DA call on this form; SetId sets it.
	''' </summary>
	Public DevId As Short
	''' <summary>
	''' Mode of each DIO line, indexed by channel: 0 input, 1 low output, 2 high output, and 3 clock
	''' output on channel 1, matching the combo indexes.
	''' </summary>
	Private IOStatus(1) As Byte
	Const Pi As Double = 3.14159265358979
	
    Private Sub ClockOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClockOut.Click
		'********************************************************************
		'   クロック出力設定
        '       Long    Cycle       Cycle[nS]
        '       機能    : 2系統目の汎用カウンタをT0の前段としてクロック出力を行います。
        '               : T0はモード制御のOUT0に接続されたT0をクロック出力モードにし出力します。
        '       パラメータ : Short             DevId       ﾃﾞﾊﾞｲｽ識別番号(0～)
        '                  : Long         Cycle       0x04～(1～= 1000ns～) 出力クロック周期(nS)
        '       戻り値     : ERR_NONE=0        正常終了
        '                  : ERR_USBK_UNKNOWN  内部エラーが発生
        '                  : ERR_USBK_USBCTRL  ライタインエラー
        '                  : ERR_USBK_USBREAD  リードエラー
        '                  : ERR_USBK_USBSEND  コマンド送信エラー
        '********************************************************************
        Dim Cycle As Double
        Dim ErrorCode As Short
		If IsNumeric(ExtClock.Text) = True Then
			Cycle = CDbl(ExtClock.Text)
			' Cycle is taken in nanoseconds, so the accepted range is 1000 ns to 500,000,000 ns.
			If (Cycle < 1000) Or (Cycle > 500000000) Then
				MsgBox("Cycle is outside the range.")
				Exit Sub
			End If 
			ErrorCode = TUSBK01DA_ExtTimer_Set(DevId, Cycle)
			If ErrorCode <> 0 Then
				Call TUSBK01DA_ErrorDisp(ErrorCode)
				Exit Sub
			End If 
			' Selecting index 3 runs IOSEL2_SelectedIndexChanged, which rereads the device status
			' and puts the combo back if the line did not switch to clock output.
			IOSEL2.SelectedIndex = 3
		Else 
			MsgBox("An input value is invalid.")
			Exit Sub
		End If 
	End Sub
	
	Private Sub DacConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DacConvert.Click
		Dim ErrorCode As Short
		Dim num As Double
		Dim DA_data As Short
		'**************** 入力値チェック
		If IsNumeric(DAC_DATA.Text) = True Then
			num = CDbl(DAC_DATA.Text)
			' Accepts -2.5 to 2.5, the span that the scaling below maps onto the 14-bit code
			' range.
			If (num < - 2.5) Or (num > 2.5) Then GoTo error2
		Else 
			GoTo error2
		End If 
		' Maps volts to a signed code with 2.5 as 8192, e.g. 1.25 gives 4096 and -2.5 gives -8192.
		DA_data = CShort((num / 2.5) * 8192)
		
		' +2.5 converts to 8192, one past the top code, so it is clamped to 8191.
		If DA_data < - 8192 Then
			DA_data = - 8192
		ElseIf DA_data > 8191 Then 
			DA_data = 8191
		End If 
		ErrorCode = TUSBK01DA_DacOut(DevId, DA_data)
		If ErrorCode <> 0 Then Call TUSBK01DA_ErrorDisp(ErrorCode)

        ' If the controls were locked for continuous output, they are unlocked here.
        If DacStop.Enabled Then EnableDisableCont(0)

        Exit Sub
error2: 
		MsgBox("入力値が不正です")
	End Sub
	
    ''' <summary>
    ''' Returns the remainder of x and stores the whole part in i with the sign of x. CInt rounds
    ''' |x| to the nearest integer, so the remainder lies within -0.5..0.5.
    ''' </summary>
    Private Function ModF(ByVal x As Double, ByRef i As Double) As Double
        '   Modf
        Dim j As Integer
        Dim y As Double
        y = Math.Abs(x)
        j = CInt(y)
        y -= j
        If x < 0 Then
            i = -j
            ModF = -y
        Else
            i = j
            ModF = y
        End If
    End Function

    ''' <summary>
    ''' Square wave of period 2π: +1 for the first half of each cycle and -1 for the second. The
    ''' phase is reduced to a fraction of a cycle, and negative fractions are moved into 0..1.
    ''' </summary>
    Private Function RectangleF(ByRef Arg As Double) As Double
        '   円周率均等分割
        Const Pi2 As Double = Pi * 2.0#
        Dim FTemp As Double
        FTemp = Arg / Pi2
        FTemp = ModF(FTemp, Nothing) '    小数点部の取り出し
        If FTemp < 0 Then
            FTemp += 1.0#                 '    負のとき
        End If
        If FTemp < 0.5 Then
            RectangleF = 1
        Else
            RectangleF = -1
        End If
    End Function

    ''' <summary>
    ''' Triangle wave of period 2π with peak 1. Over a fraction f of a cycle it rises 0→1 on
    ''' 0..0.25, falls 1→-1 on 0.25..0.75 and returns -1→0 on 0.75..1. For example, f=0.5 gives
    ''' 4*(0.5-0.5)=0.
    ''' </summary>
    Private Function TriangleF(ByRef Arg As Double) As Double
        '   二等辺三角形
        Const Pi2 As Double = Pi * 2.0#
        Dim FTemp As Double
        FTemp = Arg / Pi2
        FTemp = ModF(FTemp, Nothing) '    小数点部の取り出し
        If FTemp < 0 Then
            FTemp += 1.0#                 '    負のとき
        End If
        If FTemp < 0.25 Then
            TriangleF = 4.0# * FTemp
        ElseIf FTemp < 0.75 Then
            TriangleF = 4.0# * (0.5 - FTemp)
        Else
            TriangleF = 4.0# * (FTemp - 1.0#)
        End If
    End Function
	
	''' <summary>
	''' Fills data(0..Leng-1) with one full cycle, sampling phase 2πI/Leng. Shape 0 is sine, 1 is
	''' triangle, and any other index, including -1, is square. The caller's array must hold at
	''' least Leng elements.
	''' </summary>
	Private Sub MakeShape(ByRef data() As Double, ByRef Shape As Short, ByRef Leng As Integer, ByRef Amp As Double, ByRef OFFSET As Double)
		Dim I As Integer
		Select Case Shape
			Case 0
				For I = 0 To Leng - 1
					data(I) = Amp * Math.Sin(2 * Pi * I / Leng) + OFFSET
				Next 
			Case 1
				For I = 0 To Leng - 1
					data(I) = Amp * TriangleF(2 * Pi * I / Leng) + OFFSET
				Next 
			Case Else
				For I = 0 To Leng - 1
					data(I) = Amp * RectangleF(2 * Pi * I / Leng) + OFFSET
				Next 
		End Select
	End Sub
	
    Private Sub DacStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DacStart.Click
		Dim ErrorCode As Short
		Dim num As Integer
		Dim data(4095) As Double
		Dim DA_data(4095) As Short
		'********************************************************************
		'　D/A変換連続出力開始データのセット
		'        Short    *Data       出力データポインタ(Short型)
		'                                fcData[0],fcData[1],fcData[2],・・・
		'        Short    DataLeng    出力データ数(1～4096)
		'********************************************************************
		If IsNumeric(DATA_LENG.Text) = False Then
			MsgBox("DataLength設定に誤りがあります")
			Exit Sub
		End If 
		
		If IsNumeric(AMPL.Text) = False Then
			MsgBox("Amplitude設定に誤りがあります")
			Exit Sub
		End If 
		
		If IsNumeric(OFFSET.Text) = False Then
			MsgBox("Offset設定に誤りがあります")
			Exit Sub
		End If 
		
		If SelIntClk.Checked = True Then
			' IntClock is limited to 9 characters so that the CInt conversion below stays within
			' Integer range.
			If IsNumeric(IntClock.Text) = False Or Len(IntClock.Text) > 9 Then
				MsgBox("IntClock設定に誤りがあります")
				Exit Sub
			End If 
		End If 
		If CDbl(DATA_LENG.Text) < 1 Or CDbl(DATA_LENG.Text) > 4096 Then
			MsgBox("DataLength設定に誤りがあります")
			Exit Sub
		End If
		' Amplitude is halved, so the AMPL field is peak-to-peak. For example, AMPL 2 with OFFSET
		' 0.5 gives samples from -0.5 to 1.5 volts.
		Call MakeShape(data, WAVE_SHAPE.SelectedIndex, CInt(DATA_LENG.Text), CDbl(AMPL.Text) / 2, CDbl(OFFSET.Text))
		
        For num = 0 To CInt(DATA_LENG.Text) - 1
            ' Same volts-to-code scaling as DacConvert. Samples of 8191 or above clamp to 8191,
            ' and -8192 or below clamps to -8192, so out-of-range amplitude or offset is clipped
            ' rather than rejected.
            data(num) = data(num) / 2.5 * 8192.0#
            If data(num) >= 8191 Then
                DA_data(num) = 8191
            ElseIf data(num) <= -8192 Then
                DA_data(num) = -8192
            Else
                DA_data(num) = CShort(data(num))
            End If
        Next
		' Passes DA_data(0) as the start of the table, followed by the sample count. The table
		' must be loaded before Da_Start.
		ErrorCode = TUSBK01DA_Data_Set(DevId, DA_data(0), CShort(DATA_LENG.Text))
		If ErrorCode <> 0 Then
			Call TUSBK01DA_ErrorDisp(ErrorCode)
			Exit Sub
		End If 
		' External clock mode passes 0 as the internal clock value; otherwise the IntClock text is
		' used.
		If SelExtClock.Checked = True Then
			ErrorCode = TUSBK01DA_Da_Start(DevId, 0, CShort(DATA_LENG.Text))
		Else 
			ErrorCode = TUSBK01DA_Da_Start(DevId, CInt(IntClock.Text), CShort(DATA_LENG.Text))
		End If 
		If ErrorCode <> 0 Then
			Call TUSBK01DA_ErrorDisp(ErrorCode)
			Exit Sub
		End If 
		' The settings are locked only after both the table load and the start succeed.
		EnableDisableCont(255)
	End Sub
	
    Private Sub DacStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DacStop.Click
		Dim ErrorCode As Short
		'********************************************************************
		'　D/A変換連続出力停止
		'　　ERR_NONE=0       正常終了
		'　　ERR_USBK_UNKNOWN 内部エラーが発生した場合
		'　　ERR_USBK_WRITE   ライトデータ書込みエラー
		'		ERR_USBK_READ    ライトデータ読込みエラー
		'********************************************************************
		ErrorCode = TUSBK01DA_Da_Stop(DevId)
		If ErrorCode <> 0 Then Call TUSBK01DA_ErrorDisp(ErrorCode)
		' The controls are unlocked even when the stop call reports an error.
		EnableDisableCont(0)
	End Sub
	
	
	Private Sub ExtClock_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtClock.TextChanged
		If IsNumeric(ExtClock.Text) = True Then
			' Text of up to 9 characters is converted; anything longer clears the display so that
			' CInt is never given an out-of-range value. The computed value is shown with
			' thousands separators.
			If Len(ExtClock.Text) < 10 Then
				ExtClockDisp.Text = TUSBK01DA_ExtTimer(CInt(ExtClock.Text)).ToString("N0")
			Else 
				ExtClockDisp.Text = ""
			End If 
		Else 
			ExtClockDisp.Text = ""
		End If 
	End Sub
	
	Private Sub SetDir(ByVal channel As Byte)
		Dim ErrorCode As Short
		Dim DIO_Sense As Byte
		'********************************************************************
		'不定領域の設定
		'*******************************************************************
		'ＤＩＯ入出力設定
		If IOStatus(channel) <> 0 Then
			DIO_Sense = 1
		Else 
			DIO_Sense = 0
		End If 
		ErrorCode = TUSBK01DA_DIO_Dir(DevId, channel, DIO_Sense)
		If ErrorCode <> 0 Then Call TUSBK01DA_ErrorDisp(ErrorCode)
	End Sub
	
	Private Sub SetDio(ByVal channel As Byte)
		Dim ErrorCode As Short
		Dim DioOut As Byte
		'ＤＩＯ出力データ出力設定
		If IOStatus(channel) = 2 Then
			DioOut = 1
		Else 
			DioOut = 0
		End If 
		ErrorCode = TUSBK01DA_DIO_Out(DevId, channel, DioOut)
		If ErrorCode <> 0 Then Call TUSBK01DA_ErrorDisp(ErrorCode)
	End Sub
	
	Public Sub SetId(ByVal Id As Short)
		Dim ErrorCode As Short
		DevId = Id
		Me.Text = "ID = " & CStr(DevId) & "  Panel"
		' Fills IOStatus from the device. If this fails, the form is hidden and Timer1 is not
		' started.
		ErrorCode = TUSBK01DA_DIO_Status(DevId, IOStatus(0))
		If ErrorCode <> 0 Then
			Call TUSBK01DA_ErrorDisp(ErrorCode)
			Me.Hide()
		Else 
			'ＤＩＯ入出力設定コンボボックス設定
			IOSEL1.SelectedIndex = IOStatus(0)
			IOSEL2.SelectedIndex = IOStatus(1)
			ExtClock.Text = "1000"
			' The handlers are called directly so that both clock displays are filled even if the
			' Text values do not change.
			ExtClock_TextChanged(ExtClock, New System.EventArgs())
			IntClock_TextChanged(IntClock, New System.EventArgs())
			SelIntClk.Checked = True
            Timer1.Interval = 100
			Timer1.Enabled = True
			WAVE_SHAPE.SelectedIndex = 0
		End If 
		
	End Sub
	
	Private Sub DevForm_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
		Timer1.Enabled = False
    End Sub
	
	Private Sub IntClock_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntClock.TextChanged
		If IsNumeric(IntClock.Text) = True Then
			If Len(IntClock.Text) < 10 Then
				IntClockDisp.Text = TUSBK01DA_IntClk(CInt(IntClock.Text)).ToString("N0")
			Else 
				IntClockDisp.Text = ""
			End If 
		Else 
			IntClockDisp.Text = ""
		End If 
	End Sub
	
	
	Private Sub IOSEL1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IOSEL1.SelectedIndexChanged
		Select Case IOSEL1.SelectedIndex
			Case 0 'ＩＮＰＵＴ設定
				IOStatus(0) = CByte(IOSEL1.SelectedIndex)
				Call SetDir(0)
			Case 1 'LOWＯＵＴＰＵＴ設定
				IOStatus(0) = CByte(IOSEL1.SelectedIndex)
				' The output level is written before the direction is set, so it is already in
				' place when the line becomes an output.
				Call SetDio(0)
				Call SetDir(0)
			Case 2 'HIGHＯＵＴＰＵＴ設定
				IOStatus(0) = CByte(IOSEL1.SelectedIndex)
				Call SetDio(0)
				Call SetDir(0)
		End Select
	End Sub
	
	Private Sub IOSEL2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IOSEL2.SelectedIndexChanged
		Dim ErrorCode As Short
		Select Case IOSEL2.SelectedIndex
			Case 0 'ＩＮＰＵＴ設定
				IOStatus(1) = CByte(IOSEL2.SelectedIndex)
				Call SetDir(1)
			Case 1 'LOWＯＵＴＰＵＴ設定
				IOStatus(1) = CByte(IOSEL2.SelectedIndex)
				Call SetDio(1)
				Call SetDir(1)
			Case 2 'HIGHＯＵＴＰＵＴ設定
				IOStatus(1) = CByte(IOSEL2.SelectedIndex)
				Call SetDio(1)
				Call SetDir(1)
			' Reached both from the combo and from ClockOut_Click. Rereads the status, and if
			' channel 1 is not reported as mode 3, reselects its reported mode, which reenters
			' this handler with 0–2.
			Case 3 'CLOCKOUT設定
				ErrorCode = TUSBK01DA_DIO_Status(DevId, IOStatus(0))
				If ErrorCode <> 0 Then
					Call TUSBK01DA_ErrorDisp(ErrorCode)
					Me.Hide()
					Exit Sub
				End If 
				If IOStatus(1) <> 3 Then IOSEL2.SelectedIndex = IOStatus(1)
		End Select
		
	End Sub
	
	Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
		' Timer1 is disabled on entry and re-enabled only after a successful poll, so polls never
		' overlap, and a hidden form or failed check stops polling.
		Timer1.Enabled = False
		If Me.Visible = False Then
			Exit Sub
		End If
		If TUSBK01DA_Chk(DevId) <> 0 Then
			Me.Hide()
		Else 
			DIO_Check()
			Timer1.Enabled = True
		End If 
	End Sub
	
	'ＤＩＯの入力チェック
	Private Sub DIO_Check()
		Dim ErrorCode As Short
		Dim DioIn As Byte
		'ＤＩＯ入力データ入力
		ErrorCode = TUSBK01DA_DIO_In(DevId, DioIn)
		If ErrorCode <> 0 Then
			Call TUSBK01DA_ErrorDisp(ErrorCode)
			Me.Hide()
			Exit Sub
		End If 
		'入力データのチェック
		If (DioIn And &H1) <> 0 Then
			D0State.Text = "High"
		Else 
			D0State.Text = "Low"
		End If 
		If (DioIn And &H2) <> 0 Then
			D1State.Text = "High"
		Else 
			D1State.Text = "Low"
		End If 
	End Sub
	
	'　D/A変換連続出力連続動作中設定
	Private Sub EnableDisableCont(ByVal StartStop As Byte)
		' Any nonzero value locks the waveform and clock settings and enables only Stop; 0
		' reverses this. Callers pass 255 and 0.
		If StartStop <> 0 Then
			DacStop.Enabled = True
			DacStart.Enabled = False
			SelExtClock.Enabled = False
			SelIntClk.Enabled = False
			WAVE_SHAPE.Enabled = False
			AMPL.Enabled = False
			OFFSET.Enabled = False
			DATA_LENG.Enabled = False
		Else 
			DacStop.Enabled = False
			DacStart.Enabled = True
			SelExtClock.Enabled = True
			SelIntClk.Enabled = True
			WAVE_SHAPE.Enabled = True
			AMPL.Enabled = True
			OFFSET.Enabled = True
			DATA_LENG.Enabled = True
		End If 
	End Sub
	
	
    Private Sub DevForm_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
		If Me.Visible = False Then
			' Hiding the form stops polling. It restarts only through SetId.
			Timer1.Enabled = False
		End If 
    End Sub
	
	
	Private Sub DevForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
	End Sub
End Class
