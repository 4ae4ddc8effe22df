' Stand-in for the RenleTro EPCglobal tag data library: an EPC value held as the 16-bit words a Gen2 tag stores.
Namespace RenleTro.RFID.EPCglobal.TDS

    ''' <summary>An EPC value, kept as 16-bit words.</summary>
    Public Class EPCEncoding
        Protected mWords As UInt16()

        ''' <summary>Builds the EPC from hex text of whole words (4 hex digits each).</summary>
        Public Sub New(hex As String)
            SetWords(hex)
        End Sub

        Protected Sub SetWords(hex As String)
            If hex Is Nothing OrElse hex.Length Mod 4 <> 0 Then Throw New ArgumentException("EPC hex must be whole 16-bit words: " & hex)
            mWords = Enumerable.Range(0, hex.Length \ 4).Select(Function(i) Convert.ToUInt16(hex.Substring(i * 4, 4), 16)).ToArray()
        End Sub

        Public ReadOnly Property EPCWords As UInt16()
            Get
                Return mWords
            End Get
        End Property

        ''' <summary>The EPC as upper-case hex, 4 digits per word.</summary>
        Public ReadOnly Property EPCHexString As String
            Get
                Return String.Concat(mWords.Select(Function(w) w.ToString("X4")))
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return EPCHexString
        End Function
    End Class

End Namespace
