''' <summary>
''' Names three outcome codes with fixed values: Success 0, Failed 1, NothingFound 2.
''' </summary>
Public Enum Result
    Success = 0
    Failed = 1
    NothingFound = 2
End Enum
