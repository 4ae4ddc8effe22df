' Stand-in for the program's embedded-data reader. It DECODES NOTHING: ReadInt32 returns 0 for every offset; there is no decoder and no plain values are put in its place.
Namespace Singletons

    Public NotInheritable Class EmbeddedData
        ''' <summary>Always 0 (see the file comment).</summary>
        Public Shared Function ReadInt32(offset As Integer) As Integer
            Return 0
        End Function
    End Class

End Namespace
