<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_LogAndRecord_ConfigRecord"
%><%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc3" TagName="ConfigRowControl"
%><%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl" TagPrefix="uc2"
%><uc2:ConfigTabControl runat="server" id="RecTab">
    <Content>

        <%--说明--%><uc3:ConfigRowControl runat="server" ID="DescriptionRow" Visible="true" Title="<%$ Resources:Resource, DESCRIPTION %>">
            <Content>
                <asp:TextBox ID ="DescriptionTextBox" runat="server"
                    Width="300px" Height="30px"></asp:TextBox>
            </Content>
        </uc3:ConfigRowControl>

        <%--路径--%><uc3:ConfigRowControl runat="server" ID="DataPathRow" Visible="true" Title="<%$ Resources:Resource, PATH %>">
            <Content>
                <asp:TextBox ID ="PathTextBox" runat="server"
                    Width="300px" Height="30px"></asp:TextBox>
            </Content>
        </uc3:ConfigRowControl>


    </Content>
</uc2:ConfigTabControl>
