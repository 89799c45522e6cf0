<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigTabGroupControl.ascx.cs" Inherits="Panels_Computer_Assistants_Groups_ConfigTabGroupControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowEmptyControl.ascx" TagPrefix="uc" TagName="ConfigRowEmptyControl" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpOneTextBox.ascx" TagPrefix="uc" TagName="PopUpOneTextBox" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx" TagPrefix="uc" TagName="PopUpDisplayReferences" %>

<uc:ConfigTabControl runat="server" ID="ConfigTabGroup" Tab="" Title="" HideSaveButton="false">
    <Content>
       
        <asp:HiddenField runat="server" ID="HiddenFieldIndex" />
        <asp:HiddenField runat="server" ID="HiddenFieldNew" />
        <asp:HiddenField runat="server" ID="HiddenFieldShouldUpdate" />
        <asp:HiddenField runat="server" ID="HiddenFieldShouldSave" />


        <div class="groups-VerticalPanel">
            <asp:Panel runat="server" ID="LabelMainPanel" class="Right">

                <asp:Panel runat="server" ID="LabelContainer1" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete1" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                        <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp1" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>

                    </div>
                </asp:Panel>

                <asp:Panel runat="server" ID="LabelContainer2" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete2" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                        <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp2" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>
                <asp:Panel runat="server" ID="LabelContainer3" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete3" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                         <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp3" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>
                <asp:Panel runat="server" ID="LabelContainer4" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete4" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                         <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp4" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>
                <asp:Panel runat="server" ID="LabelContainer5" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete5" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                         <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp5" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>
                <asp:Panel runat="server" ID="LabelContainer6" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete6" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                        <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp6" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>
                <asp:Panel runat="server" ID="LabelContainer7" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete7" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                        <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp7" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>
                <asp:Panel runat="server" ID="LabelContainer8" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete8" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                        <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp8" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>
                <asp:Panel runat="server" ID="LabelContainer9" Visible="false" class="LabelContainer">
                    <div class="DeleteContainer">
                        <div class="Delete">
                            <uc:Button runat="server" ID="Delete9" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" SymbolColor="red" OnClick="Delete_OnClick" />
                        </div>
                        <div class="InfoDiv">
                            <uc:Button runat="server" ID="ShowPopUp9" OnClientClick="$('.loading').fadeIn(200);" Width="40" Height="40" Symbol="tmi-info" Tooltip="<%$ Resources:Resource, Resource.CONFIG_BUTTON_DISPLAY_REFERENCES %>" OnClick="ShowPopUp_OnClick" />
                        </div>
                    </div>
                </asp:Panel>

            </asp:Panel>
            <asp:Panel runat="server" ID="AddControl" class="Add">
                <uc:Button runat="server" ID="AddNewGroup" Text="" Symbol="tmi-plus" Height="250" Width="50" Tooltip="<%$ Resources:Resource, BUTTON_ADD_NEW_GROUP %>" OnClick="AddNewGroup_OnClickAdd" />
            </asp:Panel>
        </div>


        <uc:ConfigRowEmptyControl runat="server">
            <Content>

                <asp:HiddenField runat="server" ID="hidScroll" ClientIDMode="Static" />
                <asp:Panel runat="server" ID="EntriesPanel" CssClass="groups-entry-Container EntriesPanel" EnableViewState="true" ClientIDMode="Static" onscroll="fScroll(this);">

                    <div runat="server" id="DivEntriesNone" style="height: 100px;" visible="false">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_CALENDAR_NO_ENTRIES %>" />
                    </div>

                    <asp:PlaceHolder runat="server" ID="EntriesPlaceholder" />
                </asp:Panel>
            </Content>
        </uc:ConfigRowEmptyControl>


        <uc:ConfigRowEmptyControl runat="server" ID="Navigation" Visible="false">
            <Content>

                <div style="float: left; margin-top: 10px; margin-left: 5px; width: 300px"> 
                    <asp:Label runat="server" Text="Navigation" style="font-family: robotoregular;" />
                </div>

                <div style="float: left">
                    <uc:Button runat="server" ID="ButtonLeft" Text="<" Height="50" Width="60" OnClick="MoveIndexLeft_OnClick" />
                </div>
                <div style="float: right">
                    <uc:Button runat="server" ID="ButtonRight" Text=">" Height="50" Width="60" OnClick="MoveIndexRight_OnClick" />
                </div>

            </Content>
        </uc:ConfigRowEmptyControl>

        
        <uc:PopUpOneTextBox runat="server" ID="PopUpNewGroupEntry" Title="<%$ Resources:Resource, BUTTON_ADD_NEW_GROUP %>" Description="<%$ Resources:Resource, DESCRIPTION %>" OnEventSaveClicked="SaveNewGroup_OnClick" />
        
        <uc:PopUpDisplayReferences runat="server" ID="ReferancePopUp" PopUpVisible="false" />
        
    </Content>
</uc:ConfigTabControl>
