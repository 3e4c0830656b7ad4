''' <summary>
''' Form opened by the title screen's How To Play button; its lblHowToPlay label holds the
''' instructions.
''' </summary>
Public Class frmHowToPlay

End Class
