''' <summary>
''' The seven default point symbols the Options dialog draws, in the order it draws them.
''' </summary>
Public Enum PointStyles
    dSquare = 0
    dCircle
    dDiamond
    dTriangleUp
    dTriangleDown
    dTriangleRight
    dTriangleLeft
End Enum
