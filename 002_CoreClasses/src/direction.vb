''' <summary>
''' Eight directions listed clockwise starting at up, with underlying values 0 through 7.
''' </summary>
Public Enum direction
    up
    upRight
    right
    downRight
    down
    downLeft
    left
    upLeft
End Enum
