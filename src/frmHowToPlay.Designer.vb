<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHowToPlay
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHowToPlay = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblHowToPlay
        '
        Me.lblHowToPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHowToPlay.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHowToPlay.ForeColor = System.Drawing.Color.Yellow
        Me.lblHowToPlay.Location = New System.Drawing.Point(0, 0)
        Me.lblHowToPlay.Name = "lblHowToPlay"
        Me.lblHowToPlay.Padding = New System.Windows.Forms.Padding(16)
        Me.lblHowToPlay.Size = New System.Drawing.Size(390, 400)
        Me.lblHowToPlay.TabIndex = 0
        Me.lblHowToPlay.Text = "60階建ての迷路の塔を、屋上まで登りつめよう！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "各フロアでは、制限時間内にコインを全部（タイトルに表示された枚数）集めると、外壁に出口が現れます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "矢印キー：移動" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "スペースキー：ツルハシで前方の壁を壊す（外壁は壊せません）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "ブーツ：スピードアップ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "時計：制限時間が60秒増える" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "ドラッグ：スピードダウン" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "ツルハシ：壁を壊せる" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "いくつかのフロアでは、出口と一緒にワープが現れ、最上階へワープできます。"
        '
        'frmHowToPlay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(390, 400)
        Me.Controls.Add(Me.lblHowToPlay)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHowToPlay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "遊び方"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHowToPlay As System.Windows.Forms.Label

End Class
