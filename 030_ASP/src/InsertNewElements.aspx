<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="InsertNewElements.aspx.cs" Inherits="Panels_Computer_Assistants_InsertElement_InsertNewElements" %>

<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>
<%@ Reference Control="~/Panels/Computer/Assistants/InsertElement/TalriLinCard.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/InsertElement/HueCard.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/InsertElement/OblerioCard.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/InsertElement/CelloCard.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/InsertElement/ManualCard.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/InsertElement/FoundDevice.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/InsertElement/InsertTalriLinDevice.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" Runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= this.Page.ResolveUrl("~/css/altavio-add.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

    <asp:HiddenField ID="InsertNewElementsHiddenMap" runat="server" ClientIDMode="Static"/>
    <asp:HiddenField ID="InsertNewElementsHiddenPosX" runat="server" ClientIDMode="Static"/>
    <asp:HiddenField ID="InsertNewElementsHiddenPosY" runat="server" ClientIDMode="Static"/>

    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20">Neues Gerät</asp:Label> 
        <div class="w-100 m-3 gradientLine-long"></div>
    </div>
    <div class="clearMediumSpace"></div>

    <div style="position: absolute; top: 8px; left: 12px;">
        <uc1:BootstrapButton runat="server" ClientIDMode="Static" ID="ButtonBack" Height="40" Color="transparent" TextColor="aaa" Text='<%$ Resources: Resource, BUTTON_BACK_SPECIAL_CHAR%>'/>
    </div>

    <div class="cardContainer">
        <asp:PlaceHolder ID="PlaceHolderCards" runat="server"></asp:PlaceHolder>
    </div>
    

    
    <div id="DivInsertTalriLinDevices" runat="server" class="mt-2 col-12">
        <div class="clearLargeSpace"></div>

        
        <div class="w-100 inline-center mt-3" style="text-align: center">
            <asp:Label runat="server" class="font-20 mb-3" Text='<%$ Resources: Resource, MAP_ADD_INSERT_TALRILIN_DEVICE %>'></asp:Label>
            <br/><br/>
            Um ein neues Gerät hinzuzufügen klicken Sie bitte auf das Element, das hinzugefügt werden soll. 
            <asp:PlaceHolder ID="NewTalriLinDevices" runat="server"></asp:PlaceHolder>
         </div>
    </div>

    <div class="clearLargeSpace"></div>

    
    <div id="DivAlreadyFoundDevicesNavigation" runat="server" class="mt-2 col-12">

        
        <div class="w-100 inline-center mt-3" style="text-align: center">
            <asp:Label runat="server" class="font-20 mb-3" Text='<%$ Resources: Resource, MAP_ADD_ALREADY_FOUND_TITLE %>'></asp:Label>
            <br/><br/>
            Wählen sie den gewünschten Modus aus: Unerfahrene NutzerInnen sollten im Standardmodus die Geräte hinzufügen, da andere Geräte bereits auf der Karte gefunden wurden. Fortgeschrittene NutzerInnen können den Experten-Modus auswählen und manuell Geräte ohne Zuhilfenahme eines Geräte-Scans hinzufügen.
            <div class="showInAdvancedMode">
                <div id="BtnBasic" runat="server" style="background-color: #BFFF2F; color: black;" class="btn btn-default" onclick="showBasic();return false;">
                    <asp:Literal runat="server" Text="Mehrere einfügen" />
                </div>
                
            </div>
            <div class="showInBasicMode">
                <div id="BtnExpert" runat="server" class="btn btn-default" onclick="showExpert();return false;">
                    <asp:Literal runat="server" Text="Mehrere einfügen" />
                </div>
                
            </div>
            <div id="BtnShowAllDevices" runat="server" class="btn btn-sm">Alle Geräte einblenden</div>
            <br/><br/>
            Es wurden bereits Geräte im Gebäude gefunden und auf der Karte platziert. 
            Klicken Sie auf das Symbol, um das entsprechende Gerät als aktuell auszuwählen.
            <div class="clearMediumSpace"></div>
            <asp:PlaceHolder ID="FoundDevices" runat="server"></asp:PlaceHolder>
        </div>
        

        <div class="clearMediumSpace"></div>

        <div class="w-100 inline-center mt-3">
            <div class="showInAdvancedMode">
                <div id="BtnInsertDevices" runat="server" class="btn btn-default" onclick="CallInsertDeviceForAllSelected();return false;">
                    <asp:Literal runat="server" Text="Ausgewählte Geräte einfügen" />
                </div>
                
            </div>
        </div>
    </div>
    

    <script type="text/javascript">
        var svgEye;
        var svgMapEye;
        document.addEventListener("DOMContentLoaded", function(event) { 
            svgEye = document.querySelector("#svguse_path3218-2");
            svgMapEye = document.querySelector("#svguse_path3218")
            
            
            if(_activeMode == allowExpert)
                svgMapEye.setAttributeNS('http://www.w3.org/2000/svg','xlink:href',"#svgEye");
            if(_activeMode == allowBasic)
                svgMapEye.setAttributeNS('http://www.w3.org/2000/svg','xlink:href',"#svgEyeSlash");
        
            svgEye.setAttributeNS('http://www.w3.org/2000/svg','xlink:href',"#svgEye");
        });
        // resize iframe (parent page)
        if (parent.DesignIFrameByIndex != undefined)
            parent.DesignIFrameByIndex(1);
        
        function CallInsertDeviceForAllSelected() {
            var ids = GetDeviceIdsForSelectedCards();
            for(iID = 0; iID < ids.length; iID++) {
                var arrStrIPChannel = ids[iID].split('_');
                UserControlMethodParam("btnNewElementMulti~" + arrStrIPChannel[0] + "~" + arrStrIPChannel[1], 
                    true, "UserControlMethodResponse ('NewDevice~OK') ", "UserControlMethodResponse ('NewDevice~Fail')");
            }
        }
        
                    
        function showBasic() {
            _activeMode = allowBasic;
            changeMode();
            $(svgMapEye).attr('xlink:href', "#svgEyeSlash");
        }

        function showExpert() {
            _activeMode = allowExpert;
            changeMode();
            $(svgMapEye).attr('xlink:href', "#svgEye");
        }
        
        function changeShowAllDevices() {
            _showAllDevices = !_showAllDevices;
            if(_showAllDevices) {
                $(svgEye).attr('xlink:href', "#svgEye");
            } else {
                $(svgEye).attr('xlink:href', "#svgEyeSlash");
            }
        }
        
    </script>
</asp:Content>
