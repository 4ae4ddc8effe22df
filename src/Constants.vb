Namespace Global.CabineTRACK.Constants

    ''' <summary>
    ''' The process code of an item (the item list's fifth column), also carried in its tags.
    ''' </summary>
    Public Enum ProcessCodes
        Standard = 0
        LastWaxType = 1
        ReWrite = 2
        DoNotUse = 4
    End Enum

End Namespace
