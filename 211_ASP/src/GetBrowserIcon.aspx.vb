Imports System
Imports VB = Microsoft.VisualBasic

Imports System.IO

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text


Imports System.Web
Imports System.Web.HttpServerUtility

Public Class Panels_Computer_Assistants_HouseBaseBrowser_GetBrowserIcon
    Inherits Visi2PageBase
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Climbs from Path one parent folder per call until a folder holding $BrowserIcon.ICO is
    ''' found, then writes that icon as a 16x16 JPEG. It stops without writing anything once a
    ''' folder doesn't exist, fails the base-path check, or is past a root, where GetDirectoryName
    ''' returns Nothing.
    ''' </summary>
    Public Sub SendImage(ByVal Path As String)

        Dim str As New MemoryStream

        ' Only the data root and its folders are looked in.
        If System.IO.Directory.Exists(Path) AndAlso Visi2Helper.IsPathWithinHouseBasePath(System.IO.Path.Combine(Path, "$BrowserIcon.ICO")) Then

            If System.IO.File.Exists(Path & "\$BrowserIcon.ICO") Then

                Dim oBmp As New Bitmap(16, 16)
                ' The Icon constructor takes the image in the file whose size is closest to 16x16.
                Dim oIcon As New Icon(Path & "\$BrowserIcon.ICO", New Size(16, 16))
                Dim oGraphic As Graphics = Graphics.FromImage(oBmp)

                ' JPEG has no alpha channel, so the bitmap is painted light grey (238,238,238)
                ' first, and the icon's transparent pixels show that grey.
                oGraphic.FillRectangle(New SolidBrush(Color.FromArgb(255, 238, 238, 238)), 0, 0, 16, 16)
                oGraphic.DrawIcon(oIcon, 0, 0)

                oBmp.Save(str, ImageFormat.Jpeg)
                oGraphic.Dispose()
                oIcon.Dispose()
                oBmp.Dispose()

                ' Only reached after the encode, so the response gets the finished JPEG bytes.
                Me.Response.BinaryWrite(str.ToArray())

            Else

                ' The parent folder; up to the data root.
                SendImage(System.IO.Path.GetDirectoryName(Path))

            End If

        End If

    End Sub

End Class
