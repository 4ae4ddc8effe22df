' Stand-in for the RenleTro ThingMagic reader library types: Gen2 tag record, reader settings enums, select filter and reader information.
Imports RenleTro.CabineTRACK.AWC
Imports RenleTro.RFID.EPCglobal.TDS

Namespace RenleTro.RFID.ThingMagic

    ''' <summary>Antenna ports; the value is the port number.</summary>
    Public Enum Antennas
        IANT_1 = 1
        IANT_2 = 2
        IANT_3 = 3
        IANT_4 = 4
    End Enum

    ''' <summary>Ports a tag operation uses: one port number, or all ports.</summary>
    Public Enum AntennaSelection
        IANT_1 = 1
        IANT_2 = 2
        IANT_3 = 3
        IANT_4 = 4
        IANT_ALL = &HFF
    End Enum

    Public Enum SelectContents
        EpcExtended
    End Enum

    Public Enum MetaDataFlags
        NONE = 0
    End Enum

    Public Enum RegionCodes
        NA = 1
        EU = 2
        OPEN = &HFF
    End Enum

    Public Enum SR_PowerMode
        FULL
        MINSAVE
        MEDSAVE
        MAXSAVE
    End Enum

    Public Enum ReaderConfigCode
        UNIQUE_BY_ANTENNA
        TRANSMIT_POWER_SAVE
    End Enum

    Public Enum ProtocolValue
        GEN_2_t = 5
    End Enum

    ''' <summary>Selects tags by the bytes of their EPC.</summary>
    Public Class SelectFilter
        Private mEnabled, mInvert As Boolean
        Private mByteOffset As Integer
        Private mData As Byte()

        ''' <summary>
        ''' Matches tags whose EPC holds all of data from bitAddress on. bitAddress counts in the EPC
        ''' bank, where the EPC starts at &amp;H20 after the CRC and PC words; the stand-in keeps no
        ''' CRC/PC, so lower addresses mean the EPC start. The whole data array is compared (length is
        ''' accepted for the call shape). A disabled filter selects every tag; invert selects the others.
        ''' </summary>
        Public Shared Function CreateEpcMatchFilter(contents As SelectContents, enabled As Boolean, invert As Boolean, bitAddress As Integer, length As Short, data As Byte()) As SelectFilter
            Return New SelectFilter With {.mEnabled = enabled, .mInvert = invert, .mByteOffset = Math.Max(bitAddress - &H20, 0) \ 8, .mData = data}
        End Function

        Friend Function Matches(epc As Byte()) As Boolean
            Return Not mEnabled OrElse (epc.Skip(mByteOffset).Take(mData.Length).SequenceEqual(mData) Xor mInvert)
        End Function
    End Class

    ''' <summary>What the reader reports about itself and its link.</summary>
    Public Class ReaderInformation
        Public ReadOnly Port As String
        Public ReadOnly BaudRate As Integer
        Public ReadOnly Region As RegionCodes
        Public ReadOnly Hardware As String

        Friend Sub New(port As String, baudRate As Integer, region As RegionCodes)
            Me.Port = port
            Me.BaudRate = baudRate
            Me.Region = region
            Hardware = "M5e stand-in, tag file " & Path.GetFullPath(port)
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format("{0} at {1} baud, region {2}", Hardware, BaudRate, Region)
        End Function
    End Class

End Namespace

Namespace RenleTro.RFID.ThingMagic.C1G2

    Public Enum Session
        S0
        S1
        S2
        S3
    End Enum

    Public Enum Target
        A
        B
        AB
        BA
    End Enum

    Public Enum MemoryBank
        Reserved = 0
        EPC = 1
        TID = 2
        User = 3
    End Enum

    ''' <summary>One tag as read: its TID, EPC and the antenna port that saw it.</summary>
    Public Class RFIDTag
        Public ReadOnly Property TID As String
        ''' <summary>The EPC as upper-case hex.</summary>
        Public ReadOnly Property TagData As String
        Public ReadOnly Property AntennaId As Byte

        Public Sub New(tid As String, epcHex As String, antennaId As Byte)
            Me.TID = tid
            TagData = epcHex.ToUpperInvariant()
            Me.AntennaId = antennaId
        End Sub

        ''' <summary>A fresh decode on each call: an AWCTag for AWC tags, else a plain EPCEncoding.</summary>
        Public ReadOnly Property EPCData As EPCEncoding
            Get
                Return AWCTag.Decode(TagData)
            End Get
        End Property

        Public ReadOnly Property EPCBytes As Byte()
            Get
                Return Enumerable.Range(0, TagData.Length \ 2).Select(Function(i) Convert.ToByte(TagData.Substring(i * 2, 2), 16)).ToArray()
            End Get
        End Property

        ''' <summary>The EPC bits packed into bytes, most significant first (same as EPCBytes).</summary>
        Public ReadOnly Property EPCBits As Byte()
            Get
                Return EPCBytes
            End Get
        End Property

        Public ReadOnly Property EPCWords As UInt16()
            Get
                Return EPCData.EPCWords
            End Get
        End Property

        Public ReadOnly Property EPCHexString As String
            Get
                Return TagData
            End Get
        End Property

        ''' <summary>Identifies the physical tag and its EPC, so the same tag read again gives the same text.</summary>
        Public Overrides Function ToString() As String
            Return String.Format("TID {0} EPC {1}", TID, TagData)
        End Function
    End Class

End Namespace
