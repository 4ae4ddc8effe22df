' Stand-in for the DevExpress WinForms editors: plain WinForms controls carrying the members this program sets.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>A button inside an editor (e.g. the drop-down arrow); the WinForms controls draw their own.</summary>
    Public Class EditorButton
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>How an editor grows with its content; kept only.</summary>
    Public Enum AutoSizeMode
        [Default]
        Vertical
    End Enum

    ''' <summary>The Properties object of an editor; settings that have a WinForms counterpart act on the owning control.</summary>
    Public Class EditorProperties
        Implements ISupportInitialize
        Private ReadOnly _owner As Control
        Private _popupFormMinSize As Size

        Public Sub New(owner As Control)
            _owner = owner
            Appearance = New AppearanceObject(owner)
            DisplayFormat.Picker = TryCast(owner, DateTimePicker)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        ' Kept only: the WinForms controls size, mask and show empty values their own way.
        Public Property AutoHeight As Boolean = True
        Public Property NullText As String
        Public Property EditMask As String

        ''' <summary>Longest text the user may type (TextBox or ComboBox owner).</summary>
        Public Property MaxLength As Integer
            Get
                Return If(TypeOf _owner Is ComboBox, DirectCast(_owner, ComboBox).MaxLength, DirectCast(_owner, TextBoxBase).MaxLength)
            End Get
            Set(value As Integer)
                If TypeOf _owner Is ComboBox Then DirectCast(_owner, ComboBox).MaxLength = value Else DirectCast(_owner, TextBoxBase).MaxLength = value
            End Set
        End Property

        ''' <summary>Least size of a ComboBox's drop-down list; its width widens the list.</summary>
        Public Property PopupFormMinSize As Size
            Get
                Return _popupFormMinSize
            End Get
            Set(value As Size)
                _popupFormMinSize = value
                If value.Width > 0 Then DirectCast(_owner, ComboBox).DropDownWidth = value.Width
            End Set
        End Property

        ''' <summary>Top value of a progress bar owner.</summary>
        Public Property Maximum As Integer
            Get
                Return DirectCast(_owner, ProgressBar).Maximum
            End Get
            Set(value As Integer)
                DirectCast(_owner, ProgressBar).Maximum = value
            End Set
        End Property

        Private Sub Init() Implements ISupportInitialize.BeginInit, ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Button; an image goes before the text.</summary>
    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        Public ReadOnly Property ImageOptions As New ButtonImageOptions(Me)
    End Class

    Public Class ButtonImageOptions
        Private ReadOnly _owner As ButtonBase

        Public Sub New(owner As ButtonBase)
            _owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(value As Image)
                _owner.Image = value
                _owner.TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property
    End Class

    ''' <summary>Label sized to its text.</summary>
    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject(Me)

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    ''' <summary>Multi-line TextBox.</summary>
    Public Class MemoEdit
        Inherits TextBox
        Public ReadOnly Property Properties As New EditorProperties(Me)
        Public Property AutoSizeMode As AutoSizeMode

        Public Sub New()
            Multiline = True
        End Sub

        ''' <summary>The text.</summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property
    End Class

    ''' <summary>ComboBox that can also be typed in.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As New EditorProperties(Me)

        ''' <summary>The selected item, or the text when no item is selected; setting a listed item selects it.</summary>
        Public Property EditValue As Object
            Get
                Return If(SelectedItem, Text)
            End Get
            Set(value As Object)
                If value IsNot Nothing AndAlso Items.Contains(value) Then SelectedItem = value Else Text = Convert.ToString(value)
            End Set
        End Property
    End Class

    ''' <summary>Date picker; Properties.DisplayFormat.FormatString sets its shown format.</summary>
    Public Class DateEdit
        Inherits DateTimePicker
        Public ReadOnly Property Properties As New EditorProperties(Me)
    End Class

    ''' <summary>Panel with a thin frame, like the original's.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Private Sub Init() Implements ISupportInitialize.BeginInit, ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Framed panel. Its caption is not drawn: the program always sets ShowCaption = False.</summary>
    Public Class GroupControl
        Inherits PanelControl
        Public Property CaptionLocation As Locations
        Public Property ShowCaption As Boolean = True
    End Class

    ''' <summary>CheckBox that looks like a toggle button.</summary>
    Public Class CheckButton
        Inherits CheckBox

        Public Sub New()
            Appearance = Global.System.Windows.Forms.Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
        End Sub
    End Class

    ''' <summary>Panel that scrolls its content.</summary>
    Public Class XtraScrollableControl
        Inherits Panel
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            AutoScroll = True
        End Sub
    End Class

    Public Class VScrollBar
        Inherits Global.System.Windows.Forms.VScrollBar
        Implements ISupportInitialize

        Private Sub Init() Implements ISupportInitialize.BeginInit, ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>ProgressBar driven by Position and Properties.Maximum.</summary>
    Public Class ProgressBarControl
        Inherits ProgressBar
        Public ReadOnly Property Properties As New EditorProperties(Me)
        Public ReadOnly Property Appearance As New AppearanceObject(Me)

        ''' <summary>The bar's value, held within Minimum..Maximum.</summary>
        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(pos As Integer)
                Value = Math.Max(Minimum, Math.Min(Maximum, pos))
            End Set
        End Property
    End Class

End Namespace
