<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetScene.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetScene" %>


<div runat="server" id="ScenePanel" >

    <uc:Button color="transparent"  iconsize="25 25" height="50" ID="SceneButton" runat="server"/>

</div>
