''' <summary>
''' Runs one floor of a timed maze game on a form. Load sizes the grid from the shared Floor value,
''' carves a random maze into Cells, scatters coins and items as picture boxes over the floor image,
''' and starts looping music. TimerMySelf moves the player one cell per tick in the direction last
''' chosen, checking Cells for walls, pickups and the goal, while Timer counts the limit down
''' separately. Taking every coin opens an exit in the outer wall. Reaching that exit, using a
''' visible warp or running out of time stops both timers and lets TimerMessage close the form with
''' OK or Abort.
''' </summary>
Public Class frmMaze

  '*定数
  Private Enum KeyButton
    ''' <summary>
    ''' KeyDirection starts at 0, so the player stands still until the first arrow key; Space while
    ''' still at Stay aims at the player's own cell, which is never a wall.
    ''' </summary>
    Stay = 0
    Up = 1
    Down = 2
    Left = 3
    Right = 4
  End Enum
  Private Enum Cell
    ''' <summary>
    ''' Values 0 to 5 are passed straight to ImageListItem.Images by Load and アイテムゲット, so their
    ''' order must match the image list; 0 is also the Integer default.
    ''' </summary>
    Stairs = 0  '非表示・・・階段
    Boots = 1  '非表示・・・スピードUP
    Clock = 2  '非表示・・・制限時間増加
    Drag = 3  '非表示・・・スピードダウン
    Pickax = 4  '非表示・・・壁破壊
    Warp = 5  '非表示・・・ワープ
    ''' <summary>
    ''' Only Wall is drawn black and blocks movement; every other value, including coins, items and
    ''' Goal, is drawn as white floor.
    ''' </summary>
    Wall = 6  '表示・・・壁
    Road = 7  '表示・・・通路
    MySelf = 8  '実行・・・自分(表示)
    Coin = 9  '非表示・・・コイン
    Goal = 10  '実行・・・ゴール
  End Enum

  '*変数
  Dim X_Count As Integer  '横に本入るか
  Dim Y_Count As Integer  '縦に本入るか
  Dim CellSize As Integer  '枡の大きさ
  ''' <summary>
  ''' Indexed 0 to Count after ReDim; row and column 0 stay wall and are never drawn, so the playing
  ''' area is 1 to Count.
  ''' </summary>
  Dim Cells(0, 0) As Integer  '枡データ
  Dim MyPoint As Point
  Dim MySelfColor As Brush = Brushes.Blue
  ''' <summary>
  ''' Holds the last arrow pressed; the player keeps moving that way every tick until another arrow
  ''' is pressed.
  ''' </summary>
  Dim KeyDirection As Integer  'Key方向
  ''' <summary>
  ''' Counts down as coins are taken; reaching 0 calls 出口出現.
  ''' </summary>
  Dim Coin_Count As Integer  'Coin数
  Dim TimeLimit As Integer  '制限時間
  Dim Boots_Count As Integer  '初期セット数
  Dim Clock_Count As Integer  '初期セット数
  Dim Drag_Count As Integer  '初期セット数
  Dim Pickax_Count As Integer  '初期セット数
  Dim Warp_Count As Integer  '初期セット数
  ''' <summary>
  ''' Numbers the inventory icons; it never decreases, so a hidden icon keeps its slot.
  ''' </summary>
  Dim GetItem_Count As Integer = 0  '獲得済み数
  ''' <summary>
  ''' Set only on floors that place a warp, and read only by code guarded by those same floors or by
  ''' a warp cell.
  ''' </summary>
  Dim WarpPictureName As String  '次のフロアーにワープするPictureName   
  ''' <summary>
  ''' RedTime and BlueTime are kept opposite, so the colour and music switch happens once per
  ''' crossing of 30 seconds, not on every tick.
  ''' </summary>
  Dim RedTime As Boolean = False
  Dim BlueTime As Boolean = True

  Public Sub New()
    InitializeComponent()
    ' frmMaze_Load has no Handles clause, so it is hooked up here.
    AddHandler Me.Load, AddressOf frmMaze_Load
  End Sub

  Private Sub frmMaze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim rnd As New System.Random()
    Dim cX As Integer
    Dim cY As Integer

    初期設定()

    '全ての枡を壁にする(既定値の0は階段になるため)
    ReDim Cells(X_Count, Y_Count)
    For cX = 0 To X_Count
      For cY = 0 To Y_Count
        Cells(cX, cY) = Cell.Wall
      Next cY
    Next cX

    '迷路作成・・・偶数の枡から掘り始め、枝分かれがなくなるまで続ける
    MyPoint = New Point((rnd.Next(X_Count \ 2) + 1) * 2, (rnd.Next(Y_Count \ 2) + 1) * 2)
    Dim StartPoint As Point = MyPoint
    ' 枝分かれ returns (0,0) when no node can branch; Point.IsEmpty is true only for that, and real
    ' nodes start at 2, so it cleanly ends the loop.
    Do Until StartPoint.IsEmpty
      一筆(StartPoint.X, StartPoint.Y)
      StartPoint = 枝分かれ()
    Loop
    ' Marked after carving so the placement loop below, which needs Road, never puts a coin or
    ' item on the start cell.
    Cells(MyPoint.X, MyPoint.Y) = Cell.MySelf

    'コインとアイテムを別々の通路に配置
    Dim Values() As Integer = {Cell.Coin, Cell.Boots, Cell.Clock, Cell.Drag, Cell.Pickax, Cell.Warp}
    Dim Counts() As Integer = {Coin_Count, Boots_Count, Clock_Count, Drag_Count, Pickax_Count, Warp_Count}
    For i As Integer = 0 To Values.Length - 1
      For n As Integer = 1 To Counts(i)
        ' Retries until it hits a Road cell; cells already filled are no longer Road, so each coin
        ' or item gets its own cell.
        Do
          cX = rnd.Next(1, X_Count + 1)
          cY = rnd.Next(1, Y_Count + 1)
        Loop Until Cells(cX, cY) = Cell.Road
        Cells(cX, cY) = Values(i)

        Dim pic As New PictureBox
        With pic
          PanelScreen.Controls.Add(pic)
          .BringToFront()  'picFloorの上に表示
          .BackColor = Color.White
          .Size = New Size(CellSize, CellSize)
          ' Same mapping as 迷路描画: with CellSize 20, cell (3,5) sits 40 px right and 80 px down
          ' from picFloor's corner.
          .Left = picFloor.Left + (cX - 1) * CellSize
          .Top = picFloor.Top + (cY - 1) * CellSize
          .SizeMode = PictureBoxSizeMode.StretchImage
          If Values(i) = Cell.Coin Then
            ' The position in the name lets アイテム判定 find this picture from the player's coordinates
            ' alone.
            .Name = "picCoin" & cX & "-" & cY
            .Image = New Bitmap(CellSize, CellSize)
            Using g As Graphics = Graphics.FromImage(.Image)
              g.FillEllipse(Brushes.Gold, 0, 0, CellSize - 1, CellSize - 1)
            End Using
          Else
            .Name = "picItem" & cX & "-" & cY
            .Image = ImageListItem.Images(Values(i))
          End If
          If Values(i) = Cell.Warp Then  '出口出現まで非表示
            .Visible = False
            WarpPictureName = .Name
          End If
        End With
      Next n
    Next i
    ' From here on Pickax_Count means pickaxes held, not pickaxes to place.
    Pickax_Count = 0  '以降は持っているツルハシの数

    picStairs.Image = ImageListItem.Images(Cell.Stairs)
    picStairs.Size = New Size(CellSize, CellSize)
    picMe.Size = New Size(CellSize, CellSize)

    迷路描画()
    ' The bitmap exists only after 迷路描画, so the resize must follow it.
    picFloor.Size = picFloor.Image.Size
    自己描画(30, MyPoint.X, MyPoint.Y)

    Dim path As String = Application.StartupPath & "\bgm\" & "floor.wav"
    My.Computer.Audio.Play(path, AudioPlayMode.BackgroundLoop)
  End Sub

  Public Sub 初期設定()
    Coin_Count = GameCoinCount
    Select Case Floor
      Case 1
        X_Count = 11
        Y_Count = 11
        CellSize = 20
        TimeLimit = 60
        Boots_Count = 0
        Clock_Count = 0
        Drag_Count = 0
        Pickax_Count = 0
        Warp_Count = 0
      Case 2
        X_Count = 21
        Y_Count = 21
        CellSize = 20
        TimeLimit = 90
        Boots_Count = 0
        Clock_Count = 0
        Drag_Count = 0
        Pickax_Count = 0
        Warp_Count = 0
      Case 3
        X_Count = 35
        Y_Count = 23
        CellSize = 20
        TimeLimit = 90
        Boots_Count = 1
        Clock_Count = 1
        Drag_Count = 0
        Pickax_Count = 1
        Warp_Count = 0
      Case 4
        X_Count = 35
        Y_Count = 23
        CellSize = 20
        TimeLimit = 120
        Boots_Count = 0
        Clock_Count = 0
        Drag_Count = 0
        Pickax_Count = 0
        Warp_Count = 0
      ' Within this range, Floor Mod 10 gives a warp only on floors 10, 20, 30, 40 and 50.
      Case 5, 7 To 59
        X_Count = 47
        Y_Count = 31
        CellSize = 15
        TimeLimit = 90
        Boots_Count = 2
        Clock_Count = 2
        Drag_Count = 2
        Pickax_Count = 2
        If Floor Mod 10 = 0 Then  '10の倍数のFloorなら登場
          Warp_Count = 1
        Else
          Warp_Count = 0
        End If

      Case 6
        X_Count = 47
        Y_Count = 31
        CellSize = 15
        TimeLimit = 90
        Boots_Count = 2
        Clock_Count = 2
        Drag_Count = 2
        Pickax_Count = 2
        Warp_Count = 1

      Case 60
        X_Count = 71
        Y_Count = 47
        CellSize = 10
        TimeLimit = 120
        Boots_Count = 2
        Clock_Count = 3
        Drag_Count = 2
        Pickax_Count = 5
        Warp_Count = 0
    End Select
  End Sub

  ''' <summary>
  ''' Carves a random walk in two-cell steps from the given node, trying directions from a random
  ''' start, and stops when all four neighbours two cells away are out of bounds or already Road.
  ''' </summary>
  Public Sub 一筆(ByVal NowX As Integer, ByVal NowY As Integer)
    Dim i As Integer
    Dim NextX As Integer
    Dim NextY As Integer
    Dim Order As Integer
    Dim cX As Integer
    Dim cY As Integer


    ' Static keeps one generator across calls instead of creating a new one for each walk.
    Static rnd As New System.Random()

    Do
      '選択開始セット
      i = rnd.Next(4)

      '終了処理用に設定
      Dim MemoryCount As Integer = i

      ' Tries direction i, then i+1 and so on, wrapping after 3; the first direction that passes
      ' the bounds and not-Road test is taken.
      Do
        Select Case i
          Case 0  '上
            NextX = 0
            NextY = -2
            Order = -1
          Case 1  '下
            NextX = 0
            NextY = 2
            Order = 1
          Case 2  '左
            NextX = -2
            NextY = 0
            Order = -1
          Case 3  '右
            NextX = 2
            NextY = 0
            Order = 1
        End Select


        '条件
        If NowX + NextX <= X_Count AndAlso _
           NowX + NextX >= 1 AndAlso _
           NowY + NextY <= Y_Count AndAlso _
           NowY + NextY >= 1 AndAlso _
           Cells(NowX + NextX, NowY + NextY) <> Cell.Road Then

          '条件が合えば抜ける
          Exit Do
        End If

        '条件が合わなければ選択コマンドを変更
        i += 1
        If i = 4 Then i = 0

        ' Back at the starting direction means all four failed, so this walk is finished.
        If i = MemoryCount Then
          '一通り探索が終わり、終了
          Exit Sub
        End If
      Loop

      '移動開始
      For cX = 0 To Math.Abs(NextX)
        For cY = 0 To Math.Abs(NextY)
          ' Carves the node, the cell between and the target: moving right from (2,2) gives (2,2),
          ' (3,2), (4,2); moving up from (4,4) uses Order -1 and gives (4,4), (4,3), (4,2).
          Cells(NowX + cX * Order, NowY + cY * Order) = Cell.Road
        Next cY
      Next cX
      ' The walk continues from the new node until it is boxed in.
      NowX += NextX
      NowY += NextY
    Loop


  End Sub

  ''' <summary>
  ''' Scans every even node and collects those already carved that still have a wall node two cells
  ''' away, then returns one at random for the next walk.
  ''' </summary>
  Public Function 枝分かれ() As Point

    Dim NextX As Integer
    Dim NextY As Integer
    Dim cX As Integer
    Dim cY As Integer

    Static rnd As New System.Random()

    Dim Val As New List(Of Point)

    For cX = 2 To X_Count Step 2
      For cY = 2 To Y_Count Step 2
        For i As Integer = 0 To 3
          Select Case i
            Case 0  '上
              NextX = 0
              NextY = -2
            Case 1  '下
              NextX = 0
              NextY = 2
            Case 2  '左
              NextX = -2
              NextY = 0
            Case 3  '右
              NextX = 2
              NextY = 0
          End Select

          '条件
          If cX + NextX <= X_Count AndAlso _
             cX + NextX >= 1 AndAlso _
             cY + NextY <= Y_Count AndAlso _
             cY + NextY >= 1 AndAlso _
            Cells(cX, cY) <> Cell.Wall AndAlso _
            Cells(cX + NextX, cY + NextY) = Cell.Wall Then
            ' Exit For stops a node from being added once per open direction.
            Val.Add(New Point(cX, cY))
            Exit For '一通り調べたので抜ける
          End If
        Next i
      Next cY
    Next cX

    If Val.Count = 0 Then Return New Point(0, 0)

    Dim SelectIndex As Integer = rnd.Next(Val.Count)


    Return Val(SelectIndex)

  End Function


  Public Sub 迷路描画()
    Dim g As Graphics
    Dim Rec As Brush

    With picFloor
      ' This runs again after each wall change, so the previous bitmap is freed before it is
      ' replaced.
      If .Image IsNot Nothing Then .Image.Dispose()
      ' Index 1 maps to pixel 0, so Floor 1 (11 by 11 cells of 20 px) gives a 220 by 220 bitmap.
      .Image = New Bitmap(CellSize * X_Count, CellSize * Y_Count)
      g = Graphics.FromImage(.Image)
    End With

    Dim cX As Integer
    Dim cY As Integer

    For cX = 1 To X_Count
      For cY = 1 To Y_Count

        If Cells(cX, cY) = Cell.Wall Then
          Rec = Brushes.Black
        Else
          Rec = Brushes.White
        End If

        g.FillRectangle(Rec, New RectangleF((cX - 1) * CellSize, (cY - 1) * CellSize, CellSize, CellSize))
      Next cY
    Next cX
    g.Dispose()


  End Sub

  ''' <summary>
  ''' Redraws the player sprite at cell (X, Y) as a pie whose gap faces the direction of travel.
  ''' </summary>
  Public Sub 自己描画(ByVal Degree As Single, ByVal X As Integer, ByVal Y As Integer)

    Dim g As Graphics

    With picMe
      .Visible = True
      If .Image IsNot Nothing Then .Image.Dispose()
      .Image = New Bitmap(CellSize, CellSize)
      g = Graphics.FromImage(picMe.Image)

      .Left = picFloor.Left + (X - 1) * CellSize
      .Top = picFloor.Top + (Y - 1) * CellSize
    End With

    ' A 300-degree sweep leaves a 60-degree gap centred on Degree - 30; GDI+ angles run clockwise
    ' from the right, so 30 opens right, 120 down, 210 left and 300 up.
    g.FillPie(MySelfColor, New Rectangle(0, 0, CellSize, CellSize), Degree, 300)
    g.Dispose()

  End Sub

  Private Sub frmMaze_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    Select Case e.KeyCode
      Case Keys.Up
        KeyDirection = KeyButton.Up
      Case Keys.Down
        KeyDirection = KeyButton.Down
      Case Keys.Left
        KeyDirection = KeyButton.Left
      Case Keys.Right
        KeyDirection = KeyButton.Right
      Case Keys.Space
        If Pickax_Count > 0 Then
          Dim Cell_X As Integer
          Dim Cell_Y As Integer

          '壁を壊す動作
          Select Case KeyDirection
            Case KeyButton.Up
              Cell_X = 0
              Cell_Y = -1
            Case KeyButton.Down
              Cell_X = 0
              Cell_Y = 1
            Case KeyButton.Left
              Cell_X = -1
              Cell_Y = 0
            Case KeyButton.Right
              Cell_X = 1
              Cell_Y = 0
          End Select

          Dim Change_X As Integer = MyPoint.X + Cell_X
          Dim Change_Y As Integer = MyPoint.Y + Cell_Y
          ' Cells on the outer rows and columns are refused, so a pickax can never open the
          ' border.
          If Change_X = 1 OrElse _
             Change_X = X_Count OrElse _
             Change_Y = 1 OrElse _
             Change_Y = Y_Count Then
            Exit Sub
          End If
          ' Only an actual wall uses up a pickax; open cells are left alone.
          If Cells(Change_X, Change_Y) = Cell.Wall Then
            Beep()
            Pickax_Count -= 1
            Cells(Change_X, Change_Y) = Cell.Road

            迷路描画()

            '持ちアイテムの判定

            For cGetItem_Count As Integer = 1 To GetItem_Count
              ' These names have no "-", so they match the inventory icons from アイテムゲット, not maze
              ' pictures; the oldest icon still tagged Pickax is hidden and its Tag cleared so the
              ' next use finds the following one.
              If Me.Controls("picItem" & cGetItem_Count).Tag = Cell.Pickax Then
                Me.Controls("picItem" & cGetItem_Count).Visible = False
                Me.Controls("picItem" & cGetItem_Count).Tag = Nothing
                Exit For
              End If
            Next cGetItem_Count

          End If

        End If

    End Select

  End Sub


  Private Sub TimerMySelf_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMySelf.Tick

    Dim MyDegree As Single = 30
    Select Case KeyDirection
      Case KeyButton.Up
        ' Outer rows and columns stay wall except the goal, which ends the floor, so this check
        ' alone keeps the player inside Cells.
        If Cells(MyPoint.X, MyPoint.Y - 1) <> Cell.Wall Then
          MyPoint.Y -= 1
          アイテム判定()
        End If
        ' The facing angle changes even when the move is blocked, so pushing into a wall still
        ' turns the sprite.
        MyDegree = 300
      Case KeyButton.Down
        If Cells(MyPoint.X, MyPoint.Y + 1) <> Cell.Wall Then
          MyPoint.Y += 1
          アイテム判定()
        End If
        MyDegree = 120
      Case KeyButton.Left
        If Cells(MyPoint.X - 1, MyPoint.Y) <> Cell.Wall Then
          MyPoint.X -= 1
          アイテム判定()
        End If
        MyDegree = 210
      Case KeyButton.Right
        If Cells(MyPoint.X + 1, MyPoint.Y) <> Cell.Wall Then
          MyPoint.X += 1
          アイテム判定()
        End If
        MyDegree = 30

    End Select

    自己描画(MyDegree, MyPoint.X, MyPoint.Y)

    'ゴール判定

    If Cells(MyPoint.X, MyPoint.Y) = Cell.Goal Then

      ' Both timers stop so no more steps or countdown happen while the message shows.
      TimerMySelf.Enabled = False
      Timer.Enabled = False

      ' Only floors 59 and 60 get special handling; others show the label's existing text.
      If Floor = 59 Then
        Clear59 = True
      ElseIf Floor = 60 Then
        With lblMessage
          .Text = "Congratulation !!"
          .Left = (PanelScreen.Width / 2) - (.Width / 2)
        End With
      End If

      Dim path As String = Application.StartupPath & "\bgm\" & "clear.wav"
      My.Computer.Audio.Play(path)

      lblMessage.Visible = True
      ' TimerMessage closes the form once its interval elapses.
      TimerMessage.Enabled = True

    End If

  End Sub

  ''' <summary>
  ''' Called only right after a move, to act on whatever is in the new cell.
  ''' </summary>
  Public Sub アイテム判定()
    Select Case Cells(MyPoint.X, MyPoint.Y)
      Case Cell.Coin
        Beep()
        Cells(MyPoint.X, MyPoint.Y) = Cell.Road

        PanelScreen.Controls("picCoin" & MyPoint.X & "-" & MyPoint.Y).Visible = False

        Coin_Count -= 1
        ' Taking the last coin opens the exit.
        If Coin_Count = 0 Then
          出口出現()
        End If

      Case Cell.Boots
        Beep()
        ' Interval is the time per step in ms, so boots make the player faster and Drag (below)
        ' makes the player slower, 100 ms each.
        TimerMySelf.Interval -= 100

        Cells(MyPoint.X, MyPoint.Y) = Cell.Road
        PanelScreen.Controls("picItem" & MyPoint.X & "-" & MyPoint.Y).Visible = False

        アイテムゲット(Cell.Boots)

      Case Cell.Clock
        Beep()
        ' Adding 60 seconds can lift TimeLimit back over 30, which Timer_Tick uses to leave the
        ' red state.
        TimeLimit += 60

        Cells(MyPoint.X, MyPoint.Y) = Cell.Road
        PanelScreen.Controls("picItem" & MyPoint.X & "-" & MyPoint.Y).Visible = False

        アイテムゲット(Cell.Clock)

      Case Cell.Drag
        Beep()
        TimerMySelf.Interval += 100

        Cells(MyPoint.X, MyPoint.Y) = Cell.Road
        PanelScreen.Controls("picItem" & MyPoint.X & "-" & MyPoint.Y).Visible = False

        アイテムゲット(Cell.Drag)

      Case Cell.Pickax
        Beep()
        Pickax_Count += 1

        Cells(MyPoint.X, MyPoint.Y) = Cell.Road
        PanelScreen.Controls("picItem" & MyPoint.X & "-" & MyPoint.Y).Visible = False

        アイテムゲット(Cell.Pickax)

      Case Cell.Warp
        '次のFloorに移動
        If PanelScreen.Controls(WarpPictureName).Visible = True Then

          TimerMySelf.Enabled = False
          Timer.Enabled = False

          With lblMessage
            .Text = "Warp !! Try Top Floor."
            .Left = (PanelScreen.Width / 2) - (.Width / 2)
            .Visible = True
          End With

          Dim path As String = Application.StartupPath & "\bgm\" & "clear.wav"
          My.Computer.Audio.Play(path)

          TimerMessage.Enabled = True

          ' The form still closes with OK, because TimeLimit is not -1.
          Floor = 59    '次のFloor数をセット
        End If
    End Select

  End Sub

  ''' <summary>
  ''' Adds an inventory icon in a row below the maze: the third item sits at x = 135 + 2 × 35 = 205.
  ''' </summary>
  Public Sub アイテムゲット(ByVal Value As Integer)
    GetItem_Count += 1
    Dim picItem As New PictureBox

    With picItem
      ' Added to the form rather than PanelScreen, which is where KeyDown's Me.Controls lookup
      ' searches.
      Me.Controls.Add(picItem)

      .Name = "picItem" & GetItem_Count
      .Tag = Value
      .Size = New Size(35, 35)
      .Left = 135 + ((GetItem_Count - 1) * 35)
      .Top = 520
      .BackColor = Color.Transparent
      .Image = ImageListItem.Images(Value)
      .SizeMode = PictureBoxSizeMode.StretchImage
      .Visible = True
    End With

  End Sub

  Public Sub 出口出現()
    Dim rnd As New System.Random()
    Dim selectWall As Integer = rnd.Next(4)
    Dim selectOrder As Integer
    Select Case selectWall
      Case 0, 1  '上か下の壁に発生
        ' Even positions only: with X_Count 47 this gives 2 to 46, so the gap sits beside an even
        ' inner cell, the kind 一筆 carves.
        selectOrder = (rnd.Next(X_Count \ 2) + 1) * 2
      Case 2, 3  '左か右の壁に発生
        selectOrder = (rnd.Next(Y_Count \ 2) + 1) * 2
    End Select

    Dim Point_X As Integer
    Dim Point_Y As Integer

    Select Case selectWall
      Case 0  '上の壁
        Point_X = selectOrder
        Point_Y = 1
      Case 1  '下の壁
        Point_X = selectOrder
        Point_Y = Y_Count
      Case 2  '左の壁
        Point_X = 1
        Point_Y = selectOrder
      Case 3  '右の壁
        Point_X = X_Count
        Point_Y = selectOrder
    End Select

    ' Goal is not Wall, so the redraw shows the gap as open floor.
    Cells(Point_X, Point_Y) = Cell.Goal
    迷路描画()

    With picStairs
      .Visible = True
      .Left = picFloor.Left + (Point_X - 1) * CellSize
      .Top = picFloor.Top + (Point_Y - 1) * CellSize
    End With

    '6Fと10の倍数のFloorでは、画面上にWarp Itemを表示する。
    If Floor < 60 Then
      ' Only floors 6, 10, 20, 30, 40 and 50 place a warp in Load, so WarpPictureName is set
      ' whenever this runs.
      If (Floor = 6) Or (Floor Mod 10) = 0 Then
        PanelScreen.Controls(WarpPictureName).Visible = True
      End If
    End If

  End Sub

  Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick

    ' Shows the time before decrementing: 65 displays "1：05" and then becomes 64; "0#" pads
    ' single-digit seconds.
    lblTime.Text = (TimeLimit \ 60) & "：" & (TimeLimit Mod 60).ToString("0#")
    TimeLimit -= 1
    ' Ending on -1 lets 0:00 be shown first; TimerMessage_Tick reads the same -1 to choose Abort.
    If TimeLimit = -1 Then
      Timer.Enabled = False
      TimerMySelf.Enabled = False

      With lblMessage
        .Text = "Game Over !!"
        .Left = (PanelScreen.Width / 2) - (.Width / 2)
        .Visible = True
      End With

      Dim path As String = Application.StartupPath & "\bgm\" & "gameover.wav"
      My.Computer.Audio.Play(path)

      TimerMessage.Enabled = True

    End If


    ' Drops below 30 seconds switch the label and sprite to red and change the music.
    If TimeLimit < 30 AndAlso BlueTime = True Then
      RedTime = True
      BlueTime = False
      lblTime.ForeColor = Color.Red
      MySelfColor = Brushes.Red

      Dim path As String = Application.StartupPath & "\bgm\" & "floor2.wav"
      My.Computer.Audio.Play(path, AudioPlayMode.BackgroundLoop)
    End If

    ' Reached only after a Clock pushes the time back to 30 or more.
    If TimeLimit >= 30 And RedTime = True Then
      RedTime = False
      BlueTime = True
      lblTime.ForeColor = Color.White
      MySelfColor = Brushes.Blue

      Dim path As String = Application.StartupPath & "\bgm\" & "floor.wav"
      My.Computer.Audio.Play(path, AudioPlayMode.BackgroundLoop)
    End If
  End Sub

  Private Sub TimerMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMessage.Tick

    ' One-shot: the timer turns itself off before closing the form.
    TimerMessage.Enabled = False

    If TimeLimit = -1 Then
      ' Setting DialogResult closes a form shown modally; Abort means time ran out, OK means the
      ' goal or a warp.
      DialogResult = DialogResult.Abort
    Else
      DialogResult = DialogResult.OK
    End If

  End Sub

  Private Sub frmMaze_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    ' Stops the looping music, which would otherwise keep playing after the form closes.
    My.Computer.Audio.Stop()
  End Sub

End Class
