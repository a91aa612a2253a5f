' Stand-in for MRG.Controls.UI.LoadingCircle (a spinner control no registry serves), written for
' this project: a control that draws a ring of spokes and turns it on a timer while Active.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace MRG.Controls.UI

    Public Class LoadingCircle
        Inherits Control

        ''' <summary>Ready-made sizes; Custom keeps the values set one by one.</summary>
        Public Enum StylePresets
            MacOSX
            Firefox
            IE7
            Custom
        End Enum

        Private WithEvents tmr As New Timer()
        Private head As Integer
        Private _color As Color = Color.DarkGray
        Private _outer As Integer = 10
        Private _inner As Integer = 8
        Private _spokes As Integer = 10
        Private _thickness As Integer = 4
        Private _preset As StylePresets = StylePresets.Custom

        Public Sub New()
            DoubleBuffered = True
            tmr.Interval = 80
        End Sub

        ''' <summary>True turns the spokes; False stops them.</summary>
        Public Property Active As Boolean
            Get
                Return tmr.Enabled
            End Get
            Set(value As Boolean)
                tmr.Enabled = value
                Invalidate()
            End Set
        End Property

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
                Invalidate()
            End Set
        End Property

        Public Property OuterCircleRadius As Integer
            Get
                Return _outer
            End Get
            Set(value As Integer)
                _outer = value
                Invalidate()
            End Set
        End Property

        Public Property InnerCircleRadius As Integer
            Get
                Return _inner
            End Get
            Set(value As Integer)
                _inner = value
                Invalidate()
            End Set
        End Property

        Public Property NumberSpoke As Integer
            Get
                Return _spokes
            End Get
            Set(value As Integer)
                _spokes = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        Public Property SpokeThickness As Integer
            Get
                Return _thickness
            End Get
            Set(value As Integer)
                _thickness = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        ''' <summary>Milliseconds between two steps of the turn.</summary>
        Public Property RotationSpeed As Integer
            Get
                Return tmr.Interval
            End Get
            Set(value As Integer)
                tmr.Interval = Math.Max(1, value)
            End Set
        End Property

        Public Property StylePreset As StylePresets
            Get
                Return _preset
            End Get
            Set(value As StylePresets)
                _preset = value
                Select Case value
                    Case StylePresets.MacOSX : SetSizes(13, 7, 12, 2)
                    Case StylePresets.Firefox : SetSizes(11, 6, 9, 4)
                    Case StylePresets.IE7 : SetSizes(9, 7, 24, 4)
                End Select
            End Set
        End Property

        Private Sub SetSizes(outer As Integer, inner As Integer, spokes As Integer, thickness As Integer)
            _outer = outer
            _inner = inner
            _spokes = spokes
            _thickness = thickness
            Invalidate()
        End Sub

        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            head = (head + 1) Mod _spokes
            Invalidate()
        End Sub

        ''' <summary>Draws the spokes around the centre; the head spoke is full colour and those behind it fade.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Dim cx As Single = ClientSize.Width / 2.0F
            Dim cy As Single = ClientSize.Height / 2.0F
            For i As Integer = 0 To _spokes - 1
                Dim behind As Integer = (head - i + _spokes) Mod _spokes
                Dim alpha As Integer = If(Active, 255 - behind * 200 \ _spokes, 80)
                Dim angle As Double = 2 * Math.PI * i / _spokes
                Using pen As New Pen(Color.FromArgb(alpha, _color), _thickness)
                    pen.StartCap = LineCap.Round
                    pen.EndCap = LineCap.Round
                    e.Graphics.DrawLine(pen,
                        cx + CSng(_inner * Math.Cos(angle)), cy + CSng(_inner * Math.Sin(angle)),
                        cx + CSng(_outer * Math.Cos(angle)), cy + CSng(_outer * Math.Sin(angle)))
                End Using
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then tmr.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
