' Stand-in for DevExpress.Utils and DevExpress.LookAndFeel: appearance, format and skin settings of the DevExpress WinForms controls.
Namespace DevExpress.Utils

    ''' <summary>Side of a group box where its caption sits.</summary>
    Public Enum Locations
        [Default]
        Top
        Bottom
        Left
        Right
    End Enum

    ''' <summary>Kind of value a format string formats.</summary>
    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    ''' <summary>Look of a control. Each value goes straight to the owning control, whatever the Use* options say.</summary>
    Public Class AppearanceObject
        Private ReadOnly _owner As Control
        Private _fontStyleDelta As FontStyle

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions

        Public Property Font As Font
            Get
                Return _owner.Font
            End Get
            Set(value As Font)
                _owner.Font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _owner.ForeColor
            End Get
            Set(value As Color)
                _owner.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _owner.BackColor
            End Get
            Set(value As Color)
                _owner.BackColor = value
            End Set
        End Property

        ''' <summary>Styles (e.g. Italic) added to the control's current font.</summary>
        Public Property FontStyleDelta As FontStyle
            Get
                Return _fontStyleDelta
            End Get
            Set(value As FontStyle)
                _fontStyleDelta = value
                _owner.Font = New Font(_owner.Font, _owner.Font.Style Or value)
            End Set
        End Property
    End Class

    ''' <summary>Which appearance values are meant to be used; kept for the designer code only.</summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseFontStyleDelta As Boolean
    End Class

    ''' <summary>Format of an editor's value. A date editor's display format becomes its picker's custom format.</summary>
    Public Class FormatInfo
        Friend Picker As DateTimePicker
        Private _formatString As String

        Public Property FormatType As FormatType

        Public Property FormatString As String
            Get
                Return _formatString
            End Get
            Set(value As String)
                _formatString = value
                If Picker IsNot Nothing Then Picker.Format = DateTimePickerFormat.Custom : Picker.CustomFormat = value
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        Style3D
        Skin
    End Enum

    ''' <summary>Skin choice; kept only, as plain WinForms controls have no skins.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property Style As LookAndFeelStyle
    End Class

End Namespace
