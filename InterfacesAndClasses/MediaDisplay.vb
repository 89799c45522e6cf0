' Renders a media player's current state into a small rounded status bitmap in one of three
' layouts. Callers fill the public text, number and flag fields (or reset them with Clear) and
' then call GetPic. GetPic reads those fields, picks positions and fonts for the output type, and
' returns a new bitmap that the caller owns. Text too long for its slot goes through CutString,
' which keeps a scroll offset per layout in the ZCount arrays. Each GetPic call therefore shifts
' such text by one character, and repeated calls make it scroll. Apart from those offsets,
' rendering changes no instance state.
Imports System.Drawing.Drawing2D
Imports HouseBaseData

Public Class MediaDisplay
    ''' <summary>
    ''' Initial text colour. ColorBrush below is built from this value once, when the instance is
    ''' created, so later changes to DefaultColor do not reach the drawn text unless ColorBrush is
    ''' replaced as well.
    ''' </summary>
    Public DefaultColor As Color = HouseBaseData.GlobalParameters.DefaultBlueColor
    ''' <summary>
    ''' Fill of the rounded background. The separator colour on the next line draws the divider
    ''' lines and the progress frame.
    ''' </summary>
    Public ColorBG As Color = Color.FromArgb(255, 64, 64, 64)
    Public ColorSeperator As Color = Color.FromArgb(255, 102, 102, 102)
    Public ColorBrush As Brush = New SolidBrush(DefaultColor)
    Public MainIcon As e_MainIcon
    ''' <summary>
    ''' Placeholder shown until data arrives. Clear replaces these with empty strings, which GetPic
    ''' treats as "hide the line" for artist and album; the title is still drawn, just empty.
    ''' </summary>
    Public TxTitle As String = "- - -"
    Public TxArtist As String = "- - -"
    Public TxAlbum As String = "- - -"
    ''' <summary>
    ''' Track number. GetPic shows the number/total pair only while this is above zero, each padded
    ''' to three digits.
    ''' </summary>
    Public TxTarackAct As Integer = 0
    Public TxTarackTotal As Integer = 0
    ''' <summary>
    ''' Time strings are drawn exactly as given, without parsing. An empty TxTimeAct hides the time
    ''' line unless sleep text takes its place.
    ''' </summary>
    Public TxTimeAct As String = "00:00:00"
    Public TxTimeTotal As String = "00:00:00"
    ''' <summary>
    ''' Progress in percent for the bar in the Std and Old layouts. The bar fits its frame for
    ''' values from 0 to 100.
    ''' </summary>
    Public TxTimePrecent As Integer
    ''' <summary>
    ''' Station and free text take priority over artist and album in the second and third text
    ''' lines. Left as Nothing they count as empty, because VB compares Nothing equal to an empty
    ''' string.
    ''' </summary>
    Public TxStation As String
    Public TxText As String
    Public TxPosAct As Integer
    Public TxPosTotal As Integer
    ''' <summary>
    ''' When not empty, replaces the time line with a sleep label.
    ''' </summary>
    Public TxSpleep As String
    ''' <summary>
    ''' Optional picture drawn instead of the built-in source icon in the Std and PDA layouts.
    ''' </summary>
    Public ExtSourcePic As Bitmap
    Public SignPlay As Boolean
    Public SignPause As Boolean
    Public SignRandom As Boolean
    Public SignLoop As Boolean
    ''' <summary>
    ''' Warning, error and crash share one icon slot; GetPic decides which of them is shown.
    ''' </summary>
    Public SignError As Boolean
    Public SignWarn As Boolean
    Public SignCrash As Boolean
    ''' <summary>
    ''' Layout selector. Its numeric values also index the ZCount scroll arrays, which hold indexes
    ''' 0 to 10.
    ''' </summary>
    Public Enum e_OutputType
        Std = 1
        PDA = 2
        Old = 9
    End Enum

    ''' <summary>
    ''' Source icon for the left column. Off switches GetPic to the off view and skips all text and
    ''' status icons.
    ''' </summary>
    Public Enum e_MainIcon
        Off = 0
        File = 1
        Playlist = 2
        Radio = 3
        Source = 4
        Loading = 5
    End Enum

    ''' <summary>
    ''' Resets everything to the off state. MainIcon Off makes GetPic draw only the off picture, and
    ''' the empty strings and zero counts keep the optional lines hidden once a source is shown
    ''' again. Scroll counters are not reset.
    ''' </summary>
    Public Sub Clear()
        MainIcon = e_MainIcon.Off
        TxTitle = ""
        TxArtist = ""
        TxAlbum = ""
        TxTarackAct = 0
        TxTarackTotal = 0
        TxTimeAct = ""
        TxTimeTotal = ""
        TxTimePrecent = 0
        TxStation = ""
        TxText = ""
        TxPosAct = 0
        TxPosTotal = 0
        TxSpleep = ""
        ExtSourcePic = Nothing
        SignPlay = False
        SignPause = False
        SignRandom = False
        SignLoop = False
        SignError = False
        SignWarn = False
        SignCrash = False
    End Sub

    ''' <summary>
    ''' Draws the current state into a new bitmap sized for OutputType (Std 585x60, PDA 266x40, Old
    ''' 380x50) and returns it, and the caller must dispose it. OutputType must be one of the three
    ''' enum values, since bmp and the fonts are assigned only for those.
    ''' </summary>
    Public Function GetPic(ByVal OutputType As e_OutputType) As Bitmap
        Dim bmp As Bitmap
        Dim PicGr As Graphics
        Dim BoderSize As Integer
        Dim TitleFont, LineFont As Font
        ' Each layout sets bitmap size, corner size and two pixel-unit Courier New fonts. Pixel
        ' units keep text size independent of screen DPI, and the monospaced face lets the
        ' character limits passed to CutString correspond to fixed widths.
        If OutputType = e_OutputType.Std Then bmp = New Bitmap(585, 60)
        If OutputType = e_OutputType.Std Then BoderSize = 2
        If OutputType = e_OutputType.Std Then TitleFont = New Font("Courier New", 20, FontStyle.Regular, GraphicsUnit.Pixel)
        If OutputType = e_OutputType.Std Then LineFont = New Font("Courier New", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        If OutputType = e_OutputType.PDA Then bmp = New Bitmap(266, 40)
        If OutputType = e_OutputType.PDA Then BoderSize = 2
        If OutputType = e_OutputType.PDA Then TitleFont = New Font("Courier New", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        If OutputType = e_OutputType.PDA Then LineFont = New Font("Courier New", 8, FontStyle.Bold, GraphicsUnit.Pixel)
        If OutputType = e_OutputType.Old Then bmp = New Bitmap(380, 50)
        If OutputType = e_OutputType.Old Then BoderSize = 1
        If OutputType = e_OutputType.Old Then TitleFont = New Font("Courier New", 15, FontStyle.Bold, GraphicsUnit.Pixel)
        If OutputType = e_OutputType.Old Then LineFont = New Font("Courier New", 10, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim SeperatorPen As New Pen(ColorSeperator, 1)
        PicGr = Graphics.FromImage(bmp)
        ' Clearing to transparent leaves the area outside the rounded path see-through.
        PicGr.Clear(Color.Transparent)
        PicGr.SmoothingMode = SmoothingMode.AntiAlias
        PicGr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        ' Corner squares BoderSize wide. The arcs drawn in them round each corner with a radius of
        ' half BoderSize, e.g. 1 px for Std and PDA.
        Dim Rec0 As New Rectangle(0, 0, BoderSize, BoderSize)
        Dim Rec1 As New Rectangle(bmp.Width - BoderSize, 0, BoderSize, BoderSize)
        Dim Rec2 As New Rectangle(0, bmp.Height - BoderSize, BoderSize, BoderSize)
        Dim Rec3 As New Rectangle(bmp.Width - BoderSize, bmp.Height - BoderSize, BoderSize, BoderSize)
        Dim CurvedBorder As New GraphicsPath
        ' Arcs run clockwise from top-left (180°) through top-right and bottom-right to
        ' bottom-left. CloseAllFigures joins them with straight edges to form the background
        ' outline.
        CurvedBorder.AddArc(Rec0, 180, 90)
        CurvedBorder.AddArc(Rec1, 270, 90)
        CurvedBorder.AddArc(Rec3, 360, 90)
        CurvedBorder.AddArc(Rec2, 90, 90)
        CurvedBorder.CloseAllFigures()
        Using Back As New SolidBrush(ColorBG)
            PicGr.FillPath(Back, CurvedBorder)
        End Using
        ' Any source other than Off gets the full layout; the else branch draws only the off view.
        If CInt(MainIcon) <> 0 Then
            ' Std and PDA split a left icon column from the text area with a vertical line and
            ' underline the title row. Old has no icon column, so only a horizontal line is drawn.
            If OutputType = e_OutputType.Std Then PicGr.DrawLine(SeperatorPen, 60, 5, 60, bmp.Height - 5)
            If OutputType = e_OutputType.Std Then PicGr.DrawLine(SeperatorPen, 65, 25, bmp.Width - 5, 25)
            If OutputType = e_OutputType.PDA Then PicGr.DrawLine(SeperatorPen, 40, 3, 40, bmp.Height - 3)
            If OutputType = e_OutputType.PDA Then PicGr.DrawLine(SeperatorPen, 43, 16, bmp.Width - 5, 16)
            If OutputType = e_OutputType.Old Then PicGr.DrawLine(SeperatorPen, 5, 20, bmp.Width - 5, 20)
            ' Old draws no source icon at all. PDA scales icons into a 30-pixel box, while Std
            ' draws them at their own size.
            If ExtSourcePic Is Nothing Then
                Select Case MainIcon
                    Case e_MainIcon.File
                        If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_File, New PointF(10, 9))
                        If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_File, New RectangleF(5, 4, 30, 30))
                    Case e_MainIcon.Playlist
                        If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Playlist, New PointF(12, 8))
                        If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Playlist, New RectangleF(7, 4, 30, 30))
                    Case e_MainIcon.Radio
                        If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Radio, New PointF(12, 8))
                        If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Radio, New RectangleF(7, 4, 30, 30))
                    Case e_MainIcon.Source
                        If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Input, New PointF(10, 13))
                        If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Input, New RectangleF(5, 6, 30, 26))
                    Case e_MainIcon.Loading
                        If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Load, New PointF(10, 10))
                        If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Load, New RectangleF(5, 7, 30, 26))
                End Select
            Else
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(ExtSourcePic, New PointF(10, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(ExtSourcePic, New RectangleF(5, 4, 30, 30))
            End If
            ' The title limit is 32, 24 or 30 characters by layout. Longer titles scroll using the
            ' layout's own title counter.
            If OutputType = e_OutputType.Std Then PicGr.DrawString(CutString(TxTitle, ZCountTitle(OutputType), 32), TitleFont, ColorBrush, 65, 3)
            If OutputType = e_OutputType.PDA Then PicGr.DrawString(CutString(TxTitle, ZCountTitle(OutputType), 24), TitleFont, ColorBrush, 43, 2)
            If OutputType = e_OutputType.Old Then PicGr.DrawString(CutString(TxTitle, ZCountTitle(OutputType), 30), TitleFont, ColorBrush, 5, 3)
            Dim Icon As Bitmap
            ' Each status slot always shows an icon, lit or unlit, so the row keeps its layout.
            ' PDA has no room for loop and random, so those two are drawn only for Std and Old.
            If SignPlay = True Then
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Play
            Else
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Play_Off
            End If
            If OutputType = e_OutputType.Std Then PicGr.DrawImage(Icon, New PointF(495, 6))
            If OutputType = e_OutputType.PDA Then PicGr.DrawImage(Icon, New RectangleF(233, 3, 11, 11))
            If OutputType = e_OutputType.Old Then PicGr.DrawImage(Icon, New RectangleF(320, 4, 12, 12))
            If SignPause = True Then
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Pause
            Else
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Pause_Off
            End If
            If OutputType = e_OutputType.Std Then PicGr.DrawImage(Icon, New PointF(515, 6))
            If OutputType = e_OutputType.PDA Then PicGr.DrawImage(Icon, New RectangleF(247, 3, 11, 11))
            If OutputType = e_OutputType.Old Then PicGr.DrawImage(Icon, New RectangleF(334, 4, 12, 12))
            If SignLoop = True Then
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Loop
            Else
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Loop_Off
            End If
            If OutputType = e_OutputType.Std Then PicGr.DrawImage(Icon, New PointF(535, 6))
            If OutputType = e_OutputType.Old Then PicGr.DrawImage(Icon, New RectangleF(348, 4, 12, 12))
            If SignRandom = True Then
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Random
            Else
                Icon = My.Resources.MediaDisplay.DispPC_Sign_Random_Off
            End If
            If OutputType = e_OutputType.Std Then PicGr.DrawImage(Icon, New PointF(555, 6))
            If OutputType = e_OutputType.Old Then PicGr.DrawImage(Icon, New RectangleF(362, 4, 12, 12))
            ' This slot sits left of play. The assignments run in order, so a later flag overrides
            ' an earlier one: crash beats error, and error beats warning. With none set, the slot
            ' stays empty.
            If (SignWarn Or SignError Or SignCrash) = True Then
                If SignWarn = True Then Icon = My.Resources.MediaDisplay.DispPC_Sign_Error
                If SignError = True Then Icon = My.Resources.MediaDisplay.DispPC_Sign_Error_Red
                If SignCrash = True Then Icon = My.Resources.MediaDisplay.DispPC_Sign_Crash
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(Icon, New PointF(475, 6))
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(Icon, New RectangleF(220, 3, 11, 11))
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(Icon, New RectangleF(306, 4, 12, 12))
            End If
            ' Progress bar: an 80x6 frame with a fill inset by 2 px, whose width scales 0–100 to
            ' 0–76 px. For example, 33 percent gives CInt(25.08) = 25 px. Old uses a 50-wide frame
            ' with up to 46 px of fill, and PDA has no bar.
            If OutputType = e_OutputType.Std Then
                PicGr.DrawRectangle(SeperatorPen, 495, 30, 80, 6)
                PicGr.FillRectangle(ColorBrush, 497, 32, CInt(TxTimePrecent / 100 * 76), 2)
            End If
            If OutputType = e_OutputType.Old Then
                PicGr.DrawRectangle(SeperatorPen, 325, 25, 50, 6)
                PicGr.FillRectangle(ColorBrush, 327, 27, CInt(TxTimePrecent / 100 * 46), 2)
            End If
            ' Second line shows the station if set, otherwise the artist, otherwise nothing. Both
            ' use the ZCountArtist counter, and only one of them is drawn in a call.
            If TxStation <> "" Then
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Station, New PointF(65, 29))
                If OutputType = e_OutputType.Std Then PicGr.DrawString(CutString(TxStation, ZCountArtist(OutputType), 33), LineFont, ColorBrush, 79, 26)
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Station, New RectangleF(43, 19, 8, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawString(CutString(TxStation, ZCountArtist(OutputType), 28), LineFont, ColorBrush, 52, 19)
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Station, New RectangleF(5, 24, 10, 10))
                If OutputType = e_OutputType.Old Then PicGr.DrawString(CutString(TxStation, ZCountArtist(OutputType), 38), LineFont, ColorBrush, 16, 24)
            ElseIf TxArtist <> "" Then
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Interpret, New PointF(65, 29))
                If OutputType = e_OutputType.Std Then PicGr.DrawString(CutString(TxArtist, ZCountArtist(OutputType), 33), LineFont, ColorBrush, 79, 26)
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Interpret, New RectangleF(43, 19, 8, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawString(CutString(TxArtist, ZCountArtist(OutputType), 28), LineFont, ColorBrush, 52, 19)
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Interpret, New RectangleF(5, 24, 10, 10))
                If OutputType = e_OutputType.Old Then PicGr.DrawString(CutString(TxArtist, ZCountArtist(OutputType), 38), LineFont, ColorBrush, 16, 24)
            End If
            ' Third line shows free text if set, otherwise the album, using the album counter. The
            ' Old limit here is 37 characters rather than the 38 of the second line.
            If TxText <> "" Then
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Text, New PointF(65, 44))
                If OutputType = e_OutputType.Std Then PicGr.DrawString(CutString(TxText, ZCountAlbum(OutputType), 33), LineFont, ColorBrush, 79, 42)
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Text, New RectangleF(43, 29, 8, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawString(CutString(TxText, ZCountAlbum(OutputType), 28), LineFont, ColorBrush, 52, 29)
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Text, New RectangleF(5, 36, 10, 10))
                If OutputType = e_OutputType.Old Then PicGr.DrawString(CutString(TxText, ZCountAlbum(OutputType), 37), LineFont, ColorBrush, 16, 36)
            ElseIf TxAlbum <> "" Then
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Album, New PointF(65, 44))
                If OutputType = e_OutputType.Std Then PicGr.DrawString(CutString(TxAlbum, ZCountAlbum(OutputType), 33), LineFont, ColorBrush, 79, 42)
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Album, New RectangleF(43, 29, 8, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawString(CutString(TxAlbum, ZCountAlbum(OutputType), 28), LineFont, ColorBrush, 52, 29)
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Album, New RectangleF(5, 36, 10, 10))
                If OutputType = e_OutputType.Old Then PicGr.DrawString(CutString(TxAlbum, ZCountAlbum(OutputType), 37), LineFont, ColorBrush, 16, 36)
            End If
            ' Track position with three digits each, e.g. track 7 of 12 gives "007/012".
            If TxTarackAct > 0 Then
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Position, New PointF(400, 29))
                If OutputType = e_OutputType.Std Then PicGr.DrawString(TxTarackAct.ToString("000") & "/" & TxTarackTotal.ToString("000"), LineFont, ColorBrush, 414, 26)
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Position, New RectangleF(200, 19, 8, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawString(TxTarackAct.ToString("000") & "/" & TxTarackTotal.ToString("000"), LineFont, ColorBrush, 209, 19)
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Position, New RectangleF(260, 24, 10, 10))
                If OutputType = e_OutputType.Old Then PicGr.DrawString(TxTarackAct.ToString("000") & "/" & TxTarackTotal.ToString("000"), LineFont, ColorBrush, 271, 24)
            End If
            ' Sleep text takes the time slot when present. PDA uses a shorter "Sp:" label and
            ' shows only the current time, without the total.
            If TxSpleep <> "" Then
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Time, New PointF(400, 43))
                If OutputType = e_OutputType.Std Then PicGr.DrawString("Sleep: " & TxSpleep, LineFont, ColorBrush, 414, 42)
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Time, New RectangleF(200, 29, 8, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawString("Sp: " & TxSpleep, LineFont, ColorBrush, 209, 29)
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Time, New RectangleF(260, 36, 10, 10))
                If OutputType = e_OutputType.Old Then PicGr.DrawString("Sleep: " & TxSpleep, LineFont, ColorBrush, 271, 36)
            ElseIf TxTimeAct <> "" Then
                If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Time, New PointF(400, 43))
                If OutputType = e_OutputType.Std Then PicGr.DrawString(TxTimeAct & "/" & TxTimeTotal, LineFont, ColorBrush, 414, 42)
                If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Time, New RectangleF(200, 29, 8, 8))
                If OutputType = e_OutputType.PDA Then PicGr.DrawString(TxTimeAct, LineFont, ColorBrush, 209, 29)
                If OutputType = e_OutputType.Old Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Icon_Time, New RectangleF(260, 36, 10, 10))
                If OutputType = e_OutputType.Old Then PicGr.DrawString(TxTimeAct & "/" & TxTimeTotal, LineFont, ColorBrush, 271, 36)
            End If
        Else
            ' Off view: Std and PDA show the off icon, and Old writes a large OFF in the text
            ' colour.
            If OutputType = e_OutputType.Std Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Off, New PointF(10, 7))
            If OutputType = e_OutputType.PDA Then PicGr.DrawImage(My.Resources.MediaDisplay.DispPC_Src_Off, New RectangleF(8, 4, 25, 30))
            If OutputType = e_OutputType.Old Then
                Using OffFont As New Font("Courier New", 40, FontStyle.Bold, GraphicsUnit.Pixel)
                    PicGr.DrawString("OFF", OffFont, ColorBrush, 5, 5)
                End Using
            End If
        End If
        ' The background path is disposed and the variable reused for the glare shape. The glare
        ' is drawn last so it lies over all icons and text.
        CurvedBorder.Dispose()
        CurvedBorder = New GraphicsPath
        ' Glare outline: a line from 86% of the width at the bottom edge to the middle of the top,
        ' then a curve through (86%, bottom), (65%, middle) and (34%, top), then the two
        ' right-hand corner arcs. Closing it covers the upper right part. For Std the curve passes
        ' roughly (503, 60), (380, 30) and (199, 0).
        CurvedBorder.AddLine(CInt(bmp.Width * 0.86), bmp.Height, CInt(bmp.Width * 0.5), 1)
        Dim PointPath(2) As PointF
        PointPath(0) = New PointF(CSng(bmp.Width * 0.86), bmp.Height)
        PointPath(1) = New PointF(CSng(bmp.Width * 0.65), CSng(bmp.Height / 2))
        PointPath(2) = New PointF(CSng(bmp.Width * 0.34), 0)
        CurvedBorder.AddCurve(PointPath)
        CurvedBorder.AddArc(Rec1, 270, 90)
        CurvedBorder.AddArc(Rec3, 360, 90)
        CurvedBorder.CloseAllFigures()
        ' White at alpha 20 of 255 lightens the covered area slightly without hiding content.
        Using Glare As New SolidBrush(Color.FromArgb(20, Color.White))
            PicGr.FillPath(Glare, CurvedBorder)
        End Using
        CurvedBorder.Dispose()
        ' Only objects created in this call are disposed. ColorBrush belongs to the instance and
        ' bmp to the caller.
        SeperatorPen.Dispose()
        TitleFont.Dispose()
        LineFont.Dispose()
        PicGr.Dispose()
        Return bmp
    End Function

    ''' <summary>
    ''' Scroll offsets for CutString, one slot per output type value (1, 2 or 9), so each layout
    ''' scrolls independently. They persist between GetPic calls and start at 0.
    ''' </summary>
    Dim ZCountTitle(10), ZCountArtist(10), ZCountAlbum(10), ZCountStation(10) As Integer

    ''' <summary>
    ''' Returns StrIn unchanged when it is shorter than maxSize. Otherwise it returns a
    ''' maxSize-character window that starts one character further on each call, wrapping to the
    ''' start after the last full window. Counter is passed by reference, so the array element keeps
    ''' the position. Example: with 40 characters and limit 32, Length - maxSize is 8, so starts go
    ''' 1, 2 … 9 and then back to 1. StrIn must not be Nothing, since its Length is read.
    ''' </summary>
    Private Function CutString(ByVal StrIn As String, ByRef Counter As Integer, ByVal maxSize As Integer) As String
        If StrIn.Length < maxSize Then
            Return StrIn
        Else
            ' Counter is a 1-based start for Mid. Resetting before the increment makes the first
            ' window after a wrap start at 1, and a string exactly maxSize long comes back whole
            ' every time.
            If Counter > StrIn.Length - maxSize Then Counter = 0
            Counter += 1
            Return Mid(StrIn, Counter, maxSize)
        End If
    End Function

End Class
