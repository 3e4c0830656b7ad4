Imports System.Reflection

''' <summary>
''' Drives the forms as a player and the clock would: the protected On… methods raise the events
''' that the forms handle, and the private fields are read the way the forms keep them.
''' </summary>
Module Play
    Public Const Wall As Integer = 6
    Private ReadOnly StepKeys() As Keys = {Keys.Up, Keys.Down, Keys.Left, Keys.Right}
    Private ReadOnly StepX() As Integer = {0, 0, -1, 1}
    Private ReadOnly StepY() As Integer = {-1, 1, 0, 0}

    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Function OpenFloor(ByVal floorNo As Integer) As frmMaze
        Floor = floorNo
        Dim frm As New frmMaze()
        frm.Show()
        Return frm
    End Function

    ''' <summary>One key press followed by one step of the player's timer.</summary>
    Sub Press(ByVal frm As frmMaze, ByVal key As Keys)
        Raise(frm, "OnKeyDown", New KeyEventArgs(key))
        Raise(frm.TimerMySelf, "OnTick", EventArgs.Empty)
    End Sub

    Function Find(ByVal frm As frmMaze, ByVal value As Integer) As List(Of Point)
        Dim cells = CType(Field(frm, "Cells"), Integer(,))
        Dim found As New List(Of Point)
        For x As Integer = 0 To cells.GetUpperBound(0)
            For y As Integer = 0 To cells.GetUpperBound(1)
                If cells(x, y) = value Then found.Add(New Point(x, y))
            Next
        Next
        Return found
    End Function

    ''' <summary>Cells reached from the player's cell through anything but wall, with the step that first reached each.</summary>
    Function Reach(ByVal frm As frmMaze) As Dictionary(Of Point, Integer)
        Dim cells = CType(Field(frm, "Cells"), Integer(,))
        Dim start = CType(Field(frm, "MyPoint"), Point)
        Dim reached As New Dictionary(Of Point, Integer) From {{start, -1}}
        Dim queue As New Queue(Of Point)({start})
        Do While queue.Count > 0
            Dim p = queue.Dequeue()
            For i As Integer = 0 To 3
                Dim n As New Point(p.X + StepX(i), p.Y + StepY(i))
                If n.X <= cells.GetUpperBound(0) AndAlso n.Y <= cells.GetUpperBound(1) AndAlso
                   cells(n.X, n.Y) <> Wall AndAlso Not reached.ContainsKey(n) Then
                    reached(n) = i
                    queue.Enqueue(n)
                End If
            Next
        Loop
        Return reached
    End Function

    ''' <summary>The cells of the shortest way from the player's cell to target.</summary>
    Function PathTo(ByVal frm As frmMaze, ByVal target As Point) As List(Of Point)
        Dim reached = Reach(frm)
        Dim path As New List(Of Point)
        Dim p = target
        Do Until reached(p) = -1
            path.Insert(0, p)
            p = New Point(p.X - StepX(reached(p)), p.Y - StepY(reached(p)))
        Loop
        Return path
    End Function

    ''' <summary>Presses the arrow key toward a neighbouring cell.</summary>
    Sub StepTo(ByVal frm As frmMaze, ByVal cell As Point)
        Dim here = CType(Field(frm, "MyPoint"), Point)
        For i As Integer = 0 To 3
            If here.X + StepX(i) = cell.X AndAlso here.Y + StepY(i) = cell.Y Then Press(frm, StepKeys(i))
        Next
    End Sub

    Sub WalkOnto(ByVal frm As frmMaze, ByVal target As Point)
        For Each cell In PathTo(frm, target)
            StepTo(frm, cell)
        Next
    End Sub

    Sub CollectCoins(ByVal frm As frmMaze)
        Do While Find(frm, 9).Count > 0
            WalkOnto(frm, Find(frm, 9)(0))
        Loop
    End Sub

    ''' <summary>Collects every coin, walks onto the exit and lets the message time out.</summary>
    Sub ClearFloor(ByVal frm As frmMaze)
        CollectCoins(frm)
        WalkOnto(frm, Find(frm, 10)(0))
        Raise(frm.TimerMessage, "OnTick", EventArgs.Empty)
    End Sub
End Module
