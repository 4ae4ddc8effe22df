Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' The label printer's settings file (XML).
''' </summary>
Public Class ZebraConfig
    ''' <summary>How long the printer may take to answer a label's RFID check.</summary>
    Public AnswerTimeout_ms As Integer = 10000
    ''' <summary>How often the link is checked, and a lost printer tried again.</summary>
    Public WakeupInterval_ms As Integer = 2000

    ''' <summary>
    ''' Reads the file; a missing file gives the defaults, written to it when CreateIfMissing.
    ''' </summary>
    Public Shared Function Load(ByVal path As String, ByVal CreateIfMissing As Boolean) As ZebraConfig
        Dim serializer As New XmlSerializer(GetType(ZebraConfig))
        If File.Exists(path) Then
            Using reader As New StreamReader(path)
                Return CType(serializer.Deserialize(reader), ZebraConfig)
            End Using
        End If
        Dim config As New ZebraConfig()
        If CreateIfMissing Then
            Using writer As New StreamWriter(path)
                serializer.Serialize(writer, config)
            End Using
        End If
        Return config
    End Function
End Class
