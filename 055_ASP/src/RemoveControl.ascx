<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="RemoveControl.ascx.cs" Inherits="UserControls_FunctionWizard_RemoveControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc1" TagName="Button" %>
<uc1:Button runat="server" ID="Remove" Symbol="Assistant/Programm_Assistent_Delete_icon.png" Opaque="5" Height="50" Width="50" OnClick="ButtonOnClick" />
