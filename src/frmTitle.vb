''' <summary>
''' Title screen: each activation redraws the coin count in full-width characters, start resets
''' Floor to 0 and hides itself while the floor loop runs modally, and the help button opens
''' instructions modally.
''' </summary>
Public Class frmTitle

    Private Sub frmTitle_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        lblTitle.Text = StrConv(GameCoinCount & "COINS", VbStrConv.Wide)

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim frm As New frmMessage()
        Floor = 0

        Me.Hide()
        frm.ShowDialog()
        frm.Dispose()
        Me.Show()
    End Sub

    Private Sub btnHowToPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHowToPlay.Click
        Dim frm As New frmHowToPlay()
        frm.ShowDialog()


    End Sub
End Class
