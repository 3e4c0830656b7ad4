''' <summary>
''' Plays an ending scene that scrolls a tall painted backdrop and then shows closing text. Loading
''' starts the ending sound, TimerStart builds the gradient brushes, the four-screen-high background
''' bitmap, its Graphics and a red-keyed copy of picR's image, and then hands off to TimerBack.
''' TimerBack repaints and scrolls that bitmap until it reaches its last screen, then frees those
''' shared objects and reveals the labels and exit button. The form refuses to close until btnExit
''' sets okClose.
''' </summary>
Public Class frmEnding

    Private Backbrush(3) As Drawing2D.LinearGradientBrush
    Private bmp As Bitmap
    Private g_All As Graphics
    Private R_Height As Integer
    Private okClose As Boolean

    Private Sub frmEnding_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        My.Computer.Audio.Play(Application.StartupPath & "\bgm\end.wav")

    End Sub

    Private Sub TimerStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStart.Tick
        Dim sc(4) As Color ' 5パターンによるグラデーションのため
        Dim R As Rectangle
        Dim i As Integer

        ' Disabled first so this one-time setup runs only once.
        TimerStart.Enabled = False
        lblStart.Visible = False ' 最初の画面が消える

        '描画対象レクタングルをセット
        R = New Rectangle(0, 0, Me.ClientSize.Width, Me.ClientSize.Height)

        '背景色をセット
        sc(0) = Color.MidnightBlue
        sc(1) = Color.SandyBrown
        sc(2) = Color.SkyBlue
        sc(3) = Color.LightCyan
        sc(4) = Color.White

        '4種類の色を作成
        For i = 0 To 3
            ' Each brush blends one color into the next, so the bands run from MidnightBlue at the
            ' top to White at the bottom.
            Backbrush(i) = New Drawing2D.LinearGradientBrush(R, sc(i), sc(i + 1), Drawing2D.LinearGradientMode.Vertical)
        Next i

        'pictureboxのサイズ設定をクライアントサイズの4倍にする
        With picBack
            .Location = New Point(0, 0)
            .Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height * 4)
            .BackgroundImage = New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height * 4)
            g_All = Graphics.FromImage(.BackgroundImage)
        End With

        For i = 0 To 3 ' 4分の1ずつ色分けする
            ' With a client height of 400, the bands start at y 1, 401, 801 and 1201. The circle
            ' is centred because half the width minus 100 offsets a 200-wide ellipse.
            g_All.FillRectangle(Backbrush(i), New Rectangle(0, Me.ClientSize.Height * i + 1, Me.ClientSize.Width, Me.ClientSize.Height))
            g_All.FillEllipse(Brushes.Orange, New Rectangle(Me.ClientSize.Width / 2 - 100, 400, 200, 200))
        Next i

        '画像を透過する入れ物の作成
        bmp = New Bitmap(picR.Image)

        '透過するRGBを定義
        bmp.MakeTransparent(Color.Red)

        ' Bottom-aligns the image with the first screen of the bitmap, which is the part visible
        ' at the start.
        R_Height = Me.ClientSize.Height - picR.Height

        '透過した画像を描画
        g_All.DrawImage(bmp, 0, R_Height)

        TimerBack.Enabled = True

    End Sub

    Private Sub TimerBack_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBack.Tick
        Dim i As Integer
        Dim ttl As String

        ' Only the first tick uses the designer interval; every later tick comes 100 ms apart.
        TimerBack.Interval = 100
        picBack.Image = Nothing ' delイメージ

        'アニメーション描画
        picBack.Top -= 5
        ' The picture moves up 5 while the image is redrawn 5 lower in it, so the image holds its
        ' place on screen.
        R_Height += 5

        For i = 0 To 3 ' 4分の1ずつ色分けする
            g_All.FillRectangle(Backbrush(i), New Rectangle(0, Me.ClientSize.Height * i + 1, Me.ClientSize.Width, Me.ClientSize.Height))
            g_All.FillEllipse(Brushes.Orange, New Rectangle(Me.ClientSize.Width / 2 - 100, 400, 200, 200))
        Next i
        g_All.DrawImage(bmp, 0, R_Height)


        ' With a height of 400, the limit is -1150, first passed at Top -1155 on tick 231.
        If picBack.Top < -Me.ClientSize.Height * 3 + 50 Then
            TimerBack.Enabled = False
            ' The timer is stopped first because these shared objects are freed here.
            g_All.Dispose()
            bmp.Dispose()
            For i = 0 To 3
                Backbrush(i).Dispose()
            Next i
            If Clear59 Then ' 暇人用
                ttl = vbCrLf & vbCrLf & "しかも、ワープを使わず、こつこつと" & vbCrLf & _
                              "登りつめた努力は、素晴らしいです！" & vbCrLf & _
                              "きっとあなたの自信につながることでしょう。"
                lbl1.Text &= ttl
            End If

            ' Replaces the whole text, dropping anything appended above.
            If GameCoinCount = 10 Then
                ttl = "もう何も言うことはありません。" & vbCrLf & _
                  "もはや、あなたには悩みなど皆無でしょう。" & vbCrLf & _
                  "よくここまで遊んでくれたことに、" & vbCrLf & _
                  "呆れ、もとい感謝の気持ちでいっぱいです。" & vbCrLf & _
                  "さあ、その勢いで人生も突き進んで行ってください。" & vbCrLf & vbCrLf & _
                  "Congratulation !!" & vbCrLf & vbCrLf & _
                  "Thank You For Your Play And Maze Spirit."
                lbl1.Text = ttl
            End If
            lbl1.Visible = True
            lbl2.Visible = True
            btnExit.Visible = True
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        ' The count cycles upward by one and restarts at 3 after reaching 10.
        If GameCoinCount = 10 Then
            GameCoinCount = 3
        Else
            GameCoinCount += 1
        End If

        Clear59 = False

        okClose = True
        Me.Close()
    End Sub

    Private Sub frmEnding_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing is cancelled unless btnExit allowed it.
        If okClose = False Then
            e.Cancel = True
        End If

    End Sub

End Class
