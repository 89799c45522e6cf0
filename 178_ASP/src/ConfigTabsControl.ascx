<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Config_ConfigTabsControl" %>

<asp:HiddenField ID="BackAds" runat="server" />

<div id="DivMain" runat="server" class="config">
    <div id="tabs" data-currenttab="0" style="position:relative">
        <ul>
            <asp:PlaceHolder ID="PlaceHolderLiEntries" runat="server"></asp:PlaceHolder>
        </ul>
        <asp:PlaceHolder ID="PlaceHolderContent" runat="server"></asp:PlaceHolder>
        <!-- Not possible to use LanguageFile tag, since the class EntryControlBase must derive Control instead of UserControl -->
    </div>
</div>
