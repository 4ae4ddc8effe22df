' Stand-in for the DevExpress wait panel: a panel showing a caption, a description and a running marquee bar.
Imports DevExpress.Utils

Namespace DevExpress.XtraWaitForm

    ''' <summary>"Loading" panel: Caption and Description on two lines above a marquee bar.</summary>
    Public Class ProgressPanel
        Inherits Panel
        Private ReadOnly _label As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
        Private _caption As String = "Please Wait"
        Private _description As String = "Loading ..."

        Public Sub New()
            ' The bar is added last so it docks first, at the bottom; the label fills the rest.
            Controls.Add(_label)
            Controls.Add(New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 8, .Style = ProgressBarStyle.Marquee})
            ShowText()
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject(Me)

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                ShowText()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value
                ShowText()
            End Set
        End Property

        Private Sub ShowText()
            _label.Text = _caption & vbCrLf & _description
        End Sub
    End Class

End Namespace
