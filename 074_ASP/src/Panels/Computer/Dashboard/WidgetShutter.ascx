<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetShutter.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetShutter" %>

<div runat="server" id="ShutterPanel" >

    <div class="align-left" style="width: 40px">
        <uc:Button icon="tmi-pulldown" color="transparent" iconsize="25 25" width="40" height="50" ID="ButtonUp" runat="server"/>
    </div>

    <div class="align-left" style="width: 50px">
        <uc:Button clientclick="" iconx="0" icon="tmi-shutter-0" color="transparent" iconsize="25 25" width="43" height="50" ID="ButtonStop" runat="server"/>
    </div>
    <div class="align-left" style="width: 40px">
        <uc:Button icon="tmi-pullup"  color="transparent" iconsize="25 25" width="40" height="50" ID="ButtonOn" runat="server"/>
    </div>
     
  

    
    

</div>
