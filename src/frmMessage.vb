''' <summary>
''' Runs the floor loop: each load plays a call sound, bumps the shared Floor, shows it and arms the
''' timer, whose single tick hides this form and runs one modal maze through ゲーム分岐.
''' </summary>
Public Class frmMessage

    Private Sub frmMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Computer.Audio.Play(Application.StartupPath & "\bgm\call.wav")
        Floor += 1
        lblFloor.Text = "Floor " & Floor
        Timer.Enabled = True


    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        Timer.Enabled = False
        ゲーム分岐()

    End Sub
    ''' <summary>
    ''' ゲームの進行を制御する
    ''' </summary>
    Public Sub ゲーム分岐()
        Dim f As New frmMaze()
        Me.Hide()
        f.ShowDialog()
        Me.Show()

        Select Case f.DialogResult
            Case DialogResult.OK
                ' Floor 60 is the last round, so a win there closes this form and shows the ending
                ' instead of looping.
                If Floor = 60 Then
                    Me.Close()

                    Dim frm As New frmEnding()
                    frm.ShowDialog()
                    frm.Dispose()

                    Exit Select
                End If

                ' Re-running the load handler advances Floor and re-arms the timer, so the next
                ' tick starts another maze.
                frmMessage_Load(Nothing, Nothing)

            Case Else
                Me.Close()
        End Select
        f.Dispose()

    End Sub
End Class
