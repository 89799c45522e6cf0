' Drives one media panel on an EA display in one of three modes chosen at construction: OSD volume
' and mute control, a radio station list, or a music playlist list. DisplayRefresh appends the
' static layout commands and list entries to the caller's protocol list. DisplayInterval appends
' the live OSD values for the tube mode. KeyEvent turns key numbers into writes to the module
' stores or into page changes. Modules exchange settings only through HouseBaseAccess stores,
' located from GlobalParameters.HousBaseRoot and the panel's own "Instance" entry.
Option Explicit On
Imports InterfacesAndClasses

Public Class Panel_Media
    Inherits Panel_BaseClass

    ''' <summary>
    ''' Shared by all Panel_Media instances, so refresh and key handling of every panel work on the
    ''' same value. It indexes the displayed list: 0 is the header entry and n is the nth folder or
    ''' playlist file. It is raised without an upper bound and lowered only down to 0.
    ''' </summary>
    Private Shared liPage As Integer
    Private Shared liIndex As Integer

    ''' <summary>
    ''' Store of this panel's own settings. Its "Instance" entry is appended to module paths, and it
    ''' supplies the back-panel names used after a selection.
    ''' </summary>
    Private mcHAcc As HouseBaseAccess
    Private miPaneltype As ePaneltype
    Private miDisplayAdress As Integer 'Adresse am Display

    Public Enum ePaneltype
        Tube
        Playlist
        Radio
    End Enum


    Public Sub New(ByVal tHacc As HouseBaseAccess, ByVal tAddress As Integer, ByVal tPaneltype As ePaneltype)
        mcHAcc = tHacc
        miDisplayAdress = tAddress
        miPaneltype = tPaneltype
    End Sub

    ''' <summary>
    ''' Only appends command strings. Each mode reopens its data stores on every call, so values
    ''' written by KeyEvent show on the next refresh.
    ''' </summary>
    Public Overrides Sub DisplayRefresh(ByRef Protocolls As ArrayList)
        Select Case miPaneltype
            Case ePaneltype.Tube
                Dim mcHaccOSD As New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModOSD\" & mcHAcc.ReadText("Instance", ""))
                Protocolls.Add("?/print/q/m/20A")
                ' Chr of the display address plus an offset gives the character for that element.
                ' The offsets 1, 7 and 11 are the same numbers KeyEvent handles for volume down,
                ' volume up and mute.
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 1) & "A")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 7) & "A")
                Protocolls.Add("?/print/q/m/20B")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 11) & "A")
                ' Val of a missing or non-numeric ISOVOLUME gives 0, so this extra entry is added
                ' only while a positive volume is stored.
                If Val(mcHaccOSD.ReadText("ISOVOLUME", "")) > 0 Then
                    Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 11))
                End If
                Protocolls.Add("?/print/q/m/00A")

            Case ePaneltype.Radio
                ' Entry 0 is the header, so entry n is the nth folder under Radios. This is the
                ' same order KeyEvent walks when it selects by liPage.
                Dim tliList As New ArrayList
                tliList.Add("RADIOS")
                For Each Ordner In IO.Directory.GetDirectories(GlobalParameters.HousBaseRoot & "Radios")
                    Dim tHacc As New HouseBaseAccess(GlobalParameters.HousBaseRoot & "Radios\" & IO.Path.GetFileName(Ordner))
                    ' A folder without a Radio_Name entry still adds an empty string, which keeps
                    ' list positions aligned with the folders.
                    tliList.Add(tHacc.ReadText("Radio_Name", ""))
                Next
                Protocolls.Add("?/print/q/m/90A")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 6) & "A")
                Protocolls.Add("?/print/q/m/5C0B")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 1) & "A")
                Protocolls.Add("?/print/q/m/0090")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 11) & "B")

                Dim mcHaccRadio = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModRadio" & mcHAcc.ReadText("Instance", ""))
                ' The shared page, the count argument and the display address go to the helper,
                ' which appends its list commands to the same protocol list.
                EAHelperClass.List(tliList, liPage, 8, miDisplayAdress, Protocolls)

            Case ePaneltype.Playlist
                Dim tliList As New ArrayList
                Dim mcHaccPlayer = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModMusicPlayer")
                tliList.Add("PLAYLIST")
                ' Playlists are the .m3u files in the Playlists folder under the music player's
                ' root path. The extension is removed for display.
                For Each tPlaylist In (IO.Directory.GetFiles(mcHaccPlayer.ReadText("fMuiscPathRoot", "") & "Playlists\", "*.m3u"))
                    tliList.Add(IO.Path.GetFileNameWithoutExtension(tPlaylist))
                Next
                Dim mcHaccMedia = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModMedia" & mcHAcc.ReadText("Instance", ""))

                Protocolls.Add("?/print/q/m/60A")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 6) & "A")
                Protocolls.Add("?/print/q/m/0090")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 1) & "A")
                Protocolls.Add("?/print/q/m/0090")
                Protocolls.Add("?/print/i/" & Chr(miDisplayAdress + 11) & "A")
                Protocolls.Add("?/print/q/m/02A0")
                ' Offsets 2 and 3 match the keys that KeyEvent maps to skip down and skip up.
                Protocolls.Add("?/print/q/m/5C" & Chr(miDisplayAdress + 2) & "A")
                Protocolls.Add("?/print/q/m/5C" & Chr(miDisplayAdress + 3) & "A")
                EAHelperClass.List(tliList, liPage, 5, miDisplayAdress, Protocolls)
        End Select
    End Sub

    ''' <summary>
    ''' Only the tube mode outputs anything here. The radio and playlist lists change only through
    ''' DisplayRefresh.
    ''' </summary>
    Public Overrides Sub DisplayInterval(ByRef Protocolls As ArrayList)
        Select Case miPaneltype
            Case ePaneltype.Tube
                Dim mcHaccOSD As New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModOSD\" & mcHAcc.ReadText("Instance", ""))
                Protocolls.Add("?/print/q/m/D0B")
                Protocolls.Add("?/print/q/m/1E0A")
                Protocolls.Add("?/print/i/" & mcHaccOSD.ReadText("ISOVOLUME", "0") & "C")
                Protocolls.Add("?/print/q/m/0C0A")
                Protocolls.Add("?/print/i/" & mcHaccOSD.ReadText("COLOR_RED", "0") & "C")
                Protocolls.Add("?/print/i/" & mcHaccOSD.ReadText("COLOR_GREEN", "0") & "C")
                Protocolls.Add("?/print/q/m/0000")
                Protocolls.Add("?/print/q/m/4000")

                ' The three channel name lines are sent upper-cased, and missing entries yield
                ' empty text.
                Protocolls.Add("?/print/i/" & UCase(mcHaccOSD.ReadText("CHANNELNAMELILNE1", "")) & "C")
                Protocolls.Add("?/print/i/" & UCase(mcHaccOSD.ReadText("CHANNELNAMELILNE2", "")) & "C")
                Protocolls.Add("?/print/i/" & UCase(mcHaccOSD.ReadText("CHANNELNAMELILNE3", "")) & "C")
                Protocolls.Add("?/print/q/m/0000")
                ' Scales volume 0..255 to a character code 1..41. For example, a volume of 128
                ' gives 1 + 20.08, which converts to Chr(21), and 255 gives Chr(41).
                Protocolls.Add("?/print/i/" & Chr(1 + Val(mcHaccOSD.ReadText("ISOVOLUME", "0")) / 255 * 40))


            Case ePaneltype.Radio

            Case ePaneltype.Playlist

        End Select
    End Sub

    Public Overrides Sub KeyEvent(ByVal Key As Integer)
        Dim miVolOld As Integer
        Select Case miPaneltype
            Case ePaneltype.Tube
                Dim mcHaccOSD As New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModOSD\" & mcHAcc.ReadText("Instance", ""))
                Dim miVol As Integer = Val(mcHaccOSD.ReadText("ISOVOLUME", "0"))
                ' miVolOld carries the stored MUTINGSTATUS value, which key 11 toggles. Val turns
                ' a missing value into 0.
                miVolOld = Val(mcHaccOSD.ReadText("MUTINGSTATUS", "0"))
                Select Case Key
                    Case 1
                        ' Each step is 15, and clamping keeps ISOVOLUME within 0..255. For
                        ' example, 10 - 15 is stored as 0 and 250 + 15 as 255.
                        miVol = miVol - 15
                        If miVol < 0 Then miVol = 0
                        mcHaccOSD.WriteText("ISOVOLUME", CStr(miVol))
                    Case 7
                        miVol = miVol + 15
                        If miVol > 255 Then miVol = 255
                        mcHaccOSD.WriteText("ISOVOLUME", CStr(miVol))
                    Case 11
                        ' Toggles muting: any positive status becomes 0, and 0 or a negative value
                        ' becomes 240.
                        If miVolOld > 0 Then
                            miVolOld = 0
                        Else
                            miVolOld = 10 * 24
                        End If
                        mcHaccOSD.WriteText("MUTINGSTATUS", CStr(miVolOld))
                End Select

            Case ePaneltype.Radio
                Dim mcHaccRadio As New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModRadio" & mcHAcc.ReadText("Instance", ""))
                Select Case Key
                    Case 6
                        ' Key 6 pages back but never below 0. Key 11 pages forward with no upper
                        ' bound.
                        If liPage > 0 Then
                            liPage -= 1
                        End If
                    Case 11
                        liPage += 1
                    Case 1
                        Dim liList As New ArrayList
                        Dim tLoop As Integer = 1

                        ' Page 0 is the header, so selecting it writes "Back". Otherwise the
                        ' folder whose 1-based position equals liPage is stored, and the panel
                        ' switches to the one named by Radio_Back. If liPage is past the last
                        ' folder, nothing is written and GotoPanel is not set.
                        If liPage > 0 Then
                            For Each Ordner In IO.Directory.GetDirectories(GlobalParameters.HousBaseRoot & "Radios")
                                If tLoop = liPage Then
                                    mcHaccRadio.WriteText("Radio_Name", "Radios/" & IO.Path.GetFileName(Ordner))
                                    GotoPanel = mcHAcc.ReadText("Radio_Back", "")
                                    Exit For
                                End If
                                tLoop += 1
                            Next
                        Else
                            mcHaccRadio.WriteText("Radio_Name", "Back")
                        End If

                End Select

            Case ePaneltype.Playlist
                ' Player commands and the chosen playlist go to this instance's ModMedia store,
                ' while the playlist files are found through the ModMusicPlayer store.
                Dim mcHaccPlayer = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModMedia" & mcHAcc.ReadText("Instance", ""))
                Select Case Key
                    Case 6
                        If liPage > 0 Then
                            liPage -= 1
                        End If
                    Case 11
                        liPage += 1
                    Case 2
                        mcHaccPlayer.WriteText("PlayerCommand", "Button_SkipDown")
                    Case 3
                        mcHaccPlayer.WriteText("PlayerCommand", "Button_SkipUp")
                    Case 1
                        Dim liList As New ArrayList
                        Dim tLoop As Integer = 1
                        Dim mcHaccMusicPlayer As New HouseBaseAccess(GlobalParameters.HousBaseRoot & "ModMusicPlayer")

                        ' Works like the radio selection, but positions count .m3u files in the
                        ' same order as DisplayRefresh, and the target panel comes from
                        ' Player_BackMusicPlayer.
                        If liPage > 0 Then
                            For Each tPlaylist In (IO.Directory.GetFiles(mcHaccMusicPlayer.ReadText("fMuiscPathRoot", "") & "Playlists\", "*.m3u"))
                                If tLoop = liPage Then
                                    mcHaccPlayer.WriteText("Player_Playlist", "Playlists/" & IO.Path.GetFileNameWithoutExtension(tPlaylist))
                                    GotoPanel = mcHAcc.ReadText("Player_BackMusicPlayer", "")
                                    Exit For
                                End If
                                tLoop += 1
                            Next
                        Else
                            mcHaccPlayer.WriteText("Player_Playlist", "Back")
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' This panel ignores keyboard text.
    ''' </summary>
    Public Overrides Sub KeyboardOutput(ByVal Output As String)

    End Sub

    ''' <summary>
    ''' Returns the input unchanged, so no character is filtered or mapped.
    ''' </summary>
    Public Overrides Function KBOutputRule(ByVal Input As String) As String
        Return Input
    End Function


End Class
