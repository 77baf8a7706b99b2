' Three visit states, valued 0, 1 and 2 in order.
Namespace Enums
    Public Enum ItemState
        NotVisited
        Visited
        Completed
    End Enum
End Namespace
