Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Panels_Computer_Assistants_HouseBaseBrowser_GetBrowserIcon

    Inherits Visi2PageBase


    ''' <summary>
    ''' Scales a picture file and writes it to the response as a JPEG; a zero Height, Width,
    ''' MaxHeight or MaxWidth puts no limit on that dimension.
    ''' </summary>
    Sub SendImage(ByVal [File] As String _
                  , ByVal Height As Integer _
                  , ByVal Width As Integer _
                  , ByVal MaxHeight As Integer _
                  , ByVal MaxWidth As Integer _
                  )

        Dim strmInput As New MemoryStream()

        ' Only pictures in the data root's folders are sent.
        If System.IO.File.Exists([File]) AndAlso Visi2Helper.IsPathWithinHouseBasePath([File]) Then
            Dim imgInput As New Bitmap([File])
            If Height = 0 And Width = 0 Then
                Width = imgInput.Width
                Height = imgInput.Height
            ElseIf Height > 0 And Width = 0 Then
                ' Keeps the aspect ratio, for example a 400x200 image asked for Height 100 gets
                ' Width 400*(100/200)=200, rounded to Integer.
                Width = imgInput.Width * (Height / imgInput.Height)
            ElseIf Height = 0 And Width > 0 Then
                Height = imgInput.Height * (Width / imgInput.Width)
            End If
            ' Height is capped first, then width; the width cap only shrinks height further, so
            ' both limits hold and proportions stay, e.g. 200x100 with MaxWidth 150 becomes
            ' 150x75.
            If MaxHeight > 0 And Height > MaxHeight Then
                Width = Width * (MaxHeight / Height)
                Height = MaxHeight
            End If
            If MaxWidth > 0 And Width > MaxWidth Then
                Height = Height * (MaxWidth / Width)
                Width = MaxWidth
            End If

            Dim imgOutput As New Bitmap(imgInput, Width, Height)
            ' The source bitmap is released once the scaled copy exists, which frees its hold on
            ' the file.
            imgInput.Dispose()
            imgInput = Nothing
            imgOutput.Save(strmInput, ImageFormat.Jpeg)
            imgOutput.Dispose()

            ' Nothing is written when the file is missing or outside the data root.
            Response.BinaryWrite(strmInput.ToArray())
        End If
    End Sub

End Class
