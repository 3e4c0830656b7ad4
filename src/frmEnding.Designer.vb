<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnding
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnding))
        Me.TimerBack = New System.Windows.Forms.Timer(Me.components)
        Me.picBack = New System.Windows.Forms.PictureBox
        Me.picR = New System.Windows.Forms.PictureBox
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.TimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.lblStart = New System.Windows.Forms.Label
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerBack
        '
        Me.TimerBack.Interval = 3000
        '
        'picBack
        '
        Me.picBack.Location = New System.Drawing.Point(337, 29)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(319, 113)
        Me.picBack.TabIndex = 2
        Me.picBack.TabStop = False
        '
        'picR
        '
        Me.picR.Image = CType(resources.GetObject("picR.Image"), System.Drawing.Image)
        Me.picR.Location = New System.Drawing.Point(12, 189)
        Me.picR.Name = "picR"
        Me.picR.Size = New System.Drawing.Size(665, 276)
        Me.picR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picR.TabIndex = 3
        Me.picR.TabStop = False
        Me.picR.Visible = False
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lbl1.Font = New System.Drawing.Font("ＭＳ 明朝", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.LimeGreen
        Me.lbl1.Location = New System.Drawing.Point(26, 54)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(591, 241)
        Me.lbl1.TabIndex = 4
        Me.lbl1.Text = "時に人生は迷路のよう。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "つらく、もがき、苦しみ" & Global.Microsoft.VisualBasic.ChrW(12288) & "そして、悩む..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "しかし、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "夜明けは、必ず来る！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この屋上から見た朝日は、あなたの心で" & _
            "す。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "さあ、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "何度でも迷路に立ち向かおうじゃありませんか！！"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl1.Visible = False
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.Honeydew
        Me.lbl2.Font = New System.Drawing.Font("ＭＳ 明朝", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lbl2.Location = New System.Drawing.Point(26, 295)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(591, 102)
        Me.lbl2.TabIndex = 5
        Me.lbl2.Text = "祝　Ｇａｍｅ　Ｏｖｅｒ！！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2008 サンプル工" & _
            "房 All Right Reserved."
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl2.Visible = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.ForestGreen
        Me.btnExit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(265, 418)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(112, 31)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Ｅ Ｘ Ｉ Ｔ"
        Me.btnExit.UseVisualStyleBackColor = False
        Me.btnExit.Visible = False
        '
        'TimerStart
        '
        Me.TimerStart.Enabled = True
        Me.TimerStart.Interval = 5000
        '
        'lblStart
        '
        Me.lblStart.BackColor = System.Drawing.Color.Black
        Me.lblStart.Font = New System.Drawing.Font("ＭＳ 明朝", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStart.ForeColor = System.Drawing.Color.White
        Me.lblStart.Location = New System.Drawing.Point(27, 76)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(589, 323)
        Me.lblStart.TabIndex = 7
        Me.lblStart.Text = "そして" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "漆黒の夜が" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "明けた..."
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEnding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(642, 474)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.picBack)
        Me.Controls.Add(Me.picR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "3COINS"
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimerBack As System.Windows.Forms.Timer
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents picR As System.Windows.Forms.PictureBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents TimerStart As System.Windows.Forms.Timer
    Friend WithEvents lblStart As System.Windows.Forms.Label
End Class
