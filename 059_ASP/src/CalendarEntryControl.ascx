<%@ Control Language="C#" AutoEventWireup="true" CodeFile="CalendarEntryControl.ascx.cs" Inherits="Panels_Computer_Assistants_Calendar_CalendarEntryControl" %>
<table>
	<tr>
		<td>
			<asp:HiddenField runat="server" ID="HiddenFieldP1" value=""/>
			<asp:HiddenField runat="server" ID="HiddenFieldP2" value=""/>
			<asp:HiddenField runat="server" ID="HiddenFieldP3" value=""/>
			<asp:HiddenField runat="server" ID="HiddenFieldP4" value=""/>
			<asp:HiddenField runat="server" ID="HiddenFieldP5" value=""/>
		</td>
	</tr>
	<tr>
		<td>
			<asp:TextBox runat="server" ID="TextBoxDate" 
				Width="200px"></asp:TextBox>
		</td>
	</tr>
	<tr>
		<td>
			<asp:ListBox runat="server" ID="ListBoxHour" Rows="1" CssClass="edit-list"></asp:ListBox>
		</td>
		<td>
			<asp:ListBox runat="server" ID="ListBoxMinute" Rows="1" CssClass="edit-list"></asp:ListBox>
		</td>
		<td>
			<asp:ListBox runat="server" ID="ListBoxFunctions" Rows="1" OnSelectedIndexChanged="ListBoxFunctionsIndexChanged" CssClass="edit-list"
				AutoPostBack="True"></asp:ListBox>
		</td>
		<td>
			<visi:button runat="server" ID="ButtonParameter" Type="EditList" AlternateText="Parameter bearbeiten" 
				OnClick="ButtonParameterClicked" />
		</td>
		<td>
			<visi:button runat="server" ID="ButtonDelete" Type="RemoveEntry" AlternateText="Eintrag löschen" 
				OnClick="ButtonDeleteClicked" />
		</td>
	</tr>
</table>
