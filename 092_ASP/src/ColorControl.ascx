<%@ Control Language="C#" Inherits="UserControls_Config_ColorControl" %>

<script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jscolor/jscolor.js?rev16382") %>" ></script>
<asp:TextBox ID="TextBoxColor" runat="server" Width="80px" class="color" ToolTip="<%$ Resources:Resource, COLOR_PICKER %>" />
