''' <summary>
''' Encodes bitmaps and scrolling lists into protocol strings appended to a caller's ArrayList. List
''' keeps its scroll offset in the shared Lindex between calls.
''' </summary>
Public Class EAHelperClass

        ''' <summary>
        ''' Each 8-pixel-wide strip yields one byte per row, bottom to top, with bit c1 set where
        ''' blue is below 220. A 10×4 image gives 8 bytes. Height and width must fit in a byte for
        ''' CByte.
        ''' </summary>
        Shared Sub SendPicture(ByVal X As Byte, ByVal y As Byte, ByVal Picture As System.Drawing.Bitmap, ByRef Protololls As ArrayList)
        Dim tx As String
        tx = ""

        Dim i1 As Integer
        Dim i2 As Integer
        Dim v As Byte
        Dim c1 As Integer
        For i1 = 0 To Picture.Width - 1 Step 8
            For i2 = Picture.Height - 1 To 0 Step -1
                v = 0
                For c1 = 0 To 7
                    If i1 + c1 < Picture.Width Then
                        If Picture.GetPixel(i1 + c1, i2).B < 220 Then
                            v = v Or 2 ^ c1
                        End If
                    End If
                Next
                tx = tx & Chr(v)
            Next
        Next

        Protololls.Add("9" & Chr(X) & Chr(y) & Chr(CByte(Picture.Height)) & Chr(CByte(Picture.Width)) & tx)

    End Sub

    Shared Lindex As Integer

    Shared Sub List(ByVal List As ArrayList, ByRef ActIndex As Integer, ByVal Lines As Integer, ByVal Address As Integer, ByVal Protocolls As ArrayList)

        Protocolls.Add("32")

        If ActIndex < 0 Then
            Lindex = 0
        End If

        If ActIndex > List.Count - 1 Then
            ActIndex = List.Count - 1
        End If


        If ActIndex - Lindex > Lines Then
            Lindex += 1
        End If

        If ActIndex - Lindex < 0 Then
            Lindex -= 1
        End If
        Protocolls.Add("r" & Chr(103 - 8 * (ActIndex - Lindex)) & "p" & Chr(97 - 8 * (ActIndex - Lindex)) & "t")


        Dim x As Integer
        For x = 0 To Lines
            If x + Lindex >= 0 AndAlso List.Count > x + Lindex Then
                ' Items are cut to 8 characters.
                Protocolls.Add("r" & Chr(102 - 8 * x) & "p" & Mid(CStr(List.Item(x + Lindex)), 1, 8) & "t")
            End If
        Next

    End Sub

End Class
