''' <summary>
''' A bar filled in ProgressForeColor for the share of ProgressValue between ProgressMinValue and
''' ProgressMaxValue, over ProgressBackColor: from the left when horizontal, from the bottom when
''' vertical. A value outside the range fills nothing or all.
''' </summary>
Public Class Progress

    Public Enum tHVSelect
        Horizontal
        Vertical
    End Enum

    Private _ProgressValue As Long
    Private _ProgressMinValue As Long
    Private _ProgressMaxValue As Long = 100
    Private _ProgressForeColor As Color = Color.White
    Private _ProgressBackColor As Color = Color.Gray
    Private _ProgressHVSelect As tHVSelect = tHVSelect.Horizontal

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property ProgressValue As Long
        Get
            Return _ProgressValue
        End Get
        Set(ByVal value As Long)
            _ProgressValue = value
            Invalidate()
        End Set
    End Property

    Public Property ProgressMinValue As Long
        Get
            Return _ProgressMinValue
        End Get
        Set(ByVal value As Long)
            _ProgressMinValue = value
            Invalidate()
        End Set
    End Property

    Public Property ProgressMaxValue As Long
        Get
            Return _ProgressMaxValue
        End Get
        Set(ByVal value As Long)
            _ProgressMaxValue = value
            Invalidate()
        End Set
    End Property

    Public Property ProgressForeColor As Color
        Get
            Return _ProgressForeColor
        End Get
        Set(ByVal value As Color)
            _ProgressForeColor = value
            Invalidate()
        End Set
    End Property

    Public Property ProgressBackColor As Color
        Get
            Return _ProgressBackColor
        End Get
        Set(ByVal value As Color)
            _ProgressBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property ProgressHVSelect As tHVSelect
        Get
            Return _ProgressHVSelect
        End Get
        Set(ByVal value As tHVSelect)
            _ProgressHVSelect = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim Share As Double = 0
        If _ProgressMaxValue > _ProgressMinValue Then
            Share = Math.Min(Math.Max((_ProgressValue - _ProgressMinValue) / (_ProgressMaxValue - _ProgressMinValue), 0), 1)
        End If
        Using Back As New SolidBrush(_ProgressBackColor)
            e.Graphics.FillRectangle(Back, ClientRectangle)
        End Using
        Using Fore As New SolidBrush(_ProgressForeColor)
            If _ProgressHVSelect = tHVSelect.Vertical Then
                Dim Filled As Integer = CInt(Math.Round(Height * Share))
                e.Graphics.FillRectangle(Fore, 0, Height - Filled, Width, Filled)
            Else
                e.Graphics.FillRectangle(Fore, 0, 0, CInt(Math.Round(Width * Share)), Height)
            End If
        End Using
    End Sub

End Class
