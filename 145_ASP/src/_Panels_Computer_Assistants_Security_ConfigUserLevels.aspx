<%@ Page Title='' Language='C#' MasterPageFile='~/Masterpages/Mp_Main.master' Inherits='Panels_Computer_Assistants_Security_ConfigUserLevels' CodeFile="Panels_Computer_Assistants_Security_ConfigUserLevels.aspx.cs" %>

<%@ register src='~/UserControls/Config/ConfigTabControl.ascx' tagname='ConfigTabControl' tagprefix='ConfigTabControl' %>
<%@ register src='~/UserControls/Config/ConfigRowControl.ascx' tagname='ConfigRowControl' tagprefix='ConfigRowControl' %>
<%@ register src='~/UserControls/Config/ConfigRowSecurityLevelControl.ascx' tagname='ConfigRowSecurityLevelControl' tagprefix='ConfigRowSecurityLevelControl' %>
<%@ register src='~/UserControls/Button.ascx' tagname='Button' tagprefix='Button' %>

<%@ MasterType VirtualPath="~/Masterpages/Mp_Main.master" %>
<%@ Import NameSpace='InterfacesAndClasses' %>

<asp:Content ID='contentBody' ContentPlaceHolderID='body' Runat='server'>

<ConfigTabControl:ConfigTabControl ID='ConfigTabMediaVideo' runat='server'
                                   HideSaveButton='true'
                                   Tab='<%$ Resources:Resource, VIDEO %>'
                                   Title='<%$ Resources:Resource, CONFIG_USER_LEVEL_VIDEO_TITLE %>'>
    <Content>
    </Content>
</ConfigTabControl:ConfigTabControl>

<ConfigTabControl:ConfigTabControl ID='ConfigTabInfoPanel' runat='server'
                                   HideSaveButton='true'
                                   Tab='<%$ Resources:Resource, INFORMATION %>'
                                   Title='<%$ Resources:Resource, CONFIG_USER_LEVEL_INFORMATION_TITLE %>'>
    <Content>
        <ConfigRowControl:ConfigRowControl runat='server' IsBold='true' Title='<%$ Resources:Resource, CONFIG_USER_RIGHT_SHOW %>' />
        <asp:PlaceHolder ID='PlaceHolderInfoPanelShow' runat='server' />
        <ConfigRowControl:ConfigRowControl runat='server' IsBold='true' Title='<%$ Resources:Resource, CONFIG_USER_RIGHT_OTHER %>' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='InfoPanel_Add' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='InfoPanel_Edit' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='InfoPanel_Delete' />
        <ConfigRowControl:ConfigRowControl runat='server'
                                           Title='<%$ Resources:Resource, CONFIG_USER_LEVEL_DEFAULT_RIGHTS %>'
                                           Subtitle='<%$ Resources:Resource, CONFIG_USER_LEVEL_INFORMATION_RIGHTS_RESET_DESC %>'>
            <Content>
                <Button:Button ID='ButtonInfoPanelReset' runat='server'
                               Width='150' Height='40'
                               Text='<%$ Resources:Resource, BUTTON_RESET %>'
                               OnClick='ButtonInfoPanelResetClicked' />
            </Content>
        </ConfigRowControl:ConfigRowControl>
    </Content>
</ConfigTabControl:ConfigTabControl>

<ConfigTabControl:ConfigTabControl runat='server'>
    <Content>
        <ConfigRowControl:ConfigRowControl runat='server' IsBold='true' Title='<%$ Resources:Resource, SYSTEM %>' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='System_Show' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='System_Edit' />
        <ConfigRowControl:ConfigRowControl runat='server' IsBold='true' Title='<%$ Resources:Resource, CONFIG_USER_LEVEL_INTERFACES %>' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Interface_Show' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Interface_Edit' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Interface_Add' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Interface_Delete' />
        <ConfigRowControl:ConfigRowControl runat='server' IsBold='true' Title='<%$ Resources:Resource, CONFIG_USER_LEVEL_DEVICES %>' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Device_Show' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Device_Edit' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Device_Add' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Device_Delete' />
        <ConfigRowControl:ConfigRowControl runat='server' IsBold='true' Title='<%$ Resources:Resource, FUNCTIONS %>' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Function_Show' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Function_Edit' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Function_Add' />
        <ConfigRowSecurityLevelControl:ConfigRowSecurityLevelControl runat='server' UserRightName='Function_Delete' />
        <ConfigRowControl:ConfigRowControl runat='server' IsBold='true' Title='<%$ Resources:Resource, HOUSEBASE_TYPE_DEVICE_CONTROL_LONG %>' />
    </Content>
</ConfigTabControl:ConfigTabControl>

</asp:Content>
