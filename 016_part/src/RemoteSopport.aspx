<%@ Page Language="VB" AutoEventWireup="false" CodeFile="RemoteSopport.aspx.vb" Inherits="Panels_Computer_Assistants_RemoteAccess_Default" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html>
<head>
    <title></title>
</head>
<body link="#000000" vlink="#000000" alink="#000000">
<%

    Dim HouseBasePath = Visi2Helper.HouseBasePath

    Dim Header As String = Resources.Resource.CONFIG_SUPPORT

    InterfacesAndClasses.HouseBaseAccess.CheckAndMake(HouseBasePath & "\System\RemoteSupport", True)
    Dim RemoteSupport As New InterfacesAndClasses.HouseBaseAccess(HouseBasePath & "\System\RemoteSupport")
    Dim Support As New InterfacesAndClasses.HouseBaseAccess(HouseBasePath)

    Dim CMD As String = If(Request.QueryString("CMD"), "").Trim.ToUpper()
    Dim DialProtocol As String

    If CMD = "START".ToUpper Then

      DialProtocol = _
      "RasDial """ & RemoteSupport.ReadText("RasEntry", "Support") & """ """ & _
      RemoteSupport.ReadText("Username", "Support") & """ """ & _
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
%>

<div style="font-family: Arial; font-weight: bold; color: #AAAAAA">
    &nbsp;<% =Header%><TABLE Class=bgcolorffffff id=Table1 width="679" style="width:679px">
            <TR>
                <TD Class=bgcolorffffff width="124" height=16>
                    <asp:Label Text="<%$ Resources:Resource, CONNECTION%>" runat=server/>: </TD>
                <TD Class=bgcolorffffff width="543" height=16>
                    <iframe width="550" height=500 marginheight="0" marginwidth="0" FRAMEBORDER="NO" SCROLLING="AUTO" SRC="<% =Server.UrlEncode(RemoteSupport.HauseBasePath & "\DialProtocol.txt")%>"></iframe>
                </TD>
            </TR>
            <TR>
                <TD colspan="2" valign="top">
                    <asp:Label Text="<%$ Resources:Resource, CONFIG_SUPPORT_SUPPORT_CENTER%>" runat=server/>: </TD>
            </TR>

            <TR>
                <TD colspan="2" valign="top">
                    <iframe FRAMEBORDER="NO" width="679" height=75% id="SPCenter" SRC="<%=Server.UrlEncode(RemoteSupport.ReadText("URLSupportCenter", "Support"))%>?FUID=<%=Support.ReadText("FUID", "NoFUID")%>&Time=<%=Now().ToString("yyyyMMddHHmmss")%> ">
                        <asp:Label Text="<%$ Resources:Resource, CONFIG_MSG_ERR_NO_CONNECTION%>" runat=server/>
                    </iframe>
                </TD>
            </TR>


            <TR>
                <TD >&nbsp;</TD>
                <TD>&nbsp;</TD>
            </TR>

            <% If RemoteSupport.ReadText("Status", "").ToUpper.Trim = "Started".ToUpper Then %>
            <TR>
                <TD colspan="2">
                    <TD>
                        <button style="width: 300;" onclick='document.location.href="RemoteSopport.aspx?CMD=Stop";'><asp:Label Text="<%$ Resources:Resource, BUTTON_TURN_OFF%>" runat=server/><br/>
                            <asp:Label Text="<%$ Resources:Resource, REMOTE_SUPPORT%>" runat=server/>
                        </button>
                    </TD>
                </TR>

            <% Else%>
            <TR>
                <TD colspan="2">
                    <TD>
                        <button style="width: 300;" onclick='document.location.href="RemoteSopport.aspx?CMD=Start";'><asp:Label Text="<%$ Resources:Resource, BUTTON_TURN_ON%>" runat=server/><br/>
                            <asp:Label Text="<%$ Resources:Resource, REMOTE_SUPPORT%>" runat=server/>
                        </button>&nbsp;&nbsp;
                    </TD>
                </TR>


            <% End If%>


        </Table>
    </Form>

    <script language="javascript">
        window.setTimeout("document.location.href='RemoteSopport.aspx?CMD=Show&Time=<% =Now() %>;SPCenter.document.location.refresh();'", 10000);
    </script>

</font>
</Body>
</HTML>
