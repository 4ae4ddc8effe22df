' Stand-in for the RenleTro extension methods: a lookup on a list of read tags.
Imports System.Runtime.CompilerServices
Imports RenleTro.RFID.ThingMagic.C1G2

Namespace RenleTro

    Public Module Extensions
        ''' <summary>The first tag seen on that antenna port, Nothing if none.</summary>
        <Extension>
        Public Function GetTagByAntennaPort(tags As List(Of RFIDTag), port As Integer) As RFIDTag
            Return tags.FirstOrDefault(Function(t) t.AntennaId = port)
        End Function
    End Module

End Namespace
