<%@ Control Language="C#" AutoEventWireup="true" CodeFile="GraphControl.ascx.cs" Inherits="UserControls_GraphControl" %>
<%@ Register Src="~/UserControls/AnimatedListElements.ascx" TagPrefix="uc" TagName="AnimatedListElements" %>

<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/graph/morris.css?rev16382") %>"/>

<div class="HiddenSelectedTimeFrameContainer">
    <asp:HiddenField ID="HiddenSelectedTimeFrame" runat="server" />
</div>



<div class="graphMain" style="height: 350px;">
    
    <asp:UpdatePanel ID="GraphUpdatePanel" runat="server" ChildrenAsTriggers="true" UpdateMode="Conditional">
        <ContentTemplate>

            <h5>
                <asp:Label ID="LabelX" runat="server" CssClass="labelX"></asp:Label>
            </h5>

            <div id="chartArea" style="height: 250px; width: 100%; display: inline-flex; min-width: 300px; float: left;"></div>

            <div style="float: left; margin-top: 195px;">
                <h5>
                    <asp:Label ID="LabelY" runat="server"></asp:Label>
                </h5>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>


    <div style="clear: both; height: 30px;"></div>

    
    <asp:Panel ID="AnimatedPanel" runat="server" CssClass="AnimatedSlider" Width="700px" style="visibility: visible; position: absolute; top: 00px;">
        <uc:AnimatedListElements ID="AnimatedSelectTimeSpan" runat="server" />
    </asp:Panel>

    <div>
        <img id="AniamtedLoading" runat="server" alt="" src="~/Theme/Symbols/loading_animated.gif" style="width: 80px; height: 80px; opacity: 0.5; margin: auto; position: absolute; top: 0; left: 0; bottom: 0; right: 0;" />
    </div>

</div>
