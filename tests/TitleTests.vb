''' <summary>
''' Runs the built executable briefly, then exercises the title, the how-to-play form, the floor
''' announcements and the ending. Form events and timers are fired through the Play module's Raise
''' helper. Where a form blocks in a modal loop, a WinForms timer acts from inside that loop: it
''' closes the form or answers each maze.
''' </summary>
Public Class TitleTests

    <Fact>
    Sub TheGameStartsAndKeepsRunning()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "maze.exe")
        ' The game runs under mono. It passes only if it is still running after five seconds, and
        ' it is killed in that case.
        Using game = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", exe) With {.UseShellExecute = False})
            Dim stopped = game.WaitForExit(5000)
            If Not stopped Then game.Kill()
            Assert.False(stopped)
        End Using
    End Sub

    <Fact>
    Sub TheTitleShowsTheCoinCountInFullWidthEachTimeItIsActivated()
        Using frm As New frmTitle()
            frm.Show()
            GameCoinCount = 7
            Raise(frm, "OnActivated", EventArgs.Empty)
            ' The count is written in full-width digits and letters, and it is refreshed on every
            ' activation.
            Assert.Equal("７ＣＯＩＮＳ", frm.lblTitle.Text)
            GameCoinCount = 10
            Raise(frm, "OnActivated", EventArgs.Empty)
            Assert.Equal("１０ＣＯＩＮＳ", frm.lblTitle.Text)
        End Using
    End Sub

    <Fact>
    Sub HowToPlayOpensFromTheTitle()
        Dim shown As String = Nothing
        ' The click may block while the instructions are shown, so the closer timer reads the
        ' label and closes the form from within the message loop.
        Using frm As New frmTitle(), closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        For Each f In Application.OpenForms.OfType(Of frmHowToPlay)().ToList()
                                            shown = f.lblHowToPlay.Text
                                            f.Close()
                                        Next
                                    End Sub
            frm.Show()
            closer.Start()
            frm.btnHowToPlay.PerformClick()
        End Using
        Assert.Contains("60", shown)
        Assert.Contains("コイン", shown)
        Assert.Contains("スペース", shown)
        Assert.Contains("60秒", shown)
        Assert.Contains("ワープ", shown)
    End Sub

    <Fact>
    Sub EachAnnouncementOpensTheNextFloorUntilAFloorIsLost()
        Dim floors As New List(Of Integer)
        Using frm As New frmMessage(), player As New Timer With {.Interval = 50}
            ' Each maze form that has no result yet records the current Floor. Floors below 3
            ' answer OK, and floor 3 answers Abort.
            AddHandler player.Tick, Sub()
                                        For Each floorForm In Application.OpenForms.OfType(Of frmMaze)().Where(Function(m) m.DialogResult = DialogResult.None).ToList()
                                            floors.Add(Floor)
                                            floorForm.DialogResult = If(Floor < 3, DialogResult.OK, DialogResult.Abort)
                                        Next
                                    End Sub
            Floor = 0
            ' Shortens the announcement delay so that each floor opens quickly.
            frm.Timer.Interval = 10
            player.Start()
            frm.ShowDialog()
        End Using
        ' Starting from 0, the first announced floor is 1; the Abort on floor 3 stops the chain.
        Assert.Equal(New Integer() {1, 2, 3}, floors)
    End Sub

    <Theory>
    <InlineData(3, 4)>
    <InlineData(10, 3)>
    Sub TheEndingClosesOnlyThroughExitWhichRaisesTheCoinCount(ByVal coins As Integer, ByVal raised As Integer)
        GameCoinCount = coins
        Clear59 = True
        Using frm As New frmEnding()
            frm.Show()
            frm.Close()
            ' Closing is refused until the exit button is used.
            Assert.True(frm.Visible)

            Raise(frm.TimerStart, "OnTick", EventArgs.Empty)
            Do Until frm.btnExit.Visible
                ' The background timer is ticked until the exit button appears.
                Raise(frm.TimerBack, "OnTick", EventArgs.Empty)
            Loop
            frm.btnExit.PerformClick()
            Assert.False(frm.Visible)
        End Using
        ' Worked example: 3 coins become 4, while 10 coins become 3.
        Assert.Equal(raised, GameCoinCount)
        Assert.False(Clear59)
    End Sub
End Class
