<%@ Page Inherits="Panels_Mobile_Assistants_WakeUpConfig" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" CodeFile="WakeUpConfig.aspx.cs" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="altavio" TagName="Button" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="altavio" TagName="Slider" %>
<%@ Register Src="~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx" TagPrefix="altavio" TagName="WeekControl" %>

<asp:Content ContentPlaceHolderID="head" ID="ContentHead" runat="Server">
     <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382") %>"/> 
</asp:Content>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" ID="Content" runat="Server">
    <script type="text/javascript">

        function pageLoad()
        {
            initPropertiesVisibility();
        }

        function initPropertiesVisibility() {
            var state = $('#<%= ShowProperties.ClientID %>').val();
            if (state == 'block') {
                $('#<%= DivSettings.ClientID %>').css('display', 'block');
            } else {
                $('#<%= DivSettings.ClientID %>').css('display', 'none');
            }
        }

        function toggleProperties() {

            var state = $('#<%= ShowProperties.ClientID %>').val();
            if (state == 'block') {
                $('#<%= ShowProperties.ClientID %>').val('none');
            } else {
                $('#<%= ShowProperties.ClientID %>').val('block');
            }

            initPropertiesVisibility();
        }
    </script>

    <div id="pdatitle" runat="server" style="text-align:center;margin-top:20px;font-family:robotoregular;font-size:20px;"></div>
    <br />

    <asp:UpdatePanel runat="server" ID="UpdatePanel">
        <ContentTemplate>
            <asp:HiddenField runat="server" ID="ShowProperties" Value="none" />

            <div runat="server" style="width:280px;margin-left:auto;margin-right:auto">
                <div style="margin-left:auto;margin-right:auto;float:left">
                    <altavio:Button runat="server" ID="ButtonEnable" Type="Press" OnClick="ButtonEnableClicked" Width="137" PressColor="Green" PressTextColor="EEEEEE" TextSize="14" SimpleMode="true" Text='<%$ Resources:Resource,BUTTON_ACTIVATED %>' />
                </div>
                <div style="margin-left:auto;margin-right:auto;float:right">
                    <altavio:Button runat="server" ID="ButtonDisable" Type="Press" OnClick="ButtonDisableClicked" Width="137" PressColor="Red" PressTextColor="EEEEEE" TextSize="14" SimpleMode="true" Text='<%$ Resources:Resource,BUTTON_DEACTIVATED %>' />
                </div>

                <div style="width:280px;clear:both;float:left;padding-top:10px">
                    <altavio:WeekControl runat="server" ID="Week" ButtonHeight="35" ButtonWidth="35" Margin="2" />
                </div>

                <div style="clear:both;float:left; padding-top: 10px">
                    <asp:Label runat="server" ID="LabelTime" Width="280px" Style="font-size:80px;text-align:center;color:#54B17A;font-family:Arial;font-weight:bold">08 : 25</asp:Label>
                </div>

                <div style="width:280px;clear:both;float:left;padding-top:0px">
                    <div style="width:40px;float:left">
                        <altavio:Button runat="server" ID="ButtonHoursMinus" OnClick="ButtonHoursMinusClicked" Width="39" Height="39" Color="000000" Symbol="tmi-chevron-down" TextSize="16" />
                    </div>
                    <div style="width:40px;float:left">
                        <altavio:Button runat="server" ID="ButtonHoursPlus" OnClick="ButtonHoursPlusClicked" Width="39" Height="39" Color="000000" Symbol="tmi-chevron-up" TextSize="16" />
                    </div>

                    <div style="width:40px;float:right">
                        <altavio:Button runat="server" ID="ButtonMinutesPlusPlus" OnClick="ButtonMinutesPlusPlusClicked" Width="39" Height="39" Color="000000" Symbol="tmi-double-chevron-up" TextSize="16" />
                    </div>
                    <div style="width:40px;float:right">
                        <altavio:Button runat="server" ID="ButtonMinutesPlus" OnClick="ButtonMinutesPlusClicked" Width="39" Height="39" Color="000000" Symbol="tmi-chevron-up" TextSize="16" />
                    </div>
                    <div style="width:40px;float:right">
                        <altavio:Button runat="server" ID="ButtonMinutesMinus" OnClick="ButtonMinutesMinusClicked" Width="39" Height="39" Color="000000" Symbol="tmi-chevron-down" TextSize="16" />
                    </div>
                    <div style="width:40px;float:right">
                        <altavio:Button runat="server" ID="ButtonMinutesMinusMinus" OnClick="ButtonMinutesMinusMinusClicked" Width="39" Height="39" Color="000000" Symbol="tmi-double-chevron-down" TextSize="16" />
                    </div>
                </div>

                <div style="width:280px;clear:both;float:left;padding-top:10px">
                    <div style="margin-left:auto;margin-right:auto;float:left">
                        <altavio:Button runat="server" ID="ButtonSnooze" OnClick="ButtonSnoozeClicked" Width="180" Height="70" Color="Green" TextSize="14" Text='<%$ Resources:Resource,BUTTON_SNOOZE %>' />
                    </div>
                    <div style="margin-left:auto;margin-right:auto;float:right">
                        <altavio:Button runat="server" ID="ButtonOff" OnClick="ButtonOffClicked" Width="90" Height="70" Color="Red" TextSize="14" Text='<%$ Resources:Resource,BUTTON_OFF %>' />
                    </div>
                </div>

                <div style="width:280px;clear:both;float:left;padding-top:20px;text-align:center">
                    <div>
                        <asp:Label runat="server" ID="LabelVolume" Text='<%$ Resources:Resource,CONFIG_ALARM_CLOCK_VOLUME %>' />
                    </div>
                    <div style="margin-top:5px">
                        <altavio:Slider runat="server" ID="SliderVolume" OnClick="SliderVolumeClicked" Width="280" StepVal="10" />
                    </div>
                </div>

                <div style="width:280px;clear:both;float:left;padding-top:20px">
                    <altavio:Button runat="server" ID="ButtonShowHideProperties" OnClientClick="toggleProperties(); return false;" Width="280" Height="30" Text='<%$ Resources:Resource,CONFIG_ADVANCED_SETTINGS %>' />
                    <div id="DivSettings" runat="server">

                        <div style="margin-top:10px;text-align:center">
                            <asp:Label runat="server" ID="LabelDesc" Text='<%$ Resources:Resource,DESCRIPTION %>' />
                        </div>
                        <div style="width:280px;margin-top:5px">
                            <asp:TextBox runat="server" ID="TextBoxDescription" Width="275" />
                        </div>
                        
                        <div style="margin-top:10px;text-align:center">
                            <asp:Label runat="server" ID="LabelSnoozeTime" Text='<%$ Resources:Resource,BUTTON_SNOOZE %>' />
                        </div>
                        <div style="width:280px;margin-top:5px">
                            <asp:ListBox runat="server" ID="ListBoxSnoozeTime" Rows="1" SelectionMode="Single" Width="280" Style="font-size:larger">
                                <asp:ListItem Value="2" Text="2 Minuten" />
                                <asp:ListItem Value="4" Text="4 Minuten" />
                                <asp:ListItem Value="5" Text="5 Minuten" />
                                <asp:ListItem Value="6" Text="6 Minuten" />
                                <asp:ListItem Value="7" Text="7 Minuten" />
                                <asp:ListItem Value="8" Text="8 Minuten" />
                                <asp:ListItem Value="9" Text="9 Minuten" />
                                <asp:ListItem Value="10" Text="10 Minuten" />
                                <asp:ListItem Value="12" Text="12 Minuten" />
                                <asp:ListItem Value="15" Text="15 Minuten" />
                                <asp:ListItem Value="20" Text="20 Minuten" />
                                <asp:ListItem Value="25" Text="25 Minuten" />
                                <asp:ListItem Value="30" Text="30 Minuten" />
                            </asp:ListBox>
                        </div>
                        
                        <div style="margin-top:10px;text-align:center">
                            <asp:Label runat="server" ID="LabelTube" Text='<%$ Resources:Resource,CONFIG_TAB_AUDIO_ZONE %>' />
                        </div>
                        <div style="width:280px;margin-top:5px">
                            <asp:ListBox runat="server" ID="ListBoxTube" OnSelectedIndexChanged="ListBoxTubeChanged" AutoPostBack="true" Rows="1" SelectionMode="Single" Width="280" Style="font-size:larger" />
                        </div>
                        
                        <div id="DivSettingsFavorite" runat="server">
                            <div style="margin-top:10px;text-align:center">
                                <asp:Label runat="server" ID="LabelFavorites" Text='<%$ Resources:Resource,FAVORITES %>' />
                            </div>
                            <div style="width:280px;margin-top:5px">
                                <asp:ListBox runat="server" ID="ListBoxFavorites" Rows="1" SelectionMode="Single" Width="280" Style="font-size:larger" />
                            </div>
                        </div>

                        <div id="DivSettingsRadio" runat="server">
                            <div style="margin-top:10px;text-align:center">
                                <asp:Label runat="server" ID="LabelRadio" Text='<%$ Resources:Resource,RADIO %>' />
                            </div>
                            <div style="width:280px;margin-top:5px">
                                <asp:ListBox runat="server" ID="ListBoxRadio" OnSelectedIndexChanged="ListBoxRadioChanged" AutoPostBack="true" Rows="1" SelectionMode="Single" Width="280" Style="font-size:larger" />
                            </div>
                        </div>

                        <div id="DivSettingsPlaylist" runat="server">
                            <div style="margin-top:10px;text-align:center">
                                <asp:Label runat="server" ID="LabelPlaylist" Text='<%$ Resources:Resource,PLAYLIST %>' />
                            </div>
                            <div style="width:280px;margin-top:5px">
                                <asp:ListBox runat="server" ID="ListBoxPlaylist" OnSelectedIndexChanged="ListBoxPlaylistChanged" AutoPostBack="true" Rows="1" SelectionMode="Single" Width="280" Style="font-size:larger" />
                            </div>
                        </div>

                        <div id="DivSettingsSound" runat="server">
                            <div style="margin-top:10px;text-align:center">
                                <asp:Label runat="server" ID="LabelSound" Text='<%$ Resources:Resource,CONFIG_TIMESWITCH_CHOICE_TUNE %>' />
                            </div>
                            <div style="width:280px;margin-top:5px">
                                <asp:ListBox runat="server" ID="ListBoxSound" OnSelectedIndexChanged="ListBoxSoundChanged" AutoPostBack="true" Rows="1" SelectionMode="Single" Width="280" Style="font-size:larger" />
                            </div>
                        </div>
                        
                        <div style="margin-top:10px;float:right">
                            <altavio:Button runat="server" ID="ButtonDelete" OnClick="ButtonDeleteClicked" Color="Red" Width="120" Height="30" TextSize="13" Text='<%$ Resources:Resource,CONFIG_ALARM_CLOCK_DELETE %>' />
                        </div>

                        <div style="margin-top:10px;float:right">
                            <altavio:Button runat="server" ID="ButtonCancel" OnClientClick="toggleProperties();" OnClick="ButtonCancelClicked" Width="105" Height="30" Color="Red" Text='<%$ Resources:Resource,BUTTON_CANCEL %>' />
                            <altavio:Button runat="server" ID="ButtonSave" OnClick="ButtonSaveClicked" Width="105" Height="30" Color="Green" Text='<%$ Resources:Resource,BUTTON_SAVE %>' />
                        </div>

                    </div>
                </div>
                
                <div style="width:280px;clear:both;float:left;padding-top:20px;padding-bottom:20px">
                    <altavio:Button runat="server" ID="ButtonBack" OnClick="ButtonBack_OnClick" Width="50" Height="30" Symbol="tmi-arrow-left" />
                </div>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
