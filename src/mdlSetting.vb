''' <summary>
''' Game state shared by the forms: floor reached, coin count and a flag.
''' </summary>
Module mdlSetting
    Public Floor As Integer
    Public GameCoinCount As Integer = 3
    Public Clear59 As Boolean = False

End Module
