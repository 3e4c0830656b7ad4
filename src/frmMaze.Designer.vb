<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaze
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
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaze))
    Me.lblTime = New System.Windows.Forms.Label
    Me.Timer = New System.Windows.Forms.Timer(Me.components)
    Me.Label1 = New System.Windows.Forms.Label
    Me.TimerMySelf = New System.Windows.Forms.Timer(Me.components)
    Me.PanelScreen = New System.Windows.Forms.Panel
    Me.picStairs = New System.Windows.Forms.PictureBox
    Me.picMe = New System.Windows.Forms.PictureBox
    Me.picFloor = New System.Windows.Forms.PictureBox
    Me.lblMessage = New System.Windows.Forms.Label
    Me.TimerMessage = New System.Windows.Forms.Timer(Me.components)
    Me.ImageListItem = New System.Windows.Forms.ImageList(Me.components)
    Me.PanelScreen.SuspendLayout()
    CType(Me.picStairs, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picMe, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picFloor, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblTime
    '
    Me.lblTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lblTime.ForeColor = System.Drawing.Color.White
    Me.lblTime.Location = New System.Drawing.Point(8, 536)
    Me.lblTime.Name = "lblTime"
    Me.lblTime.Size = New System.Drawing.Size(64, 16)
    Me.lblTime.TabIndex = 2
    Me.lblTime.Text = "00：00"
    Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Timer
    '
    Me.Timer.Enabled = True
    Me.Timer.Interval = 1000
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.White
    Me.Label1.Location = New System.Drawing.Point(8, 520)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(83, 15)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Time Limit"
    '
    'TimerMySelf
    '
    Me.TimerMySelf.Enabled = True
    Me.TimerMySelf.Interval = 300
    '
    'PanelScreen
    '
    Me.PanelScreen.Controls.Add(Me.picStairs)
    Me.PanelScreen.Controls.Add(Me.picMe)
    Me.PanelScreen.Controls.Add(Me.picFloor)
    Me.PanelScreen.Dock = System.Windows.Forms.DockStyle.Top
    Me.PanelScreen.Location = New System.Drawing.Point(0, 0)
    Me.PanelScreen.Name = "PanelScreen"
    Me.PanelScreen.Size = New System.Drawing.Size(727, 504)
    Me.PanelScreen.TabIndex = 4
    '
    'picStairs
    '
    Me.picStairs.BackColor = System.Drawing.Color.White
    Me.picStairs.Location = New System.Drawing.Point(536, 312)
    Me.picStairs.Name = "picStairs"
    Me.picStairs.Size = New System.Drawing.Size(48, 42)
    Me.picStairs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picStairs.TabIndex = 4
    Me.picStairs.TabStop = False
    Me.picStairs.Visible = False
    '
    'picMe
    '
    Me.picMe.BackColor = System.Drawing.Color.White
    Me.picMe.Location = New System.Drawing.Point(536, 376)
    Me.picMe.Name = "picMe"
    Me.picMe.Size = New System.Drawing.Size(49, 43)
    Me.picMe.TabIndex = 3
    Me.picMe.TabStop = False
    Me.picMe.Visible = False
    '
    'picFloor
    '
    Me.picFloor.BackColor = System.Drawing.Color.White
    Me.picFloor.Location = New System.Drawing.Point(8, 8)
    Me.picFloor.Name = "picFloor"
    Me.picFloor.Size = New System.Drawing.Size(480, 440)
    Me.picFloor.TabIndex = 2
    Me.picFloor.TabStop = False
    '
    'lblMessage
    '
    Me.lblMessage.AutoSize = True
    Me.lblMessage.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lblMessage.ForeColor = System.Drawing.Color.Yellow
    Me.lblMessage.Location = New System.Drawing.Point(135, 520)
    Me.lblMessage.Name = "lblMessage"
    Me.lblMessage.Size = New System.Drawing.Size(456, 35)
    Me.lblMessage.TabIndex = 6
    Me.lblMessage.Text = "Nice Clear !! Try Next Floor."
    Me.lblMessage.Visible = False
    '
    'TimerMessage
    '
    Me.TimerMessage.Interval = 4000
    '
    'ImageListItem
    '
    Me.ImageListItem.ImageStream = CType(resources.GetObject("ImageListItem.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageListItem.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageListItem.Images.SetKeyName(0, "stairs.bmp")
    Me.ImageListItem.Images.SetKeyName(1, "boots.bmp")
    Me.ImageListItem.Images.SetKeyName(2, "clock.bmp")
    Me.ImageListItem.Images.SetKeyName(3, "drag.bmp")
    Me.ImageListItem.Images.SetKeyName(4, "pickax.bmp")
    Me.ImageListItem.Images.SetKeyName(5, "warp.bmp")
    '
    'frmMaze
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.MidnightBlue
    Me.ClientSize = New System.Drawing.Size(727, 570)
    Me.Controls.Add(Me.lblMessage)
    Me.Controls.Add(Me.PanelScreen)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lblTime)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmMaze"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "3COINS"
    Me.PanelScreen.ResumeLayout(False)
    CType(Me.picStairs, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picMe, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picFloor, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblTime As System.Windows.Forms.Label
  Friend WithEvents Timer As System.Windows.Forms.Timer
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents TimerMySelf As System.Windows.Forms.Timer
  Friend WithEvents PanelScreen As System.Windows.Forms.Panel
  Friend WithEvents picFloor As System.Windows.Forms.PictureBox
  Friend WithEvents picMe As System.Windows.Forms.PictureBox
  Friend WithEvents picStairs As System.Windows.Forms.PictureBox
  Friend WithEvents lblMessage As System.Windows.Forms.Label
  Friend WithEvents TimerMessage As System.Windows.Forms.Timer
  Friend WithEvents ImageListItem As System.Windows.Forms.ImageList
End Class
