<%@ Control Language="C#" AutoEventWireup="true" CodeFile="MeteoGraph.ascx.cs" Inherits="Panels_Computer_Assistants_SetMeteo_MeteoGraph" %>
<%@ Register Src="~/UserControls/GraphControl.ascx" TagPrefix="uc" TagName="GraphControl" %>

<div class="HiddenFieldMeteo">
    <asp:HiddenField ID="HiddenMeteo" runat="server" />
</div>

<div class="MainMeter noselect">
    <uc:GraphControl ID="Graph" runat="server" />
</div>
