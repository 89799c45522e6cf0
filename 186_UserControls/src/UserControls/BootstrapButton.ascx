<%@ Control Language="C#" AutoEventWireup="true" CodeFile="BootstrapButton.ascx.cs" Inherits="UserControls.BootstrapButton" %>

<div>
    <div >
        <div runat="server" id="LabelAnzeige" class="esi-icon" style="font-size:20px; color:#ffffff; cursor:pointer" onclick="<%=OnClick %>" >
        </div>
