' Stand-in for the RenleTro CabineTRACK AWC tag library: a part number and process code packed into an EPC.
Imports RenleTro.RFID.EPCglobal.TDS

Namespace RenleTro.CabineTRACK.AWC

    ''' <summary>The AWC view of a tag's EPC.</summary>
    Public Interface IAWCTag
        ''' <summary>The EPC as hex.</summary>
        ReadOnly Property EPCData As String
        ''' <summary>Replaces the EPC; part number and process code are then read from the new value.</summary>
        Sub SetEPCData(hex As String)
        ReadOnly Property IsNewTagData8 As Boolean
        Property PC_sProcessCode As Integer
        ReadOnly Property PartNumber As String
    End Interface

    ''' <summary>
    ''' EPC layout (bytes, big-endian within each word):
    ''' byte 0 header: high nibble &amp;HA marks an AWC tag, low nibble is the tag data format
    ''' (8 = "new tag data 8", the only format this class writes); byte 1 process code 0..255;
    ''' byte 2 on: the part number in ASCII, then zero bytes up to a whole number of words and at
    ''' least 6 words (96 bits, the usual Gen2 EPC size). 16 characters take 9 words.
    ''' </summary>
    Public Class AWCTag
        Inherits EPCEncoding
        Implements IAWCTag

        Private Const HEADER As Byte = &HA8

        ''' <summary>Encodes a part number (up to 16 letters or digits, upper-cased) and a process code (0..255).</summary>
        Public Sub New(partNumber As String, processCode As Integer)
            MyBase.New(Encode(partNumber, processCode))
        End Sub

        Private Sub New(hex As String)
            MyBase.New(hex)
        End Sub

        Private Shared Function Encode(partNumber As String, processCode As Integer) As String
            partNumber = partNumber.ToUpperInvariant()
            If partNumber.Length > 16 OrElse partNumber Like "*[!A-Z0-9]*" Then Throw New ArgumentException("Part number must be up to 16 letters or digits: " & partNumber)
            If processCode < 0 OrElse processCode > 255 Then Throw New ArgumentOutOfRangeException(NameOf(processCode))
            Dim bytes As New List(Of Byte) From {HEADER, CByte(processCode)}
            bytes.AddRange(Text.Encoding.ASCII.GetBytes(partNumber))
            Do While bytes.Count < 12 OrElse bytes.Count Mod 2 <> 0
                bytes.Add(0)
            Loop
            Return BitConverter.ToString(bytes.ToArray()).Replace("-", "")
        End Function

        ''' <summary>An AWCTag when the EPC starts with the AWC header nibble, otherwise a plain EPCEncoding.</summary>
        Public Shared Function Decode(hex As String) As EPCEncoding
            Dim epc As New EPCEncoding(hex)
            If epc.EPCWords.Length > 0 AndAlso epc.EPCWords(0) >> 12 = HEADER >> 4 Then Return New AWCTag(hex)
            Return epc
        End Function

        Public ReadOnly Property EPCData As String Implements IAWCTag.EPCData
            Get
                Return EPCHexString
            End Get
        End Property

        Public Sub SetEPCData(hex As String) Implements IAWCTag.SetEPCData
            SetWords(hex)
        End Sub

        Public ReadOnly Property IsNewTagData8 As Boolean Implements IAWCTag.IsNewTagData8
            Get
                Return mWords(0) >> 8 = HEADER
            End Get
        End Property

        ''' <summary>Byte 1 of the EPC; setting it rewrites that byte and leaves the rest of the EPC as it is.</summary>
        Public Property PC_sProcessCode As Integer Implements IAWCTag.PC_sProcessCode
            Get
                Return mWords(0) And &HFF
            End Get
            Set(value As Integer)
                mWords(0) = CUShort((mWords(0) And &HFF00) Or CByte(value))
            End Set
        End Property

        ''' <summary>The ASCII bytes after the process code, up to the first zero byte.</summary>
        Public ReadOnly Property PartNumber As String Implements IAWCTag.PartNumber
            Get
                Dim bytes = mWords.SelectMany(Function(w) {CByte(w >> 8), CByte(w And &HFF)}).Skip(2).TakeWhile(Function(b) b <> 0)
                Return Text.Encoding.ASCII.GetString(bytes.ToArray())
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return String.Format("{0} (process code {1})", PartNumber, PC_sProcessCode)
        End Function
    End Class

End Namespace
