Imports System.Globalization
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The page class ASP.NET makes from ~/Panels/Computer/Assistants/RemoteAccess/RemoteSopport.aspx
    ''' (016_part/src/RemoteSopport.aspx, class Panels_Computer_Assistants_RemoteAccess_Default),
    ''' written from that markup: Mono has no Visual Basic compiler to make it when the page is
    ''' served.
    ''' </summary>
    Public Class panels_computer_assistants_remoteaccess_remotesopport_aspx
        Inherits Global.Panels_Computer_Assistants_RemoteAccess_Default

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/RemoteAccess/RemoteSopport.aspx"
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ' The labels of the markup, in order: CONNECTION, CONFIG_SUPPORT_SUPPORT_CENTER,
        ' CONFIG_MSG_ERR_NO_CONNECTION, BUTTON_TURN_OFF, REMOTE_SUPPORT, BUTTON_TURN_ON, REMOTE_SUPPORT.
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_remoteaccess_remotesopport_aspx)
            InitializeCulture()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            For Each key As String In New String() {"CONNECTION", "CONFIG_SUPPORT_SUPPORT_CENTER", "CONFIG_MSG_ERR_NO_CONNECTION", "BUTTON_TURN_OFF", "REMOTE_SUPPORT", "BUTTON_TURN_ON", "REMOTE_SUPPORT"}
                Dim label As New Label()
                label.ApplyStyleSheetSkin(Me)
                label.Text = Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture)
                parser.AddParsedSubObject(label)
            Next
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbLf & vbLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbLf & vbLf & "<html>" & vbLf & "<head>" & vbLf & "    <title></title>" & vbLf & "</head>" & vbLf & "<body link=""#000000"" vlink=""#000000"" alink=""#000000"">" & vbLf)

            Dim HouseBasePath = Visi2Helper.HouseBasePath

            Dim Header As String = Resources.Resource.CONFIG_SUPPORT

            InterfacesAndClasses.HouseBaseAccess.CheckAndMake(HouseBasePath & "\System\RemoteSupport", True)
            Dim RemoteSupport As New InterfacesAndClasses.HouseBaseAccess(HouseBasePath & "\System\RemoteSupport")
            Dim Support As New InterfacesAndClasses.HouseBaseAccess(HouseBasePath)

            Dim CMD As String = If(Request.QueryString("CMD"), "").Trim.ToUpper()
            Dim DialProtocol As String

            If CMD = "START".ToUpper Then

                DialProtocol =
                "RasDial """ & RemoteSupport.ReadText("RasEntry", "Support") & """ """ &
                RemoteSupport.ReadText("Username", "Support") & """ """ &
                RemoteSupport.ReadText("Passwort", "Support") & """"
                RemoteSupport.WriteText("Status", "Started")
                RemoteSupport.WriteText("DialProtocol", DialProtocol.Replace(RemoteSupport.ReadText("Passwort", "Support"), "[Password]") + Chr(13) + Chr(10))
                InterfacesAndClasses.HelperFunctions.CallProcess("CMD.Exe", "/c " & DialProtocol & ">>""" & HouseBasePath & "\System\RemoteSupport\DialProtocol.txt""")

            ElseIf CMD = "STOP".ToUpper Then

                DialProtocol = "RasDial """ & RemoteSupport.ReadText("RasEntry", "Support") & """ /DISCONNECT "
                RemoteSupport.WriteText("Status", "Stoped")
                RemoteSupport.WriteText("DialProtocol", DialProtocol + Chr(13) + Chr(10))
                InterfacesAndClasses.HelperFunctions.CallProcess("CMD.Exe", "/c " & DialProtocol & ">>""" & HouseBasePath & "\System\RemoteSupport\DialProtocol.txt""")

            End If

            __w.Write(vbLf & vbLf & "<div style=""font-family: Arial; font-weight: bold; color: #AAAAAA"">" & vbLf & "    &nbsp;")
            __w.Write(Header)
            __w.Write("<TABLE Class=bgcolorffffff id=Table1 width=""679"" style=""width:679px"">" & vbLf & "            <TR>" & vbLf & "                <TD Class=bgcolorffffff width=""124"" height=16>" & vbLf & "                    ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(": </TD>" & vbLf & "                <TD Class=bgcolorffffff width=""543"" height=16>" & vbLf & "                    <iframe width=""550"" height=500 marginheight=""0"" marginwidth=""0"" FRAMEBORDER=""NO"" SCROLLING=""AUTO"" SRC=""")
            __w.Write(Server.UrlEncode(RemoteSupport.HauseBasePath & "\DialProtocol.txt"))
            __w.Write("""></iframe>" & vbLf & "                </TD>" & vbLf & "            </TR>" & vbLf & "            <TR>" & vbLf & "                <TD colspan=""2"" valign=""top"">" & vbLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(": </TD>" & vbLf & "            </TR>" & vbLf & vbLf & "            <TR>" & vbLf & "                <TD colspan=""2"" valign=""top"">" & vbLf & "                    <iframe FRAMEBORDER=""NO"" width=""679"" height=75% id=""SPCenter"" SRC=""")
            __w.Write(Server.UrlEncode(RemoteSupport.ReadText("URLSupportCenter", "Support")))
            __w.Write("?FUID=")
            __w.Write(Support.ReadText("FUID", "NoFUID"))
            __w.Write("&Time=")
            __w.Write(Now().ToString("yyyyMMddHHmmss"))
            __w.Write(" "">" & vbLf & "                        ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbLf & "                    </iframe>" & vbLf & "                </TD>" & vbLf & "            </TR>" & vbLf & vbLf & vbLf & "            <TR>" & vbLf & "                <TD >&nbsp;</TD>" & vbLf & "                <TD>&nbsp;</TD>" & vbLf & "            </TR>" & vbLf & vbLf & "            ")
            If RemoteSupport.ReadText("Status", "").ToUpper.Trim = "Started".ToUpper Then
                __w.Write(vbLf & "            <TR>" & vbLf & "                <TD colspan=""2"">" & vbLf & "                    <TD>" & vbLf & "                        <button style=""width: 300;"" onclick='document.location.href=""RemoteSopport.aspx?CMD=Stop"";'>")
                parameterContainer.Controls(3).RenderControl(__w)
                __w.Write("<br/>" & vbLf & "                            ")
                parameterContainer.Controls(4).RenderControl(__w)
                __w.Write(vbLf & "                        </button>" & vbLf & "                    </TD>" & vbLf & "                </TR>" & vbLf & vbLf & "            ")
            Else
                __w.Write(vbLf & "            <TR>" & vbLf & "                <TD colspan=""2"">" & vbLf & "                    <TD>" & vbLf & "                        <button style=""width: 300;"" onclick='document.location.href=""RemoteSopport.aspx?CMD=Start"";'>")
                parameterContainer.Controls(5).RenderControl(__w)
                __w.Write("<br/>" & vbLf & "                            ")
                parameterContainer.Controls(6).RenderControl(__w)
                __w.Write(vbLf & "                        </button>&nbsp;&nbsp;" & vbLf & "                    </TD>" & vbLf & "                </TR>" & vbLf & vbLf & vbLf & "            ")
            End If
            __w.Write(vbLf & vbLf & vbLf & "        </Table>" & vbLf & "    </Form>" & vbLf & vbLf & "    <script language=""javascript"">" & vbLf & "        window.setTimeout(""document.location.href='RemoteSopport.aspx?CMD=Show&Time=")
            __w.Write(Now())
            __w.Write(";SPCenter.document.location.refresh();'"", 10000);" & vbLf & "    </script>" & vbLf & vbLf & "</font>" & vbLf & "</Body>" & vbLf & "</HTML>" & vbLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Request.ValidateInput()
        End Sub
    End Class
End Namespace
