''' <summary>
''' One row of the item list.
''' </summary>
Friend Class ItemRecord
    Public ItemNumber As String
    Public Description As String
    Public Dimensions As String
    Public OLFPartNumber As String
    Public ProcessCode As Integer
End Class
