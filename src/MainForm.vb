''' <summary>
''' Watches sixteen device slots, numbered 0 to 15, and opens a DevForm panel for each slot whose
''' TUSBK01DA_Chk result is 0. On load it starts the DLL, builds one DevForm per slot and starts a
''' 500 ms timer. Each tick checks the slots that are not yet shown and clears the flag of any slot
''' whose panel has been hidden, so a later tick can open it again. DevStatus and IdDevForm are
''' indexed by the same slot number. Closing stops the timer before it releases the panels and
''' unloads the DLL.
''' </summary>
Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        '    この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        '    InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub

#End Region

    ''' <summary>
    ''' True while the panel for that slot is open; bound 15 gives sixteen entries, matching the 0
    ''' to 15 loops.
    ''' </summary>
    Private DevStatus(15) As Boolean
    Private IdDevForm(15) As DevForm

    ' 終了ボタン・クリック
    Private Sub EndBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EndBtn.Click
        Dim I As Int16

        ' The timer stops first so that a tick cannot reopen a panel while this loop hides them.
        Timer1.Enabled = False
        For I = 0 To 15
            If DevStatus(I) = True Then
                IdDevForm(I).Visible = False
                DevStatus(I) = False
            End If
        Next I
        Me.Close()
    End Sub

    ' フォーム・ロード
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Int16

        TUSBK01DA_Load()
        For I = 0 To 15
            DevStatus(I) = False
            IdDevForm(I) = New DevForm()
        Next I
        Timer1.Interval = 500
        Timer1.Enabled = True
    End Sub

    ' フォーム・クローズ
    Private Sub MainForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim I As Int16

        Timer1.Enabled = False
        For I = 0 To 15
            IdDevForm(I) = Nothing
        Next I
        ' Unload runs last, after the timer is stopped, so no further TUSBK01DA_Chk call follows
        ' it.
        TUSBK01DA_Unload()
    End Sub

    ' フォームのOPEN処理
    Private Sub OpenPanel(ByVal Id As Int16)
        IdDevForm(Id).SetId(Id)
        IdDevForm(Id).Show()
        DevStatus(Id) = True
    End Sub

    ' タイマー・イベント
    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        Dim I As Int16

        For I = 0 To 15
            If DevStatus(I) = False Then
                If TUSBK01DA_Chk(I) = 0 Then OpenPanel(I)
            Else
                If IdDevForm(I).Visible = False Then DevStatus(I) = False
            End If
        Next I
    End Sub
End Class
