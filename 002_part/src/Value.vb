''' <summary>
''' Holds the game's shared state: the move count, disk positions and sizes, per-peg contents and
''' the high-score table.
''' </summary>
Module value

    Public MN As Integer
    Public BarIndex, DiskLimit As Byte
    Public MyBrush As Brush
    Public Hold As Boolean
    Public Rank As Byte
    Public GameExit As Boolean = True
    Public UserName(7, 2) As String
    Public TopScore(7, 2) As Integer
    Public Disk_X(9), Disk_Y(9), Disk_Width(9) As Short
    Public HoldIndex As Byte = 10
    ''' <summary>
    ''' DiskOn(slot, peg) holds a disk index; DiskLimit + 1 marks an empty slot.
    ''' </summary>
    Public DiskOn(9, 2) As Byte
    Public DiskTop(2) As Short
    Public Path As String = Application.StartupPath & "\Score.baka"
    Public SLabel1(7), SLabel2(7), SLabel3(7) As Label

End Module
