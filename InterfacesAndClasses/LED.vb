Imports System.Drawing.Drawing2D

''' <summary>
''' A round LED at the left with its text beside it. While LEDValue is on the LED shows LEDColor,
''' while off a dark shade of it.
''' </summary>
Public Class LED

    Private _LEDValue As Boolean
    Private _LEDColor As Color = Color.Lime
    Private _LEDText As String = ""
    Private _LEDFont As Font
    Private _Tooltip As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property LEDValue As Boolean
        Get
            Return _LEDValue
        End Get
        Set(ByVal value As Boolean)
            _LEDValue = value
            Invalidate()
        End Set
    End Property

    Public Property LEDColor As Color
        Get
            Return _LEDColor
        End Get
        Set(ByVal value As Color)
            _LEDColor = value
            Invalidate()
        End Set
    End Property

    Public Property LEDText As String
        Get
            Return _LEDText
        End Get
        Set(ByVal value As String)
            _LEDText = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The font of LEDText; while it is not set, the control's Font.
    ''' </summary>
    Public Property LEDFont As Font
        Get
            Return _LEDFont
        End Get
        Set(ByVal value As Font)
            _LEDFont = value
            Invalidate()
        End Set
    End Property

    Public Property Tooltip As String
        Get
            Return _Tooltip
        End Get
        Set(ByVal value As String)
            _Tooltip = value
            LEDToolTip.SetToolTip(Me, value)
        End Set
    End Property

    ''' <summary>
    ''' The LED fills the control's height (up to its width) at the left edge; the text follows it,
    ''' centred in height.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim Diameter As Integer = Math.Max(Math.Min(Height, Width) - 3, 1)
        Dim Bulb As New Rectangle(1, (Height - Diameter) \ 2, Diameter, Diameter)
        Dim Lamp As Color = If(_LEDValue, _LEDColor, Color.FromArgb(_LEDColor.R \ 3, _LEDColor.G \ 3, _LEDColor.B \ 3))
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Using Fill As New SolidBrush(Lamp)
            e.Graphics.FillEllipse(Fill, Bulb)
        End Using
        Using Border As New Pen(Color.DimGray)
            e.Graphics.DrawEllipse(Border, Bulb)
        End Using
        If Not String.IsNullOrEmpty(_LEDText) Then
            Dim TextArea As New RectangleF(Bulb.Right + 2, 0, Math.Max(Width - Bulb.Right - 2, 0), Height)
            Using Format As New StringFormat()
                Format.LineAlignment = StringAlignment.Center
                Format.Trimming = StringTrimming.None
                Format.FormatFlags = StringFormatFlags.NoWrap
                Using TextBrush As New SolidBrush(ForeColor)
                    e.Graphics.DrawString(_LEDText, If(_LEDFont, Font), TextBrush, TextArea, Format)
                End Using
            End Using
        End If
    End Sub

End Class
