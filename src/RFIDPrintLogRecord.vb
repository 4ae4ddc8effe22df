''' <summary>
''' One entry of the printer's RFID log, as the printer answers after a label's tag: the EPC it
''' was told to write and whether it read the tag back ("True") or found it void ("False").
''' </summary>
Friend Class RFIDPrintLogRecord
    Public EPC As String
    Public RFIDStatus As String

    ''' <summary>
    ''' Reads the entry from the printer's answer; Nothing when the answer holds none.
    ''' </summary>
    Public Shared Function Fetch(ByVal answer As String) As RFIDPrintLogRecord
        Dim fields() As String = answer.Trim().Split(","c)
        If fields.Length <> 2 Then Return Nothing
        Return New RFIDPrintLogRecord With {.EPC = fields(0), .RFIDStatus = fields(1)}
    End Function

    Public Overrides Function ToString() As String
        Return String.Format("EPC [{0}] status [{1}]", EPC, RFIDStatus)
    End Function
End Class
