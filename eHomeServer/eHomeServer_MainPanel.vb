''' <summary>
''' Sets up a panel of gateway controls when Start is called: the local gateway is docked at the top
''' and started first. Next, a handset gateway and then a mail gateway are each created only if the
''' house base directory exists and a boolean setting read from it is true. The class for each
''' gateway is picked from a text setting, and the control is added to this panel, started and
''' shown. Each stage has its own Try, so a failure is reported through the shared ErrorHandle and
''' the later stages still run.
''' </summary>
Public Class eHomeServer_MainPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shared by every instance of the panel; Start calls its Start before any RaiseError.
    ''' </summary>
    Private Shared ErrorHandle As New InterfacesAndClasses.ErrorPointer("", "")

    ''' <summary>
    ''' Typed as Object, so the Dock, start and Show calls made on it are late-bound and resolved at
    ''' run time; it stays Nothing unless Start creates a gateway.
    ''' </summary>
    Public EHomeServer_HandyGateway As Object
    Public EHomeServer_MailGateway As Object


    Public Sub Start()
        ErrorHandle.Start()
        Try
            Me.AutoScroll = True

            Try
                LocalGateway1.Dock = DockStyle.Top
                LocalGateway1.BringToFront()
                LocalGateway1.Start()
            Catch ex As Exception
                ' Only the local gateway stage is abandoned here; handset and mail setup still
                ' follow.
                ErrorHandle.RaiseError("", Err.Number, ex.ToString, ex.Source)
            End Try

            Try
                If System.IO.Directory.Exists(InterfacesAndClasses.GlobalParameters.HousBaseRoot + "") Then
                    Dim HouseBaseAccess As New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot + "")
                    If HouseBaseAccess.ReadBooleanText("", "") Then
                        ' Lowercased and trimmed so the match ignores case and surrounding spaces;
                        ' any unmatched value falls back to the Nokia class.
                        Dim HandyType = HouseBaseAccess.ReadText("", "").ToLower.Trim
                        If HandyType = "".ToLower Then
                            EHomeServer_HandyGateway = New eHomeServer_HandyGateway_Nokia
                        ElseIf HandyType = "".ToLower Then
                            EHomeServer_HandyGateway = New eHomeServer_HandyGateway_StdPDU
                        Else
                            EHomeServer_HandyGateway = New eHomeServer_HandyGateway_Nokia
                        End If
                        EHomeServer_HandyGateway.Dock = DockStyle.Top
                        ' Added to Controls before start() and Show(), so the gateway already has
                        ' its parent when it starts.
                        Me.Controls.Add(EHomeServer_HandyGateway)
                        EHomeServer_HandyGateway.start()
                        EHomeServer_HandyGateway.Show()
                    End If
                End If
            Catch ex As Exception
                ErrorHandle.RaiseError("", Err.Number, ex.ToString, ex.Source)
            End Try

            Try
                If System.IO.Directory.Exists(InterfacesAndClasses.GlobalParameters.HousBaseRoot + "") Then
                    Dim HouseBaseAccess As New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot + "")
                    If HouseBaseAccess.ReadBooleanText("", "") Then
                        Dim MailType = HouseBaseAccess.ReadText("", "").ToLower.Trim
                        If MailType = "".ToLower Then
                            EHomeServer_MailGateway = New MailGateway_Std_SMTP_POP
                        Else
                            EHomeServer_MailGateway = New MailGateway_Std_SMTP_POP
                        End If
                        EHomeServer_MailGateway.Dock = DockStyle.Top
                        Me.Controls.Add(EHomeServer_MailGateway)
                        EHomeServer_MailGateway.start()
                        EHomeServer_MailGateway.Show()
                    End If
                End If
            Catch ex As Exception
                ErrorHandle.RaiseError("", Err.Number, ex.ToString, ex.Source)
            End Try
        Catch ex As Exception
            ErrorHandle.RaiseError("", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

End Class
