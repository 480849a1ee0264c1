Partial Class MainForm

    'フォームによりオーバーライドされ、コンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents EndBtn As System.Windows.Forms.Button

    Friend WithEvents Timer1 As System.Timers.Timer

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.EndBtn = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Timers.Timer()

        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        Me.EndBtn.Location = New System.Drawing.Point(88, 24)
        Me.EndBtn.Name = "EndBtn"
        Me.EndBtn.Size = New System.Drawing.Size(120, 40)
        Me.EndBtn.TabIndex = 0
        Me.EndBtn.Text = "終了"
        Me.Timer1.Enabled = False
        Me.Timer1.SynchronizingObject = Me
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(304, 94)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.EndBtn})
        Me.Name = "MainForm"
        Me.Text = "TUSB-K01DA Sample Plogram"
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
