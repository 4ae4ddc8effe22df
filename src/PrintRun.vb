''' <summary>
''' One run of labels for an item.
''' </summary>
Friend Class PrintRun
    Public ReadOnly ItemNumber As String
    Public ReadOnly Description As String
    Public ReadOnly Dimensions As String
    Public ReadOnly OLFPartNumber As String
    Public ReadOnly PrintQuantity As Integer
    ''' <summary>Labels whose tag the printer confirmed.</summary>
    Public PrintedQty As Integer

    ''' <summary>
    ''' PrintedQty starts at its default of 0, so a run with a positive quantity begins incomplete.
    ''' </summary>
    Public Sub New(itemNumber As String, description As String, dimensions As String, olfPartNumber As String, printQuantity As Integer)
        Me.ItemNumber = itemNumber
        Me.Description = description
        Me.Dimensions = dimensions
        Me.OLFPartNumber = olfPartNumber
        Me.PrintQuantity = printQuantity
    End Sub

    Public ReadOnly Property IsComplete As Boolean
        Get
            ' With >=, a run of 5 is complete at 5 confirmed tags and stays so if more are
            ' counted; a quantity of 0 is complete at once.
            Return PrintedQty >= PrintQuantity
        End Get
    End Property
End Class
