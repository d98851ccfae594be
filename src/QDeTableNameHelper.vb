''' <summary>
''' Six assembly-internal integer codes, numbered consecutively from 0 through 5.
''' </summary>
Friend Enum QDeTableNameHelper
    WhereUsed = 0
    StrMemChildMembers = 1
    StrMemPrio = 2
    HashedEltDir = 3
    HashedEltXRef = 4
    HashedSelect = 5
End Enum
