''' <summary>
''' Declares the entry points of TUSBKDA.DLL and turns their status codes into messages for the
''' user. TUSBK01DA_Load is called before any other call, and TUSBK01DA_Unload after the last one;
''' MainForm does this on load and close. Most functions take a device Id and return a Short status
''' code that TUSBK01DA_ErrorDisp can show. Parameters declared ByRef pass the address of the
''' caller's variable to the DLL.
''' </summary>
Module TUSBKDA
'-------------------------------------------------------------------------------
'    TUSBKDA.DLL 関数宣言
'-------------------------------------------------------------------------------
    Declare Sub TUSBK01DA_Load Lib "TUSBKDA.DLL" ()
    Declare Sub TUSBK01DA_Unload Lib "TUSBKDA.DLL" ()
    ''' <summary>
    ''' MainForm opens the panel for an Id only when this returns 0, the same code that
    ''' TUSBK01DA_ErrorDisp reports as normal completion.
    ''' </summary>
    Declare Function TUSBK01DA_Chk Lib "TUSBKDA.DLL" (ByVal Id As Short) As Short
    Declare Function TUSBK01DA_DacOut Lib "TUSBKDA.DLL" (ByVal Id As Short, ByVal data As Short) As Short
    ''' <summary>
    ''' This and TUSBK01DA_ExtTimer take only a clock value and no device Id, and return a Double
    ''' rather than an error code.
    ''' </summary>
    Declare Function TUSBK01DA_IntClk Lib "TUSBKDA.DLL" (ByVal clk As Integer) As Double
    Declare Function TUSBK01DA_Da_Start Lib "TUSBKDA.DLL" (ByVal Id As Short, ByVal clk As Integer, ByVal dLen As Short) As Short
    Declare Function TUSBK01DA_Da_Stop Lib "TUSBKDA.DLL" (ByVal Id As Short) As Short
    Declare Function TUSBK01DA_Da_Status Lib "TUSBKDA.DLL" (ByVal Id As Short, ByRef Status As Byte) As Short
    Declare Function TUSBK01DA_Data_Set Lib "TUSBKDA.DLL" (ByVal Id As Short, ByRef data As Short, ByVal Leng As Short) As Short
    Declare Function TUSBK01DA_ExtTimer Lib "TUSBKDA.DLL" (ByVal clk As Integer) As Double
    Declare Function TUSBK01DA_ExtTimer_Set Lib "TUSBKDA.DLL" (ByVal Id As Short, ByVal clk As Integer) As Short
    Declare Function TUSBK01DA_DIO_Dir Lib "TUSBKDA.DLL" (ByVal Id As Short, ByVal b As Byte, ByVal direction As Byte) As Short
    Declare Function TUSBK01DA_DIO_Out Lib "TUSBKDA.DLL" (ByVal Id As Short, ByVal b As Byte, ByVal data As Byte) As Short
    Declare Function TUSBK01DA_DIO_In Lib "TUSBKDA.DLL" (ByVal Id As Short, ByRef data As Byte) As Short
    Declare Function TUSBK01DA_DIO_Status Lib "TUSBKDA.DLL" (ByVal Id As Short, ByRef data As Byte) As Short

'-------------------------------------------------------------------------------
'    エラーメッセージ表示
'      引数：ErrCode-エラーコード
'-------------------------------------------------------------------------------
    Public Sub TUSBK01DA_ErrorDisp(ByVal ErrCode As Short)
        Dim Msg As String

        ' Any code not listed, such as 1 or a negative value, falls to Case Else and gets the
        ' generic unknown-error text.
        Select Case ErrCode
            Case 0 : Msg = "正常に終了しました"
            Case 2 : Msg = "ドライバが初期化されていません"
            Case 6 : Msg = "デバイスが見つかりませんでした"
            Case 8 : Msg = "パラメータエラー"
            Case 9 : Msg = "USB通信エラー"
            Case Else : Msg = "不明なエラーです"
        End Select
        ' Every code, including 0, produces a message box, so a caller that wants no message on
        ' success must check for 0 before calling this.
        MsgBox(Msg)
    End Sub
End Module
