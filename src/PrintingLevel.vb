''' <summary>
''' The state of a print run.
''' </summary>
Friend Enum PrintingLevel
    Done
    ''' <summary>Running: the next label goes out after each confirmed tag.</summary>
    Misc
    ''' <summary>On hold until the run is resumed.</summary>
    Carton
    NoPrint
    BacklogPrint
    ''' <summary>The run has ended; any answer to its message closes it.</summary>
    PrintAndMoveToBacklog
    FullyPrinted = PrintAndMoveToBacklog
    Fault = PrintAndMoveToBacklog
End Enum
