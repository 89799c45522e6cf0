Imports System.Drawing.Drawing2D

''' <summary>
''' The background of a module panel: a rounded frame filled with a gradient, docked behind the
''' module's controls. HouseBase panels take the HouseBase colour (DefaultBlueColor), others the
''' control's BackColor.
''' Paneltype named the panel's background picture; those pictures are not in the tree, so every
''' type draws the same frame.
''' </summary>
Public Class ModulBackground

    Public Enum EPaneltype
        Normal
        NormalPanel
        Big
        Frame
        Farbverlauf_System
        Groesse_801_x_150
        GroupType
        HalfHory1
        Heizung
        HouseBase
        Houses
        [Interface]
        Messages
        StoreM
        SubModul
        Switch4D
        Zentraleinheit
        plab
    End Enum

    Private _HouseBase As Boolean
    Private _Paneltype As EPaneltype = EPaneltype.Normal

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property HouseBase As Boolean
        Get
            Return _HouseBase
        End Get
        Set(ByVal value As Boolean)
            _HouseBase = value
            Invalidate()
        End Set
    End Property

    Public Property Paneltype As EPaneltype
        Get
            Return _Paneltype
        End Get
        Set(ByVal value As EPaneltype)
            _Paneltype = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Width < 8 OrElse Height < 8 Then Return
        Dim Tone As Color = If(_HouseBase, HouseBaseData.GlobalParameters.DefaultBlueColor, BackColor)
        Dim Area As New Rectangle(1, 1, Width - 3, Height - 3)
        Using Outline As New GraphicsPath()
            Dim Corner As Integer = 12
            Outline.AddArc(Area.Left, Area.Top, Corner, Corner, 180, 90)
            Outline.AddArc(Area.Right - Corner, Area.Top, Corner, Corner, 270, 90)
            Outline.AddArc(Area.Right - Corner, Area.Bottom - Corner, Corner, Corner, 0, 90)
            Outline.AddArc(Area.Left, Area.Bottom - Corner, Corner, Corner, 90, 90)
            Outline.CloseAllFigures()
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using Fill As New LinearGradientBrush(Area, ControlPaint.LightLight(Tone), ControlPaint.Light(Tone), LinearGradientMode.Vertical)
                e.Graphics.FillPath(Fill, Outline)
            End Using
            Using Border As New Pen(ControlPaint.Dark(Tone))
                e.Graphics.DrawPath(Border, Outline)
            End Using
        End Using
    End Sub

End Class
