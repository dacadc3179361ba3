' Stand-in for the Guifreaks Navisuite navigation pane controls (NaviBar, NaviBand, NaviGroup),
' which no package registry serves. Only the members that frmMain's designer uses are here: the
' bar shows one band's client area at a time and a button for each band switches to it; a group
' shows its caption above its controls.

Namespace Guifreaks.Navisuite

    Public Enum NaviLayoutStyle
        Office2003Blue
        Office2007
        VS2005
    End Enum

    Public Class NaviBar
        Inherits Panel

        Private Const HeaderHeight As Integer = 26
        Private Const ButtonHeight As Integer = 30
        Private ReadOnly _buttons As New Dictionary(Of NaviBand, Button)
        Private _activeBand As NaviBand

        Public Sub New()
            BackColor = Color.FromArgb(227, 239, 255)
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property LargeImages As ImageList
        Public Property SmallImages As ImageList
        Public Property LayoutStyle As NaviLayoutStyle
        Public Property ShowMoreOptionsButton As Boolean
        Public Property VisibleLargeButtons As Integer = 5

        Public Property ActiveBand As NaviBand
            Get
                Return _activeBand
            End Get
            Set(value As NaviBand)
                _activeBand = value
                PerformLayout()
                Invalidate()
            End Set
        End Property

        ''' <summary>The button that activates the band, for callers that click it.</summary>
        Public Function BandButton(band As NaviBand) As Button
            Return _buttons(band)
        End Function

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim band = TryCast(e.Control, NaviBand)
            If band Is Nothing Then Return
            Dim btn As New Button With {.FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft,
                                        .TextImageRelation = TextImageRelation.ImageBeforeText, .BackColor = Color.FromArgb(196, 218, 250)}
            AddHandler btn.Click, Sub() ActiveBand = band
            _buttons(band) = btn
            Controls.Add(btn)
            If _activeBand Is Nothing Then _activeBand = band
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim bands = _buttons.Keys.ToList()
            Dim shown = Math.Min(bands.Count, Math.Max(VisibleLargeButtons, 0))
            Dim bottom = ClientSize.Height - shown * ButtonHeight
            For i = 0 To bands.Count - 1
                Dim band = bands(i)
                Dim btn = _buttons(band)
                btn.Text = "  " & band.Text
                If LargeImages IsNot Nothing AndAlso band.LargeImageIndex >= 0 AndAlso band.LargeImageIndex < LargeImages.Images.Count Then
                    btn.Image = LargeImages.Images(band.LargeImageIndex)
                End If
                btn.Visible = i < shown
                btn.SetBounds(0, bottom + i * ButtonHeight, ClientSize.Width, ButtonHeight)
                If band Is _activeBand Then band.SetBounds(0, HeaderHeight, ClientSize.Width, Math.Max(bottom - HeaderHeight, 0))
                band.Visible = band Is _activeBand
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim header As New Rectangle(0, 0, ClientSize.Width, HeaderHeight)
            Using brush As New Drawing2D.LinearGradientBrush(header, Color.FromArgb(89, 135, 214), Color.FromArgb(3, 56, 148), 90.0F)
                e.Graphics.FillRectangle(brush, header)
            End Using
            If _activeBand IsNot Nothing Then
                Using f As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(e.Graphics, _activeBand.Text, f, header, Color.White, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                End Using
            End If
        End Sub

    End Class

    Public Class NaviBand
        Inherits Panel

        Public Sub New()
            ClientArea = New NaviBandClientArea With {.Dock = DockStyle.Fill, .AutoScroll = True}
            Controls.Add(ClientArea)
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property ClientArea As NaviBandClientArea
        Public Property LargeImageIndex As Integer = -1
        Public Property SmallImageIndex As Integer = -1
        Public Property LayoutStyle As NaviLayoutStyle
    End Class

    Public Class NaviBandClientArea
        Inherits Panel

        Public Property LayoutStyle As NaviLayoutStyle
    End Class

    Public Class NaviGroup
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            BackColor = Color.White
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property Caption As String = ""
        Public Property ExpandedHeight As Integer
        Public Property HeaderContextMenuStrip As ContextMenuStrip

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim header As New Rectangle(0, 0, ClientSize.Width, Math.Max(Padding.Top - 2, 0))
            Using brush As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Math.Max(header.Width, 1), Math.Max(header.Height, 1)), Color.FromArgb(227, 239, 255), Color.FromArgb(175, 210, 255), 90.0F)
                e.Graphics.FillRectangle(brush, header)
            End Using
            Using f As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(e.Graphics, Caption, f, header, Color.FromArgb(21, 66, 139), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End Using
            e.Graphics.DrawRectangle(Pens.LightSteelBlue, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Sub
    End Class

End Namespace
