Imports Interface_EA_Displays

Public Class HelperTests

    <Fact>
    Public Sub SendPicturePacksEightColumnsPerByteBottomRowFirst()
        Dim Lines As New ArrayList
        Using Picture As New Bitmap(10, 2)
            Using g = Graphics.FromImage(Picture)
                g.Clear(Color.White)
            End Using
            Picture.SetPixel(0, 1, Color.Black)
            Picture.SetPixel(9, 0, Color.Blue)
            Picture.SetPixel(1, 1, Color.Yellow)
            EAHelperClass.SendPicture(106, 11, Picture, Lines)
        End Using

        ' Ink is a pixel whose blue is below 220: black and yellow are, blue is not.
        Assert.Equal("9" & Chr(106) & Chr(11) & Chr(2) & Chr(10) & Chr(3) & Chr(0) & Chr(0) & Chr(0), Assert.Single(Lines))
    End Sub

End Class
