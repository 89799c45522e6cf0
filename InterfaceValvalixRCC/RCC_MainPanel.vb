' Builds the RCC panel from the house base. Start docks one RCC_Interface, starts it on the
' interface's folder, then scans the Meteo and RCC subfolders for enabled entries bound to that
' interface by name and type. It creates an RCC_RxMeteo_A or RCC_Director_A for each match, stores
' it in objects keyed by folder path, docks it, titles it and starts it with the shared interface.
' A failure in one folder is reported through ErrPointer and the scan moves on.
Imports InterfacesAndClasses
Public Class RCC_MainPanel


#Region "Déclaration des variables"
    ''' <summary>
    ''' Keys are full folder paths, and Hashtable.Add throws on a key already present, which the
    ''' per-folder catch then reports.
    ''' </summary>
    Private objects As New Hashtable
    Private Shared ErrPointer As New ErrorPointer("0", "1000")
#End Region

    Public Sub New()
        Me.InitializeComponent()
    End Sub

#Region "Procédures diverses"

    ''' <summary>
    ''' The manager calls this on its serial panels before Start, to tick the interface's log box.
    ''' RCC_Interface has no such box: it always shows its traffic in LastOut, so nothing is set.
    ''' </summary>
    Public Sub setLogChkBox()
    End Sub

    Public Sub Start(ByVal HouseBasePath As String, ByVal Interfacename As String)
        Try
            ErrPointer.Start()
            Dim Interf As New RCC_Interface
            Interf.Dock = DockStyle.Top
            Me.Controls.Add(Interf)
            ' The interface is started before any device, since each device's Start is handed this
            ' same Interf.
            Interf.Start(HouseBasePath & "\" & Interfacename)

            'Meteo
            For Each foldername As String In IO.Directory.GetDirectories(HouseBasePath & "\Meteo")
                Try
                    Dim HB As New InterfacesAndClasses.HouseBaseAccess(foldername)
                    If Not HB.ReadBooleanText("Disable", "") Then
                        ' Both sides are trimmed and uppercased, so a stored " rcc1 " matches an
                        ' Interfacename of "RCC1".
                        If HB.ReadText("Interface_Name", "").ToUpper.Trim = Interfacename.ToUpper.Trim AndAlso _
                        HB.ReadText("Interface_Type", "").ToUpper.Trim = "RCC_RxMeteo_A".ToUpper Then
                            objects.Add(foldername, New RCC_RxMeteo_A)
                            objects.Item(foldername).Dock = DockStyle.Top
                            Me.Controls.Add(objects.Item(foldername))
                            objects.Item(foldername).SetTitle()
                            ' Items come out of the Hashtable as Object, so SetTitle and Start are
                            ' resolved at run time.
                            objects.Item(foldername).Start(foldername, Interf)
                        End If
                    End If
                Catch ex As Exception
                    ErrPointer.RaiseError("RCC_MainPanel.vb_WorkerCommand : " & IO.Path.GetFileName(foldername), Err.Number, ex.ToString, ex.Source)
                End Try
            Next

            'Director
            For Each foldername As String In IO.Directory.GetDirectories(HouseBasePath & "\RCC")
                Try
                    Dim HB As New HouseBaseAccess(foldername)
                    If Not HB.ReadBooleanText("Disable", "") Then
                        If HB.ReadText("Interface_Name", "").ToUpper.Trim = Interfacename.ToUpper.Trim AndAlso _
                        HB.ReadText("Interface_Type", "").ToUpper.Trim = "RCC_Director_A".ToUpper Then
                            objects.Add(foldername, New RCC_Director_A)
                            objects.Item(foldername).Dock = DockStyle.Top
                            Me.Controls.Add(objects.Item(foldername))
                            objects.Item(foldername).SetTitle()
                            objects.Item(foldername).Start(foldername, Interf)
                        End If
                    End If
                Catch ex As Exception
                    ErrPointer.RaiseError("RCC_MainPanel.vb_WorkerCommand : " & IO.Path.GetFileName(foldername), Err.Number, ex.ToString, ex.Source)
                End Try
            Next

        Catch ex As Exception
            ' Catches failures outside the per-folder blocks, such as GetDirectories throwing on a
            ' missing Meteo folder, which also skips the whole RCC scan.
            ErrPointer.RaiseError("RCC_MainPanel.vb_WorkerCommand : ", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

#End Region

End Class
