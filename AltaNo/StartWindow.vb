' Reads a local key=value config next to the executable, then keeps loading a panel list from an
' XML source until one read succeeds, and opens a FormWebPanel for each enabled panel. start fills
' the shared Panels table with c_PanelData entries, each holding properties under lowercase keys.
' The open loop and the fade timer both read that table afterwards. Load calls start before it
' starts OutTimer, so the window fades only after the panels exist, and panels become clickable
' only at the end of the fade.
Imports System.Windows.Forms
Imports System.Xml
Imports System.Text

Imports System.IO

Public Class StartWindow
    Dim _XMLStr As String
    Dim CTI_IP As String = ""
    Private Panels As New Hashtable
    ''' <summary>
    ''' Counts failed XML reads: it rises by 2 for each failure, is capped at 120 and goes back to 0
    ''' on success.
    ''' </summary>
    Dim IDLEZeit_Fehler As Integer = 0

    Public Sub start()
        Dim cFilePath As String = AppDomain.CurrentDomain.BaseDirectory & "PanelViewer.conf"
        Dim myReader As IO.StreamReader
        Dim line As String
        Dim arr() As String
        Dim configLines() As String
        Dim panelsLoaded As Boolean

        Try
            myReader = New StreamReader(cFilePath, System.Text.Encoding.Default)
            configLines = Split(myReader.ReadToEnd, vbCrLf)
            For Each line In configLines
                arr = Split(line, "=")
                ' Grows the array to three slots so arr(1) exists even for a line without "=",
                ' which then yields Nothing as its value. Text after a second "=" lands in arr(2)
                ' and is ignored.
                ReDim Preserve arr(2)
                Select Case arr(0).ToLower.Trim
                    Case "remote_xml".ToLower
                        _XMLStr = arr(1)
                    Case "cti".ToLower
                        CTI_IP = arr(1)
                    Case "exec".ToLower()
                        ' The program is launched at once while the file is parsed, with no
                        ' arguments and before any panel loads.
                        Process.Start(arr(1), "")
                End Select
            Next
            myReader.Close()
        Catch ex As Exception
            ' Any error while reading or parsing the file ends the whole application here.
            MsgBox("Fehler beim Laden der Datei: " & cFilePath & vbCrLf, MsgBoxStyle.Critical, "PanelViewer")
            End
        End Try

        panelsLoaded = False

        Dim _PanelName As String

        ' Repeats until one read succeeds. The panels are opened after the loop, from that read.
        While panelsLoaded = False
            Try
                Panels.Clear()
                Dim xfile As String
                If CTI_IP.Trim = "" Then
                    xfile = _XMLStr
                Else
                    ' Now.ToString makes each request URL differ from the previous one.
                    xfile = _XMLStr & "?CTI_SERVER=" & CTI_IP & "&NOW=" & Now.ToString
                End If
                Using xmlr As New XmlTextReader(xfile) 'Daten holen
                    xmlr.DtdProcessing = DtdProcessing.Prohibit
                    While xmlr.Read()
                        If xmlr.IsStartElement Then
                            Select Case xmlr.Name.ToLower
                                Case "PanelViewer".ToLower
                                    'Panel_Viewer wurde erkannt
                                Case "Panel".ToLower 'Listelement einfügen
                                    _PanelName = xmlr.GetAttribute("name")
                                    ' A repeated panel name makes Hashtable.Add throw. That counts
                                    ' as a failed read, and the loop restarts with a cleared
                                    ' table.
                                    Panels.Add(_PanelName, New c_PanelData(_PanelName))
                                Case "property".ToLower
                                    ' Late-bound onto the most recently read panel. A property
                                    ' before any Panel element has no key and throws, which also
                                    ' sends the loop into a retry. Names are stored in lowercase
                                    ' so GetProperty matches them without regard to case.
                                    Panels.Item(_PanelName).Properties.Add(xmlr.GetAttribute("name").ToLower, xmlr.GetAttribute("value"))
                            End Select
                        End If
                    End While
                End Using
                panelsLoaded = True
                IDLEZeit_Fehler = 0
            Catch ex As Exception
                'XML lesen misslungen
                Dim Fehler As New Fehler
                IDLEZeit_Fehler += 2
                If IDLEZeit_Fehler > 120 Then IDLEZeit_Fehler = 120
                My.Forms.Fehler.Time = IDLEZeit_Fehler
                ' After ten failures in a row (10 × 2 = 20), the dialog switches to the server or
                ' configuration message.
                If IDLEZeit_Fehler < 20 Then
                    My.Forms.Fehler.ErrText.Text = "Die Startdatei konnte nicht geladen werden. " & vbCrLf & "Das Programm verwendet bestehende Konfigurationen"
                Else
                    My.Forms.Fehler.ErrText.Text = "Die Konfigurationsdatei konnte nicht geladen werden. " & vbCrLf & "Ein Serverausfall, sowie eine Fehlkonfiguration kann hierfür verantwortlich sein." & vbCrLf & "Bitte wenden sie sich an den Administrator!"
                End If
                My.Forms.Fehler.ShowDialog()
            End Try
        End While

        For Each c As DictionaryEntry In Panels

            ' A panel with no enabled property gets the empty default and stays closed. Hashtable
            ' order, not XML order, decides the opening order.
            If c.Value.GetProperty("enabled".ToLower, "").ToLower = "yes".ToLower() Then

                c.Value.Panel = New FormWebPanel(c.Value)
                c.Value.Panel.Show()

                ' When scrolling is on, the panel fills the primary screen's working area and
                ' ignores its own bounds.
                If c.Value.GetProperty("EnableScroll".ToLower, "no").Trim.ToLower = "yes".ToLower Then
                    c.Value.Panel.Top = 0
                    c.Value.Panel.Left = 0
                    c.Value.Panel.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
                    c.Value.Panel.Width = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
                Else
                    ' The strings convert implicitly to integers. The defaults give an 800×600
                    ' window at 0,0.
                    c.Value.Panel.Top = c.Value.GetProperty("Top".ToLower, "0")
                    c.Value.Panel.Left = c.Value.GetProperty("Left".ToLower, "0")
                    c.Value.Panel.Width = c.Value.GetProperty("Width".ToLower, "800")
                    c.Value.Panel.Height = c.Value.GetProperty("Height".ToLower, "600")
                End If

                ' The panel starts (pages, phone, command port) once it has its place.
                c.Value.Panel.Start()
                c.Value.Panel.Focus()
            End If
        Next
    End Sub

    Private Sub StartWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        start()
        ' start runs synchronously, including its retry loop, so the fade begins only once every
        ' enabled panel is open.
        OutTimer.Start()
    End Sub

    Private Sub OutTimer_Tick(sender As Object, e As EventArgs) Handles OutTimer.Tick
        ' Each tick lowers the opacity by 0.01 every 100 ms. From full opacity the fade takes
        ' about 99 ticks, roughly ten seconds.
        OutTimer.Interval = 100
        Me.Opacity = Me.Opacity - 0.01
        Application.DoEvents()
        If Me.Opacity < 0.02 Then
            Me.Visible = False
            For Each c As DictionaryEntry In Panels
                If c.Value.Panel IsNot Nothing Then
                    ' A panel stays disabled unless Clickable is yes. Only panels that were opened
                    ' have a form to change.
                    c.Value.Panel.Enabled = (c.Value.GetProperty("Clickable".ToLower, "no").Trim.ToLower = "yes")
                End If
            Next
            OutTimer.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Holds one panel from the XML: its name, its properties under lowercase keys, and its form
    ''' once opened (Nothing until then).
    ''' </summary>
    Public Class c_PanelData
        Public Name As String
        Public Properties As New Hashtable 'Eigenschaften aus der Config
        Public Panel As Form
        Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Function GetProperty(ByVal PropertyName As String, ByVal DefaultValue As String) As String
            ' Lowercases the lookup key to match the stored keys, so callers may pass any case.
            If Properties.ContainsKey(PropertyName.ToLower) Then
                Return Properties(PropertyName.ToLower)
            Else
                Return DefaultValue
            End If
        End Function
    End Class
End Class
