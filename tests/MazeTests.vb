<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test opens one floor through OpenFloor and keeps the form in frm so that Dispose frees it
''' afterwards. The tests set shared globals such as Floor, GameCoinCount and Clear59, which is why
''' the assembly attribute above runs them one at a time.
''' </summary>
Public Class MazeTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and calls Dispose after it, so this field holds
    ''' only that test's form.
    ''' </summary>
    Private frm As frmMaze

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Dispose()
    End Sub

    ''' <summary>
    ''' Each row gives a floor and the expected upper bounds of Cells. The loops below start at 1,
    ''' so index 0 is not checked, and the ring is the row and column at 1 and at each upper bound.
    ''' </summary>
    <Theory>
    <InlineData(1, 11, 11)>
    <InlineData(2, 21, 21)>
    <InlineData(3, 35, 23)>
    <InlineData(7, 47, 31)>
    <InlineData(60, 71, 47)>
    Sub EveryRoadCellCanBeReachedAndTheOuterRingStaysWall(ByVal floorNo As Integer, ByVal width As Integer, ByVal height As Integer)
        frm = OpenFloor(floorNo)
        Dim cells = CType(Field(frm, "Cells"), Integer(,))
        Assert.Equal(width, cells.GetUpperBound(0))
        Assert.Equal(height, cells.GetUpperBound(1))
        Dim reached = Reach(frm)
        For x As Integer = 1 To width
            For y As Integer = 1 To height
                Dim ring As Boolean = x = 1 OrElse y = 1 OrElse x = width OrElse y = height
                If ring Then Assert.Equal(Wall, cells(x, y))
                ' Reach never enters a wall, so this equality checks two things: no wall cell is
                ' reached, and every non-wall cell is reached from the player's cell.
                Assert.Equal(cells(x, y) <> Wall, reached.ContainsKey(New Point(x, y)))
            Next
        Next
    End Sub

    <Fact>
    Sub CoinsAndItemsArePlacedInTheirCountsWithTheirPictures()
        GameCoinCount = 5
        frm = OpenFloor(10)
        ' Cell value and count: coins, then boots, clock, drag, pickax and the warp.
        Dim counts As New Dictionary(Of Integer, Integer) From {{9, 5}, {1, 2}, {2, 2}, {3, 2}, {4, 2}, {5, 1}}
        For Each placed In counts
            Dim found = Find(frm, placed.Key)
            Assert.Equal(placed.Value, found.Count)
            For Each p In found
                Dim pic = frm.PanelScreen.Controls(If(placed.Key = 9, "picCoin", "picItem") & p.X & "-" & p.Y)
                ' Coins and the first four items show their pictures, while the warp (5) is placed
                ' with its picture hidden.
                Assert.Equal(placed.Key <> 5, pic.Visible)
            Next
        Next
        Assert.Equal(0, Field(frm, "Pickax_Count"))
        ' Exactly one cell holds the value 8.
        Assert.Equal(1, Find(frm, 8).Count)
    End Sub

    <Fact>
    Sub CoinsOpenAnExitOnTheOuterRingAndTheExitClearsTheFloor()
        GameCoinCount = 3
        frm = OpenFloor(1)
        Do While Find(frm, 9).Count > 0
            Dim coin = Find(frm, 9)(0)
            WalkOnto(frm, coin)
            Assert.False(frm.PanelScreen.Controls("picCoin" & coin.X & "-" & coin.Y).Visible)
            ' The exit (10) exists only once the last coin is taken. For example, with three coins
            ' it appears after the third step onto a coin and not before.
            Assert.Equal(Find(frm, 9).Count = 0, Find(frm, 10).Count = 1)
        Loop
        Dim exitCell = Assert.Single(Find(frm, 10))
        ' Floor 1 is 11 by 11, so the exit lies on the outer ring at 1 or 11.
        Assert.True(exitCell.X = 1 OrElse exitCell.Y = 1 OrElse exitCell.X = 11 OrElse exitCell.Y = 11)
        Assert.True(frm.picStairs.Visible)

        WalkOnto(frm, exitCell)
        Assert.Equal("Nice Clear !! Try Next Floor.", frm.lblMessage.Text)
        ' The message timer's next tick closes the form with OK.
        Raise(frm.TimerMessage, "OnTick", EventArgs.Empty)
        Assert.Equal(DialogResult.OK, frm.DialogResult)
    End Sub

    <Fact>
    Sub EachItemHasItsEffect()
        GameCoinCount = 0  ' no coins, so no exit opens in the outer ring while walking
        frm = OpenFloor(7)
        Dim cells = CType(Field(frm, "Cells"), Integer(,))
        Dim picked As New HashSet(Of Integer)
        ' Every step is checked, since the way to one item may lead over another.
        For Each item In Find(frm, 1).Concat(Find(frm, 2)).Concat(Find(frm, 3)).Concat(Find(frm, 4)).ToList()
            For Each cell In PathTo(frm, item)
                Dim kind = cells(cell.X, cell.Y)
                Dim interval = frm.TimerMySelf.Interval
                Dim time = CInt(Field(frm, "TimeLimit"))
                Dim pickaxes = CInt(Field(frm, "Pickax_Count"))
                StepTo(frm, cell)
                picked.Add(kind)
                ' Worked example: stepping on a boot (1) shortens the player timer by 100; a drag
                ' (3) lengthens it by 100; a clock (2) adds 60 to TimeLimit; a pickax (4) adds one
                ' held pickax. Every other cell changes none of these.
                Assert.Equal(interval + If(kind = 1, -100, If(kind = 3, 100, 0)), frm.TimerMySelf.Interval)
                Assert.Equal(time + If(kind = 2, 60, 0), Field(frm, "TimeLimit"))
                Assert.Equal(pickaxes + If(kind = 4, 1, 0), Field(frm, "Pickax_Count"))
            Next
        Next
        Assert.Superset(New HashSet(Of Integer) From {1, 2, 3, 4}, picked)
        ' Floor 7 places two pickaxes, and each one has been collected by the walks above.
        Assert.Equal(2, Field(frm, "Pickax_Count"))

        ' The outer ring is never broken.
        WalkOnto(frm, New Point(2, 2))
        ' From (2,2), Up faces (2,1) on the ring. Space then tries the pickax, and the wall and
        ' the count must both stay unchanged.
        Press(frm, Keys.Up)
        Press(frm, Keys.Space)
        Assert.Equal(Wall, cells(2, 1))
        Assert.Equal(2, Field(frm, "Pickax_Count"))

        ' A wall between two corridors breaks and one held pickax icon goes.
        Dim inner = Find(frm, Wall).Find(Function(w) w.X > 0 AndAlso w.X Mod 2 = 0 AndAlso w.Y Mod 2 = 1 AndAlso w.Y > 1 AndAlso w.Y < 31)
        ' The player stands just above that wall, and Down turns toward it before Space.
        WalkOnto(frm, New Point(inner.X, inner.Y - 1))
        Press(frm, Keys.Down)
        Press(frm, Keys.Space)
        Assert.NotEqual(Wall, cells(inner.X, inner.Y))
        Assert.Equal(1, Field(frm, "Pickax_Count"))
        ' Held items are shown as PictureBoxes on the form itself, not on PanelScreen, and they
        ' are told apart by Tag.
        Dim held = frm.Controls.OfType(Of PictureBox)().Where(Function(pic) pic.Name.StartsWith("picItem"))
        Assert.Equal(1, held.Count(Function(pic) pic.Tag IsNot Nothing AndAlso CInt(pic.Tag) = 4 AndAlso pic.Visible))
    End Sub

    <Fact>
    Sub TheRunEndsWithAbortWhenTheTimeRunsOut()
        frm = OpenFloor(1)
        For i As Integer = 1 To 31
            ' After 31 ticks of the game clock the time label turns red.
            Raise(frm.Timer, "OnTick", EventArgs.Empty)
        Next
        Assert.Equal(Color.Red, frm.lblTime.ForeColor)
        For i As Integer = 1 To 30
            Raise(frm.Timer, "OnTick", EventArgs.Empty)
        Next
        ' After 61 ticks in all, time has run out.
        Assert.Equal("Game Over !!", frm.lblMessage.Text)
        Raise(frm.TimerMessage, "OnTick", EventArgs.Empty)
        Assert.Equal(DialogResult.Abort, frm.DialogResult)
    End Sub

    <Fact>
    Sub TheWarpAppearsWithTheExitAndLeadsToTheTopFloor()
        GameCoinCount = 3
        frm = OpenFloor(10)
        CollectCoins(frm)
        ' With every coin collected, the warp is walkable. Stepping onto it sets Floor to 59.
        WalkOnto(frm, Find(frm, 5)(0))
        Assert.Equal("Warp !! Try Top Floor.", frm.lblMessage.Text)
        Assert.Equal(59, Floor)
    End Sub

    <Fact>
    Sub ClearingTheTopFloorsCongratulatesAndMarksFloor59()
        GameCoinCount = 3
        ' Reset here because Clear59 is a shared global and another test may have left it set.
        Clear59 = False
        frm = OpenFloor(59)
        ClearFloor(frm)
        Assert.True(Clear59)
        ' frm is reassigned below, so this form must be freed now, since Dispose frees only the
        ' last one.
        frm.Dispose()

        frm = OpenFloor(60)
        ClearFloor(frm)
        Assert.Equal("Congratulation !!", frm.lblMessage.Text)
        Assert.Equal(DialogResult.OK, frm.DialogResult)
    End Sub
End Class
