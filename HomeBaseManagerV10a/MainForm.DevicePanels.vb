' Builds the main window's device tabs and optional feature panels from the house base folder.
' Each immediate subfolder of DIR-TREE under GlobalParameters.HousBaseRoot is opened with
' HouseBaseAccess. Unless its HIDE setting is true, its normalized DEV-NR value selects a panel
' type. That panel is stored in Panels under the folder's full path, placed filled in a new tab
' titled with the folder name, and started with the root and that name. After the scan, a fixed
' series of sections asks CheckApp for a dollar-prefixed key and fills one fixed container with
' either a working panel, which is then started, or a NoFeature placeholder holding descriptive
' text. Each device case and each section has its own Try that reports to _errorMonitor, so one
' failure does not stop the others, while an outer Try handles failures in the scan itself.
Imports System.IO
Imports InterfacesAndClasses

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the device tabs from scratch on each call, because TabControl1 and Panels are
    ''' emptied first. The feature containers are only added to, so each call places one more
    ''' control into each of them. Cases wrapped in #If are compiled only when their symbol is
    ''' defined. Without the symbol, a folder with that DEV-NR value matches no case and gets no
    ''' tab, exactly like an unknown value.
    ''' </summary>
    Private Sub LoadDevicePanels()

        ' This outer Try is the only handler for the steps outside the per-device Try blocks:
        ' listing the folders, constructing HouseBaseAccess, and reading HIDE and DEV-NR. If any
        ' of those throws, the loop stops at that folder, and every feature section further down
        ' is skipped too, since they all sit inside this same Try.
        Try

            ' Processes pending window messages, such as repaints, before the long load begins, so
            ' the form can draw itself first. Any other handlers queued at that moment also run
            ' here, before any tab exists.
            Application.DoEvents()

            ' The performance panel is started with the form itself and before the folder scan, so
            ' it is running even when the scan fails and the outer Catch skips everything after
            ' it.
            SystemPerformancePanel1.Start(Me)

            ' Both collections are emptied together so that tabs and Panels entries stay in step:
            ' each page added below holds the panel stored under the same folder key. Clearing
            ' Panels also lets a folder already registered by an earlier call be added again under
            ' the same key.
            TabControl1.TabPages.Clear()
            Panels.Clear()

            ' Full path of the current subfolder. It is the key into Panels and, through
            ' Path.GetFileName, the source of both the tab title and the name handed to each
            ' panel's Start.
            Dim DirTree As String
            ' A fresh HouseBaseAccess is made per folder and read for HIDE and DEV-NR. The cases
            ' that pass a device name to Start read the DEVICE key from this same object.
            Dim access As InterfacesAndClasses.HouseBaseAccess

            ' Only immediate subfolders are listed; deeper folders are not scanned and plain files
            ' in DIR-TREE are ignored. Tabs appear in the order the folders are returned. If
            ' DIR-TREE does not exist, GetDirectories throws and the outer Catch takes over,
            ' skipping the feature sections as well. The returned paths end in the folder name,
            ' which is what lets Path.GetFileName below yield that name.
            For Each DirTree In System.IO.Directory.GetDirectories(GlobalParameters.HousBaseRoot & "\DIR-TREE\")

                ' The accessor is built on the folder's full path. Each of its reads below passes
                ' a fallback as the second argument, so a missing setting still gives a usable
                ' value.
                access = New InterfacesAndClasses.HouseBaseAccess(DirTree)

                ' HIDE falls back to False, so a folder without that setting is shown. When it
                ' reads as true, the folder gets neither a Panels entry nor a tab, and no panel is
                ' created or started for it.
                If access.ReadBooleanText("HIDE", False) = False Then

                    ' The DEV-NR value is uppercased and trimmed before matching, which is why
                    ' each label below is written in uppercase or has ToUpper applied. For
                    ' example, a stored value of " dmx512 " becomes "DMX512" and selects the
                    ' DMX512 case. A missing key yields an empty string, which, like any
                    ' unrecognized value, matches no case, so the folder is skipped silently
                    ' without a report.
                    Select Case access.ReadText("DEV-NR", "").ToUpper.Trim

#If Interface_FS20 Then
                        ' Compiled only when Interface_FS20 is defined; image 4 marks its tab.
                        Case "FS20"

                            ' Each device case wraps its steps in its own Try, so a failure is
                            ' reported and the loop continues with the next folder instead of
                            ' ending the scan.
                            Try

                                ' The panel is registered in Panels before any tab exists, so if
                                ' this Add throws, no tab is created for the folder. Each later
                                ' step reaches the panel through Panels(DirTree) rather than
                                ' through a local variable, so the key must stay the same across
                                ' these lines.
                                Panels.Add(DirTree, New Interface_FS20.FS20_MainPanel)

                                ' The tab title is the folder name only. For example, a folder at
                                ' ...\DIR-TREE\Garden produces a tab titled Garden, and two
                                ' folders with different paths but the same final name would give
                                ' two tabs with the same title.
                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                ' TabPages.Add appends, so index TabCount - 1 is the page just
                                ' created; the number selects an entry in the tab control's image
                                ' list. This line must follow the Add, otherwise it would change
                                ' the image of the previous tab.
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 4
                                ' The panel is put inside the new page before it is docked and
                                ' started, so it already has its parent when Start runs.
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                ' Fill sizes the panel to the whole page and keeps it sized as the
                                ' page changes.
                                Panels(DirTree).Dock = DockStyle.Fill
                                ' Start receives the root and the folder name, not DirTree itself;
                                ' for the Garden example it gets the root and "Garden". Because
                                ' the Panels entry and the tab were added first, a Start that
                                ' throws leaves both in place, and the Catch only reports it.
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, Path.GetFileName(DirTree))

                            Catch ex As Exception
                                ' Reports with "MainForm" as the source label, the VB Err number
                                ' (filled from the caught exception inside a Catch), the full
                                ' exception text including its stack trace, and the exception's
                                ' Source. All the other handlers pass the same arguments.
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

                        ' Always compiled. It runs the same sequence as the case above: register,
                        ' add page, set image 3, insert the panel, dock and start.
                        Case "FS10-W"

                            Try

                                Panels.Add(DirTree, New Interface_FS10_W.FS10W_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 3
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' Always compiled, with a label already in uppercase; its tab uses image
                        ' 11 and Start gets two arguments.
                        Case "DAVIS-W"

                            Try

                                Panels.Add(DirTree, New Interface_DAVIS_W.DAVIS_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 11
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' Always compiled, using image 1 and the two-argument Start.
                        Case "LACS20"

                            Try

                                Panels.Add(DirTree, New Interface_LACS20.LACS_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 1
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

#If Interface_HS485 Then
                        ' Compiled only when Interface_HS485 is defined; image 8.
                        Case "HS485"

                            Try

                                Panels.Add(DirTree, New Interface_HS485.HS485_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 8
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

                        ' Always compiled; image 12, two-argument Start.
                        Case "ELSNER-RS"

                            Try

                                Panels.Add(DirTree, New Interface_ElsnerRS485_W.Elsner_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 12
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

#If Interface_EIB Then
                        ' Two labels select the same panel type, so a folder whose DEV-NR
                        ' normalizes to either EIB or KNX gets this panel. Compiled only when
                        ' Interface_EIB is defined.
                        Case "EIB", "KNX"

                            Try

                                Panels.Add(DirTree, New Interface_EIB.EIB_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 9
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                ' Only this case passes False as a third argument to Start; the
                                ' other cases pass either two arguments or the DEVICE value.
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree), False)

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

#If Interface_RenleVex Then
                        ' The label is written in mixed case and passed through ToUpper, so it
                        ' compares equal to the normalized key whatever casing the stored value
                        ' had. Compiled only with Interface_RenleVex.
                        Case "RenleVex".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_RenleVex.RenleVex_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 13
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

#If Interface_Renlevex_TS Then
                        ' Both labels are uppercased the same way and lead to one panel type.
                        ' Compiled only with Interface_Renlevex_TS.
                        Case "Renlevex-LAN".ToUpper, "RenleVex-Test-Station".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_Renlevex_TS.RenleVexTS_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                ' Image 13 is also used by the RenleVex case.
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 13
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                ' Passes the folder's DEVICE setting, uppercased and trimmed, as a
                                ' third argument. For example, a stored " lan1 " arrives as
                                ' "LAN1", and a missing DEVICE key arrives as an empty string
                                ' rather than as Nothing.
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree), access.ReadText("DEVICE", "").ToUpper.Trim)

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

                        ' "Fieldbus".ToUpper evaluates to "FIELDBUS", the same form the normalized
                        ' DEV-NR takes for any casing of that word. This case uses image 7.
                        Case "Fieldbus".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_Fieldbus.Fieldbus_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 7
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' This case and the next both create Fieldbus_MainPanel, the same type as
                        ' the case above. The three cases differ only in the tab image (7, 21 and
                        ' 22) and in the DEV-NR value that selects them.
                        Case "Siedle".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_Fieldbus.Fieldbus_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 21
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' Image 22; otherwise each step matches the two cases above.
                        Case "Scheinwerfer".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_Fieldbus.Fieldbus_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 22
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' The DMX512 panel with image 6 and the two-argument Start.
                        Case "DMX512".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_DMX512.DMX512_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 6
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' The label is plain uppercase, so it needs no ToUpper; image 2.
                        Case "X10"

                            Try

                                Panels.Add(DirTree, New Interface_X10.X10_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 2
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' Uppercased like the other mixed-case labels; image 5 and the
                        ' two-argument Start.
                        Case "iRTrans".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_iRTrans.iRTrans_Mainpanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 5
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

#If Interface_EA_Displays Then
                        ' The label is already uppercase, so ToUpper leaves it unchanged. Compiled
                        ' only when Interface_EA_Displays is defined; image 10.
                        Case "E!AC".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_EA_Displays.EA_Disp_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 10
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

                        ' This case and the TCP-IP case use different panel types but the same
                        ' image 14, so their tabs show the same icon.
                        Case "HTTP"

                            Try

                                Panels.Add(DirTree, New Interface_HTTP.HTTP_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 14
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' Image 14, shared with the HTTP case above.
                        Case "TCP-IP"

                            Try

                                Panels.Add(DirTree, New Interface_TCP_IP.TCPIP_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 14
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' From this case on, most cases call setLogChkBox on the panel. Image 0 is
                        ' shared with the DEMO case at the end.
                        Case "FSI"

                            Try

                                Panels.Add(DirTree, New FileSystemInterface.FSIMainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 0
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                ' setLogChkBox runs after docking and before Start, so whatever it
                                ' sets is already in place when Start runs. Keep that order when
                                ' editing these cases.
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' Image 15, shared with the Valvalix-RCC case; setLogChkBox before the
                        ' two-argument Start.
                        Case "RS232"

                            Try

                                Panels.Add(DirTree, New Interface_RS232.RS232_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 15
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                        ' "R-Net".ToUpper evaluates to "R-NET"; image 16, with setLogChkBox before
                        ' Start.
                        Case "R-Net".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_RNet.RNet_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 16
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

#If Interface_EnOcean Then
                        ' Three labels select one panel type. Compiled only when Interface_EnOcean
                        ' is defined. Start gets the DEVICE value, not the DEV-NR label, so which
                        ' of the three labels matched does not reach the panel through this call.
                        Case "EnOcean".ToUpper, "Optolina".ToUpper, "Solar-Log".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_EnOcean.EnOcean_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 17
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                ' Same DEVICE handling as the earlier three-argument case:
                                ' uppercased, trimmed, and empty when the key is missing.
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree), access.ReadText("DEVICE", "").ToUpper.Trim)

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

#If Interface_Valvalix_RCC Then
                        ' Compiled only when Interface_Valvalix_RCC is defined; image 15 matches
                        ' the RS232 tab.
                        Case "Valvalix-RCC".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_Valvalix_RCC.RCC_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 15
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

                        ' Always compiled; image 18. Like the two cases after it, it both calls
                        ' setLogChkBox and passes DEVICE to Start.
                        Case "Miele".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_Miele.Miele_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 18
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree), access.ReadText("DEVICE", "").ToUpper.Trim)

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

#If Interface_RalneTo Then
                        ' Compiled only when Interface_RalneTo is defined; image 20, two-argument
                        ' Start after setLogChkBox.
                        Case "ralneTo".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_RalneTo.ralneToMainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 20
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

                        ' Always compiled; image 23, with setLogChkBox and the DEVICE argument.
                        Case "Philips-hue".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_PhilipsHue.PhilipsHue_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 23
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree), access.ReadText("DEVICE", "").ToUpper.Trim)

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

#If Interface_ConradRelay Then
                        ' The label is already uppercase, so ToUpper changes nothing. Compiled
                        ' only when Interface_ConradRelay is defined; image 24.
                        Case "CONRAD-RELAY".ToUpper

                            Try

                                Panels.Add(DirTree, New Interface_ConradRelay.ConradRelay_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 24
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).setLogChkBox()
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree), access.ReadText("DEVICE", "").ToUpper.Trim)

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try
#End If

                        ' Image 0 as in the FSI case, but with no setLogChkBox call, and Start
                        ' gets two arguments.
                        Case "DEMO"

                            Try

                                Panels.Add(DirTree, New Interface_Demo.Demo_MainPanel)

                                TabControl1.TabPages.Add(New System.Windows.Forms.TabPage(System.IO.Path.GetFileName(DirTree)))
                                TabControl1.TabPages(TabControl1.TabCount - 1).ImageIndex = 0
                                TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(Panels(DirTree))

                                Panels(DirTree).Dock = DockStyle.Fill
                                Panels(DirTree).Start(GlobalParameters.HousBaseRoot, System.IO.Path.GetFileName(DirTree))

                            Catch ex As Exception
                                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
                            End Try

                    End Select

                End If

            Next

            ' +++++++++++++++++++++++++
            ' + Julian
            ' +++++++++++++++++++++++++

            Try

                ' Each feature section below follows one pattern. CheckApp is asked for a key; a
                ' true result builds and starts the feature's panel in a fixed container, and any
                ' other result puts a NoFeature placeholder there instead. Each section has its
                ' own Try, so a failing one is reported and the next still runs.
                If CheckApp("$Julian") = True Then

                    ' Dock is set before this panel is added, and Start runs only after it sits in
                    ' Ground_Julian.
                    Dim Julian As New Julian.JulianMainPanel
                    Julian.Dock = DockStyle.Fill
                    Ground_Julian.Controls.Add(Julian)
                    Julian.Start()

                Else

                    ' Placeholder shown instead of the feature. Its Funktion text is built in two
                    ' assignments, the second appending a new line to the first.
                    Dim NoJulian As New NoFeature

                    NoJulian.Funktion.Text = "Julian Funktionen"
                    NoJulian.Funktion.Text = NoJulian.Funktion.Text & vbNewLine & "by Paul Beispiel"

                    Ground_Julian.Controls.Add(NoJulian)
                    NoJulian.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + SONOS
            ' +++++++++++++++++++++++++

            Try

                ' Same gate-and-fill pattern, hosted in Ground_SONOserver.
                If CheckApp("$SONOS") = True Then

                    Dim Sonos As New SONOServer.SONOServer
                    Ground_SONOserver.Controls.Add(Sonos)
                    ' Docked to the top rather than filling, so the panel keeps its own height at
                    ' the top of its container.
                    Sonos.Dock = DockStyle.Top
                    Sonos.Start()

                Else

                    ' The placeholder is added before its text and Dock are set. Here, unlike the
                    ' panel above, it fills the whole container.
                    Dim NoSonos As New NoFeature
                    Ground_SONOserver.Controls.Add(NoSonos)

                    NoSonos.Funktion.Text = "SONOS Integration mit HBM"
                    NoSonos.Funktion.Text = NoSonos.Funktion.Text & vbNewLine & vbNewLine & "Webpage:" & vbNewLine & "www.audio-partner.example"

                    NoSonos.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + eHomeserver
            ' +++++++++++++++++++++++++

            Try

                ' When the eHomeServer symbol is undefined, the panel code below is left out. A
                ' true CheckApp result then leaves Ground_eHomeServer empty, with neither the
                ' panel nor the placeholder added.
                If CheckApp("$eHomeServer") = True Then

#If eHomeServer Then
                    Dim eHome As New eHomeServer.eHomeServer_MainPanel
                    Ground_eHomeServer.Controls.Add(eHome)
                    ' Top docking, as in the section above.
                    eHome.Dock = DockStyle.Top
                    eHome.Start()
#End If

                Else

                    ' Used only when CheckApp returns false; its text is set in two assignments
                    ' and it fills the container.
                    Dim NoeHome As New NoFeature
                    Ground_eHomeServer.Controls.Add(NoeHome)

                    NoeHome.Funktion.Text = "Integration der Bild und Tonserver PRO-STYLER von SpeicherSysteme:" & vbNewLine & "Medienvielfallt - durch intelligenten Medienserver und Steuerung"
                    NoeHome.Funktion.Text = NoeHome.Funktion.Text & vbNewLine & "im Internet: www.media-partner.example"

                    NoeHome.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + HBM-PRESENTE
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Ground_Presente; the working panel fills it and is started after being
                ' added.
                If CheckApp("$HBM-PRESENTE") = True Then

                    Dim HBMPRESENTE As New Presente.PresenteMainPanel
                    Ground_Presente.Controls.Add(HBMPRESENTE)
                    HBMPRESENTE.Dock = DockStyle.Fill
                    HBMPRESENTE.Start()

                Else

                    Dim NoHBMPRESENTE As New NoFeature

                    ' The long text is joined with line continuations; each vbNewLine starts a new
                    ' line in Funktion, and the next assignment appends one more line.
                    NoHBMPRESENTE.Funktion.Text = _
                        "Mehrmedien border-less NotebookPC zur Anzeige der Seiten des Browsers," & vbNewLine & _
                        "Darstellen eines effektvollen Diavortrages (Bilder+Musik)," & vbNewLine & _
                        "zur Anzeige von Videos mit der AVM TV DVB-T Karte," & vbNewLine & _
                        "oder des Desktop, incl. Weiterleitung auf das Multimedia-Panel oder" & vbNewLine & _
                        "TV Wall!" & vbNewLine & _
                        "Befehle und Makros aus 'Rittings eVox' Setupdateien für alle" & vbNewLine & _
                        "deklarierten Geräte werden vermittels IR-Sender geschickt!" & vbNewLine & _
                        "Ablaufsteuerung für Medial-Praesentationen im Netzwerk ist möglich!" & vbNewLine & _
                        "Licht- und Bildblenden-Dimmung wird realisiert." & vbNewLine & _
                        "Bildübertragung per Netzwerk Client zur TV Video-Wall ist möglich!" & vbNewLine & _
                        "Audio-Dimmung per NWS-Audio-Router, Summenwarnung und Status is am Panel sichtbar."
                    NoHBMPRESENTE.Funktion.Text = NoHBMPRESENTE.Funktion.Text & vbNewLine & "im Internet: www.presentation-partner.example"

                    Ground_Presente.Controls.Add(NoHBMPRESENTE)
                    NoHBMPRESENTE.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Visi_Ctrl
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Ground_Visi, using the same fill-and-start order as the section above.
                If CheckApp("$VISI_CTRL") = True Then

                    Dim Vsicontrol As New Visi_Ctrl.VisiCtrlMainPage
                    Ground_Visi.Controls.Add(Vsicontrol)
                    Vsicontrol.Dock = DockStyle.Fill
                    Vsicontrol.Start()

                Else

                    Dim NoVsicontrol As New NoFeature

                    ' Text is built in two assignments; the second adds a blank line before its
                    ' last line.
                    NoVsicontrol.Funktion.Text = "Fernbedienungs-Visualisierung mobiler Geräte: Mobile Devices mit Windows Mobile Betriebssystem" & vbNewLine _
                      & "iPhone-Bedienoberfläche für WLAN- und Netzwerkfähige Prozessoren, oder Handy_Bedienoberflächen, auf PC`s lauffähig."
                    NoVsicontrol.Funktion.Text = NoVsicontrol.Funktion.Text & vbNewLine & vbNewLine & "im Internet: www.mobile-control.example"

                    Ground_Visi.Controls.Add(NoVsicontrol)
                    NoVsicontrol.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + HBM-Status
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Ground_Status.
                If CheckApp("$HBM-Status") = True Then

                    Dim Status As New Status.StatusPanel
                    Ground_Status.Controls.Add(Status)
                    Status.Dock = DockStyle.Fill
                    Status.Start()

                Else

                    Dim NoStatus As New NoFeature
                    ' This first assignment ends with vbNewLine, and the next one appends another
                    ' line break before its own lines, which leaves an empty line between the
                    ' parts.
                    NoStatus.Funktion.Text = "Multimedia und Firmen Status-Info-Panel für Intranet und Internet" & vbNewLine & vbNewLine & "Eigenschaften:" & vbNewLine

                    NoStatus.Funktion.Text = NoStatus.Funktion.Text & "" & vbNewLine & _
                       "Darstellung der Countdowns - TV-Serien, Urlaub, Geburtstage und Events; Eigenschaft mancher PC einen" & vbNewLine & _
                       "Zustand 'schlafen/hibernete' einzunehmen in der der PC unbenutzt Energie spart. Dieser Zustand kann per" & vbNewLine & _
                       "Ihrer Fernbedienung beim einschalten 'aufgeweckt' werden (je nach TechnicAddon- so nennt sich der Adapter" & vbNewLine & _
                       "der den PC aufweckt! Ihres PC`). Somit ist ebenso die Erkennung welcher Status/EventMarker Ihres Rechners" & vbNewLine & _
                       "momentan auf oder off ist integriert; Dies Status- und Eventpanel wird von der Homebase-Manager Software" & vbNewLine & _
                       "die unter Vista/Windows7 einwandfrei funktioniert gesteuert. Es zeigt als Beispiel an: Laufwerkstatus, Stations-" & vbNewLine & _
                       "zugriff, Service-Status, Netzwerkstatus, Firewall & Virenwächterstatus, USB-Sicherer-Entfernen-Status, erhöhter" & vbNewLine & _
                       "Stromverbrauch und warnt, worauf Sie bitte den Rechner erst Ordnungsgemäß herunterfahren müssen. Events sind" & vbNewLine & _
                       "z.B. Gewittersirene erklingen, Alarmanlage. Beim Start des Computers kann die  HBM-Ausgabe zuerst erfolgen, so" & vbNewLine & _
                       "Sie über die Begrüssung per Sprachausgabe Statusmeldungen erhalten die die eventuellen Countdowns, vermissten" & vbNewLine & _
                       "Station oder Warnungen per Lautsprecher als Sprachausgabe bedienen" & vbNewLine & _
                       "im Internet: www.presentation-partner.example"

                    Ground_Status.Controls.Add(NoStatus)
                    NoStatus.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Process-Control
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Panel19; the working panel is added, filled, then started.
                If CheckApp("$Process-Control") = True Then

                    Dim Process As New Process_V1_0.ProcessMainPanel
                    Panel19.Controls.Add(Process)
                    Process.Dock = DockStyle.Fill
                    Process.Start()

                Else

                    Dim NoProcess As New NoFeature

                    NoProcess.Funktion.Text = _
                        "Prozess-Regelung als FUZZY Expertensystem implementiert wie es schon von" & vbNewLine & _
                        "der Firma Siemens von der S5 der S7-Serie bekannt ist. Die Erweiterung über" & vbNewLine & _
                        "Fieldbus-Reglermodule zu 32 Channel AMR Write und Read Module - Profibus" & vbNewLine & _
                        "Feldbus Prozessveriegelung (Lastabwurf) Digital Write Channel Module" & vbNewLine & _
                        "und 8 Channel Temperatur Sensor Digital Read Modul. Dies System der" & vbNewLine & _
                        "Fieldbus-BUS-Extenders ist ab 23.10.2006 über Sylac-Automatic in zwei Versionen" & vbNewLine & _
                        "in Massen verfügbar. Die Version 8Ch Temperatur Read Modul wird in drei (+ 1)" & vbNewLine & _
                        "Ausprägungen geliefert. Als 'Client' mit 4 und einem seperaten Master" & vbNewLine & _
                        "(im Modul integriert), sowie mit 136 Channeln, wovon 8 Temperatur Read" & vbNewLine & _
                        "und 128 Digital Write Channel über die integrierten Statusnet als Redundanz-" & vbNewLine & _
                        "Netzwerk sind. Ab 24.10.2006 öffnet sich das Testsystem der vernetzten" & vbNewLine & _
                        "32 Channel Lastabwurf Ausgänge."
                    NoProcess.Funktion.Text = NoProcess.Funktion.Text & vbNewLine & "im Internet: www.process-partner.example"

                    Panel19.Controls.Add(NoProcess)
                    NoProcess.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Processors
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Panel34. The local name Process is used again here; each declaration
                ' lives only in its own If block, so they do not collide.
                If CheckApp("$Processors") = True Then

                    Dim Process As New Processors.ProcessorsMainPanel
                    Panel34.Controls.Add(Process)
                    Process.Dock = DockStyle.Fill
                    Process.Start()

                Else

                    Dim NoProcessor As New NoFeature

                    NoProcessor.Funktion.Text = "Neue Webseiten der Firma Madus bitte im Internet:"
                    NoProcessor.Funktion.Text = NoProcessor.Funktion.Text & vbNewLine & "www.processors-partner.example"

                    Panel34.Controls.Add(NoProcessor)
                    NoProcessor.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Energie-Efficiency-Meter
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Panel20. CheckApp receives this key string exactly as written here.
                If CheckApp("$Energie-effiency-meter") = True Then

                    Dim EEM As New EnergyEfficiencyMeter.EfficiencyLevelController
                    Panel20.Controls.Add(EEM)
                    EEM.Dock = DockStyle.Fill
                    EEM.Start()

                Else

                    Dim NoEEM As New NoFeature

                    ' The placeholder text is built in two parts joined by a new line.
                    NoEEM.Funktion.Text = _
                        "Integration des Energie-Effizienz-Meters - Kurven der SpickLamp," & vbNewLine & _
                        "des Energiezählers in einem Graph Diagramm zusammengefasst und" & vbNewLine & _
                        "analysiert."
                    NoEEM.Funktion.Text = NoEEM.Funktion.Text & vbNewLine & _
                        "Externe Berechnungs-Möglichkeit als Bsp. Excel um verschiedene" & vbNewLine & _
                        "Kurven und Grafen zu berechnen und zusammen zu führen." & vbNewLine & _
                        "Diverse Grafiken wie z.B. Analog-Uhr Kursanzeiger sind implementiert" & vbNewLine & _
                        "und zeigen den juristisch relevanten Iststand der Vergleichgrößen an."

                    Panel20.Controls.Add(NoEEM)

                    NoEEM.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Alarm
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Panel31, in the same add, fill and start order.
                If CheckApp("$Alarm") = True Then

                    Dim Alarm As New Alarm.AlarmMainPanel
                    Panel31.Controls.Add(Alarm)
                    Alarm.Dock = DockStyle.Fill
                    Alarm.Start()

                Else

                    Dim NoAlarm As New NoFeature

                    NoAlarm.Funktion.Text = "Integration der Alarm-Anlagen Steuerung"
                    NoAlarm.Funktion.Text = NoAlarm.Funktion.Text & " von der Firma Hekatron"

                    Panel31.Controls.Add(NoAlarm)

                    NoAlarm.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Neighborhood-Control
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Panel22.
                If CheckApp("$Neighborhood-Control") = True Then

                    Dim NC As New NeighborhoodControl.NeighborhoodPanel
                    Panel22.Controls.Add(NC)
                    NC.Dock = DockStyle.Fill
                    NC.Start()

                Else

                    Dim NoNC As New NoFeature

                    NoNC.Funktion.Text = _
                        "Neighborhood-Control - Nachbarschaftskontrolle. Das System wird an" & vbNewLine & _
                        "einem Rund-Baumstrang in einem Fachwerksbau wie es im schönen Fachwerk" & vbNewLine & _
                        "Stil von Altgroßmönau der Grafschaft Gilcher zu finden ist erstmals eingesetzt." & vbNewLine & _
                        "Fernsehantenne, Satellitenanlage und Radio-Empfang erlauben Parallelempfang." & vbNewLine & _
                        "Die Nachbarschaftsdienste um mein Haus schauen zu lassen funktionert mit dem" & vbNewLine & _
                        "Unterhaltungsmodul"
                    NoNC.Funktion.Text = NoNC.Funktion.Text & vbNewLine & vbNewLine & "im Internet: www.community-control.example"

                    Panel22.Controls.Add(NoNC)
                    NoNC.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Script-Control
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Panel1.
                If CheckApp("$Script-Control") = True Then

                    Dim Scripts As New ScriptControl.FunctionBcsMain
                    Panel1.Controls.Add(Scripts)
                    Scripts.Dock = DockStyle.Fill
                    Scripts.Start()

                Else

                    Dim NoScripts As New NoFeature

                    NoScripts.Funktion.Text = _
                        "Bedienelement-Aktions-Slust Control." & vbNewLine & _
                        "Ermöglicht die normale Aktion 'Klicken', so wie die erweiterten" & vbNewLine & _
                        "Komfort-Aktionen 'Doppelt-AUS & Doppelt-AN', Linksklick und Dauerklick" & vbNewLine & _
                        "Desweiteren durch Makros in fünf verschiedenen Programmsprachen," & vbNewLine & _
                        "darstellbar. Die Basis ist eine gute Umgebung an der man bauen, sicher" & vbNewLine & _
                        "vor unbefugtem Zugriff (Passwort geschützt) leicht bedienen kann."
                    NoScripts.Funktion.Text = NoScripts.Funktion.Text & vbNewLine & "im Internet: www.script-control.example"

                    Panel1.Controls.Add(NoScripts)
                    NoScripts.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

            ' +++++++++++++++++++++++++
            ' + Statistics
            ' +++++++++++++++++++++++++

            Try

                ' Hosted in Panel30. The key passed to CheckApp differs from the banner wording
                ' above it; only the key string decides which branch runs.
                If CheckApp("$HBM-Statistik") = True Then

                    Dim Statistics As New Statistic.Statistic_MainPanel
                    Panel30.Controls.Add(Statistics)
                    Statistics.Dock = DockStyle.Fill
                    Statistics.Start()

                Else

                    Dim NoStatistics As New NoFeature

                    NoStatistics.Funktion.Text = _
                        "- Statistik Erweiterung für Homebase-Manager -" & vbNewLine & _
                        "Kosten und Stromverbra\-ucher\- Kontroll\- und Aufzeichnungssystem" & vbNewLine & _
                        "lernt den Stromverbrauch von Verbrauchern und steuert die Einschaltzeiten." & vbNewLine & _
                        "Berücksichtigt die unterschiedlichen deutschen Stromtarife." & vbNewLine & _
                        "Demnächst auch Heizung- und Wasserkosten." & vbNewLine & _
                        "(auch wenn keine Enwicklung zur Zeit vorgesehen ist)" & vbNewLine & _
                        "Schaubild mit verschiedenen 3D-Grafen zur Kostenberechnung im Netz." & vbNewLine & _
                        "Homebase-Manager - Relod - lernt zur Zeit so schnell wie online" & vbNewLine & _
                        "Das solle nicht nötig sein! Wir zünden demnächst einmal in München" & vbNewLine & _
                        "die Swift von der NASA für den Reload-für-Afrika. Stromverbrauch" & vbNewLine & _
                        "von mir pro Tag. Eingebunden als HBM-Kostenstelle für Bsp. Afrika, oder" & vbNewLine & _
                        "die Wasserkosten-Erweiterung für Deutsche-Wasser-Versorgung." & vbNewLine & _
                        "Müllkosten, Kühlschrankkosten, und vieleviele mehr." & vbNewLine & _
                        "Die Zukunft der Kosten ist bereits heute verfügbar, Reload-Proggie."
                    NoStatistics.Funktion.Text = NoStatistics.Funktion.Text & vbNewLine & _
                        "Der Excel-Testrechner stammt von Frau Erika Muster" & vbNewLine & _
                        "aus der Statistik Abteilung des Bankengeschäfts im Institut der" & vbNewLine & _
                        "Fa. Sparkasse, damals Gelse- aus Uelzen. Siehe Unten."

                    Panel30.Controls.Add(NoStatistics)
                    NoStatistics.Dock = DockStyle.Fill

                End If

            Catch ex As Exception
                _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
            End Try

        Catch ex As Exception
            ' Catches what escapes the inner handlers, such as failures in the folder scan outside
            ' the per-device Try blocks, and reports it the same way. After that the method
            ' returns, keeping whatever tabs and sections were already built.
            _errorMonitor.RaiseError("MainForm", Err.Number, ex.ToString, ex.Source)
        End Try

    End Sub

End Class
