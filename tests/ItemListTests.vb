''' <summary>
''' Loads an item list holding an overlong row, a good row, two malformed rows and a repeated row.
''' It then checks, through the print tab's item field, which rows were kept: a kept row shows
''' "description (dimensions)" and enables Print, while a row with a non-numeric last field or too
''' few fields reads as unknown.
''' </summary>
Public Class ItemListTests

    <Fact>
    Public Sub LoadKeepsGoodRowsSkipsMalformedAndKeepsFirstOfARepeat()
        ' Dimensions a little over 200 characters long do not stop the load.
        Dim items As String = "P1000004,Long panel," & New String("x"c, 210) & ",OLF-4,0" & vbLf &
                              "P1000001,Door,600x400,OLF-1,0" & vbLf &
                              "P1000002,Broken row,600x400,OLF-2,x" & vbLf &
                              "P1000003,Short row" & vbLf &
                              "P1000001,Second door,600x400,OLF-9,0" & vbLf
        Using station As New Station(items)
            Dim form As frmMain = station.Form
            form.txtPrintItemNumber.Text = "P1000001"
            ' P1000001 shows Door rather than Second door, so the first row of a repeated number
            ' wins.
            Assert.Equal("Door (600x400)", form.lblPrintItemDescription.Text)
            Assert.True(form.btnPrintStart.Enabled)
            For Each skipped As String In {"P1000002", "P1000003"}
                form.txtPrintItemNumber.Text = skipped
                Assert.Equal("", form.lblPrintItemDescription.Text)
                Assert.False(form.btnPrintStart.Enabled)
            Next
        End Using
    End Sub

End Class
