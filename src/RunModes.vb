''' <summary>
''' What the station is doing; scans are taken only when operational.
''' </summary>
Friend Enum RunModes
    WaitingToDetermineShift
    operational
    LabelSetup
    ''' <summary>Label mode: the reader pairs the tags it sees.</summary>
    Pairing
    ReprintSetup
    Reprinting
    Clearing
End Enum
