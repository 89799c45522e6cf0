<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="Subscription.aspx.cs" Inherits="Panels_Computer_Assistants_Subscription_Subscription" %>
<asp:Content ID="Content1" ContentPlaceHolderID="head" Runat="Server">
    <link rel="stylesheet" type="text/css" href="<%=this.Page.ResolveUrl("~/css/altavio-icons.css?rev16382")%>" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

    
    
    <div class="fullSizedBackground hide-xs">
        <div class="image" id="ImageDiv" runat="server">
        </div>
    </div>
     
     <div class="fullSizedBackground hide-sm hide-md hide-lg">
        <div class="image" id="ImageDivMobile" runat="server">
        </div>
    </div>

    <asp:Label ID="Debug" runat="server"></asp:Label>
        
        <div style="width: auto; text-align: center; display: inline-block; margin-top: 5px;" class="center-block">
            <div id="infoPart" runat="server" class="centerChildren" style="">
                <div id="iconDiv" runat="server" class="font-35 " clientidmode="Static" style="height: 50px; margin-top: 40px"></div>
                <div class="clearNoSpace"></div>
                <div class="col-12" style="">
                    <div class="col-12 mb-3">
                        <asp:Label ID="InfoTitle" runat="server" CssClass="font-25 white"></asp:Label>
                    </div>

                    <div class="">
                        <asp:Label ID="InfoText" runat="server" CssClass="" style="color: #ccc;">
                        </asp:Label>
                    </div>

                </div>
            </div>
            <div class="clearNoSpace"></div>
        </div> 
            

            <div class="hide-xs white col-10" style="display: inline-block; vertical-align: middle;">
                <asp:Label runat="server" CssClass="" style="color:#ddd" Text ="<%$ Resources:Resource, SUBSCRIPTION_FUNCTION_LIMITED_TO_PREMIUM %>"></asp:Label> 
            </div>
            
            <div class="col-12 white hide-sm hide-md hide-lg pl-0 pr-0">
                <asp:Label runat="server" style="color:#ddd" Text ="<%$ Resources:Resource, SUBSCRIPTION_FUNCTION_LIMITED_TO_PREMIUM %>"></asp:Label> 
            </div>
        </div>

        <div class="clearMediumSpace"></div>
        <div class="clearsmallSpace"></div>
        
        
        
        <div id="SubscriptionSuspended" runat="server" class="col-12 text-center">
             <asp:Label runat="server" CssClass="font-35 hide-xs" Text="<%$ Resources:Resource, SUBSCRIPTION_PREMIUM_TITLE %>"></asp:Label>
            <asp:Label runat="server" CssClass="font-25 hide-sm hide-md hide-lg" Text="<%$ Resources:Resource, SUBSCRIPTION_PREMIUM_TITLE %>"></asp:Label>
             <div class="clearMediumSpace"></div>
            <div>
                <asp:Label ID="LabelSubscriptionSuspended" runat="server" CssClass="white" Text="<%$ Resources:Resource, SUBSCRIPTION_SUSPENDED_NOT_PAID %>"></asp:Label>
            </div>
            <div class="clearLargeSpace"></div>
              <div id="DivContinueToCheckBillingAddress" runat="server" class="btn button" style="color: #222222; background-color: #bfff2f; border-radius: 8px" onclick="if(console)console.log('show buy form');billingAddressForm();">
            <asp:Label runat="server" Text="<%$ Resources:Resource, SUBSCRIPTION_CHECK_BILLING_ADDRESS %>"></asp:Label>
        </div>

        </div>

          
        
        <div id="SubscriptionSync" runat="server" class="col-12 text-center">
             <asp:Label runat="server" CssClass="font-35 hide-xs" Text="altaVio Infinity Pro"></asp:Label>
            <asp:Label runat="server" CssClass="font-25 hide-sm hide-md hide-lg" Text="altaVio Infinity Pro"></asp:Label>
            <div>
                <asp:Label ID="LabelsnycInvalid" runat="server" CssClass="white" Text="<%$ Resources:Resource, SUBSCRIPTION_SYNC_INVALID %>"></asp:Label>
            </div>
            <div class="clearMediumSpace"></div>
              <asp:Panel ID="Panel1" runat="server" CssClass="mt-2">
            <a href="mailto:support@helpdesk.example?subject=altaVioInfinityProSubscription/Confirm" style="display: block"><div class="btn btn-info"><asp:Label runat="server" Text="<%$ Resources:Resource, SUPPORT_EMAIL_TO_SUPPORT %>"></asp:Label></div></a>
            </asp:Panel>
        </div>

        
        
        <div id="BuyNowPart" runat="server" class="col-12 text-center">
            <asp:Label runat="server" CssClass="font-16" Text="<%$ Resources:Resource, SUBSCRIPTION_PROFIT_NOW %>"></asp:Label>
            <div class="clearMediumSpace"></div>
            <asp:Label runat="server" CssClass="font-35 hide-xs" Text="<%$ Resources:Resource, SUBSCRIPTION_PREMIUM_TITLE %>"></asp:Label>
            <asp:Label runat="server" CssClass="font-25 hide-sm hide-md hide-lg" Text="<%$ Resources:Resource, SUBSCRIPTION_PREMIUM_TITLE %>"></asp:Label>
            <div class="clearMediumSpace"></div>
            <div class="text-center centerChildren">
                <div class="center-entry" style="display: inline-block; vertical-align: middle;">
                    <asp:Label runat="server" CssClass="align-left mr-3 font-20 mt-4 hide-xs" Text="<%$ Resources:Resource, ONLY %>"></asp:Label>
                    <asp:Label runat="server" CssClass="align-left mr-3 font-15 mt-4 hide-sm hide-md hide-lg" Text="<%$ Resources:Resource, ONLY %>"></asp:Label>

                    <asp:Label runat="server" CssClass="align-left mr-3 font-35 hide-xs" >4.90 CHF</asp:Label>
                    <asp:Label runat="server" CssClass="align-left mr-3 font-20 mt-3 hide-sm hide-md hide-lg" >4.90 CHF</asp:Label>

                    <asp:Label runat="server" CssClass="align-left mr-3 font-25 mt-3 hide-xs" > /</asp:Label>
                    <asp:Label runat="server" CssClass="align-left mr-3 font-20 mt-3 hide-sm hide-md hide-lg" > /</asp:Label>

                    <asp:Label runat="server" CssClass="align-left mr-3 font-20 mt-4 hide-xs" Text="<%$ Resources:Resource, MONTH %>"></asp:Label>
                    <asp:Label runat="server" CssClass="align-left mr-3 font-15 mt-4 hide-sm hide-md hide-lg" Text="<%$ Resources:Resource, MONTH %>"></asp:Label>
                </div>
            </div>
            <div class="clearsmallSpace"></div>
        </div>

        
        <div id="ConfirmFreeTrial" runat="server" class="col-12 text-center">
            <asp:Label runat="server" CssClass="font-20" Text="<%$ Resources:Resource, SUBSCRIPTION_THANK_YOU %>"></asp:Label>
            <div class="clearMediumSpace hide-xs"></div>
            <div class="clearsmallSpace hide-sm hide-md hide-lg"></div>
            <div class="text-center centerChildren">
                <asp:Label runat="server" CssClass="align-left mr-3 font-16 mt-4 text-white" Text="<%$ Resources:Resource, SUBSCRIPTION_FREE_TRIAL_DESC_1 %>"></asp:Label>
                <div class="clearsmallSpace"></div>
                <div class="w-100 text-center">
                    <asp:Label runat="server" CssClass="font-16 mt-4 text-white text-center" Text="<%$ Resources:Resource, SUBSCRIPTION_FREE_TRIAL_DESC_2 %>"></asp:Label>
                </div>
            </div>
            <div class="clearLargeSpace hide-xs"></div>
            <div class="clearMediumSpace hide-sm hide-md hide-lg"></div>
            <asp:Button ID="ButtonOkFreeTrial" runat="server" CssClass="btn button" OnClick="ButtonOkFreeTrial_OnClick" style="color: #222222; background-color: #bfff2f; border-radius: 8px" Text="<%$ Resources:Resource, SUBSCRIPTION_FREE_TRIAL_START_NOW %>" />
            <div class="clearsmallSpace"></div>
        </div>
        

        <div class="clearMediumSpace"></div>

        <div id="showBuyForm" runat="server" class="btn button" style="color: #222222; background-color: #bfff2f; border-radius: 8px" onclick="if(console)console.log('show buy form');showBuyForm();">
            <asp:Label runat="server" Text="<%$ Resources:Resource, BUY_NOW %>"></asp:Label>
        </div>
        
           <div id="FreeTrialContainer" runat="server" class="btn" style="">
            <asp:Button ID="FreeTrial" runat="server" CssClass="btn btn-danger" style="color: #111; border-radius: 8px; background-color: #41C9EA;border-color: black" Text="<%$ Resources:Resource, SUBSCRIPTION_90_DAYS_FREE_TRIAL %>" OnClick="FreeTrial_OnClick"/>
        </div>
    
        <div class="clearLargeSpace"></div>
        <div class="clearsmallSpace"></div>
    </div>

    
    <div class="font-color-yellow text-center buyForm" style="">
        <asp:Label runat="server" CssClass="font-25" Text="<%$ Resources:Resource, SUBSCRIPTION_ALTAVIO_CLOUD_PREMIUM %>"></asp:Label>
        <div class="clearMediumSpace"></div>
        <asp:Label runat="server" CssClass="font-20" Text="<%$ Resources:Resource, SUBSCRIPTION_START_NOW %>"></asp:Label>
        <div class="clearsmallSpace"></div>
     
        <asp:Label runat="server" CssClass="font-15 white" Text="<%$ Resources:Resource, SUBSCRIPTION_INSERT_ADDRESS %>"></asp:Label>

        <div class="clearMediumSpace"></div>

        <div class="">
            <asp:Label runat="server" Text="<%$ Resources:Resource, BILLING_ADDRESS %>"></asp:Label>
            <div class="clearsmallSpace"></div>
            <div class="form-control" style="height: auto;">
                <div style="margin-top: 7px">
                    <asp:Label runat="server" CssClass="buyFormLabel" Text="<%$ Resources:Resource, SURNAME %>"></asp:Label>
                    <asp:TextBox ID="TextboxName" runat="server" CssClass="textbox buyTextbox" Placeholder="<%$ Resources:Resource, SURNAME %>"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="valName" runat="server" ControlToValidate="TextboxName" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group1"></asp:RequiredFieldValidator>
                </div>
                 <div style="margin-top: 10px">
                    <asp:Label runat="server" CssClass="buyFormLabel" Text="<%$ Resources:Resource, LASTNAME %>"></asp:Label>
                    <asp:TextBox ID="TextboxLastName" runat="server" CssClass="textbox buyTextbox" Placeholder="<%$ Resources:Resource, LASTNAME %>"></asp:TextBox>
                      <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="TextboxLastName" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group1"></asp:RequiredFieldValidator>
                </div>
                <div style="margin-top: 10px">
                    <asp:Label runat="server" Text="Adresse" CssClass="buyFormLabel"></asp:Label>
                    <asp:TextBox ID="TextboxAddress" runat="server" Text="<%$ Resources:Resource, ADDRESS %>" CssClass="textbox buyTextbox"></asp:TextBox>
                     <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="TextboxAddress" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group1"></asp:RequiredFieldValidator>
                </div>
                <div style="margin-top: 10px">
                    <asp:Label runat="server" Text="<%$ Resources:Resource, POSTAL_CODE %>" CssClass="buyFormLabel"></asp:Label>
                    <asp:TextBox ID="TextboxPostalCode" runat="server" CssClass="textbox buyTextbox" Text="<%$ Resources:Resource, POSTAL_CODE %>"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="TextboxPostalCode" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group1"></asp:RequiredFieldValidator>
                </div>
                 <div style="margin-top: 10px">
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CITY %>" CssClass="buyFormLabel"></asp:Label>
                    <asp:TextBox ID="TextboxLocation" runat="server" CssClass="textbox buyTextbox" Text="<%$ Resources:Resource, CITY %>"></asp:TextBox>
                     <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="TextboxLocation" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group1"></asp:RequiredFieldValidator>
                </div>
                 <div style="margin-top: 10px">
                    <asp:Label runat="server" Text="Land" CssClass="buyFormLabel"></asp:Label>
                    <asp:DropDownList ID="DropDownCountry" runat="server" CssClass="textbox buyTextbox">
                        <asp:ListItem Value="CH" Text="<%$ Resources:Resource, SWITZERLAND %>"></asp:ListItem>
                    </asp:DropDownList>
                      <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" ControlToValidate="DropDownCountry" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group1"></asp:RequiredFieldValidator>
                </div>
                <div class="clearsmallSpace"></div>
            </div>

            <div class="clearMediumSpace"></div>

            <asp:CheckBox ID="AcceptTerms" runat="server" CssClass="AcceptedAgreement" style="margin-right: 10px; margin-left: 0; display: contents" Checked="False" Text="<%$ Resources:Resource, SUBSCRIPTION_TOS %>"/>
            <%--AGB bestätigen --%>
            <asp:CustomValidator ID="CheckBoxRequired" runat="server" EnableClientScript="True"
                   ClientValidationFunction="CheckBoxRequired_ClientValidate" ValidationGroup="Group1"
                   onservervalidate="CheckBoxRequired_ServerValidate">
               <asp:Label runat="server" Text="<%$ Resources:Resource, SUBSCRIPTION_YOU_MUST_ACCEPT %>"></asp:Label>
            </asp:CustomValidator>
              
        </div>

        <div class="clearMediumSpace"></div>
        
        <asp:Button ID="ConfirmSubscription" runat="server" CssClass="btn button" style="color: #222222; background-color: #bfff2f; border-radius: 8px" Text="<%$ Resources:Resource, SUBSCRIPTION_SUBSCRIBE_NOW %>" OnClick="ConfirmSubscription_OnClick" ValidationGroup="Group1"/>
            
        
        <div class="clearMediumSpace"></div>
        <div>
            <asp:Label ID="checkBoxAGB" runat="server" CssClass="font-10" Text="<%$ Resources:Resource, SUBSCRIPTION_TOS_PART1 %>"></asp:Label>
            <asp:Label runat="server" CssClass="font-10">&nbsp;</asp:Label>
            <a class="white font-10" style="cursor: pointer" onclick="openAgbWindow();"><asp:Label runat="server" Text="<%$ Resources:Resource, SUBSCRIPTION_TOS_PART2 %>"></asp:Label> </a>
             <asp:Label runat="server" CssClass="font-10">&nbsp;</asp:Label>
            <asp:Label runat="server" CssClass="font-10" Text="<%$ Resources:Resource, SUBSCRIPTION_TOS_PART3 %>"></asp:Label>
        </div>

        </div>

    </div>
    
    
     <div class="font-color-yellow text-center semiTransBackground checkBillingAddress" style="top: -175%; opacity: 0.3">
        <asp:Label runat="server" CssClass="font-25" Text="<%$ Resources:Resource, SUBSCRIPTION_ALTAVIO_CLOUD_PREMIUM %>"></asp:Label>
        <div class="clearMediumSpace"></div>
        <div class="clearsmallSpace"></div>
      
        <asp:Label runat="server" CssClass="font-15 white" Text="<%$ Resources:Resource, SUBSCRIPTION_CHECK_ADDRESS %>"></asp:Label>

        <div class="">
            <asp:Label runat="server" CssClass="buyFormLabel" Text="<%$ Resources:Resource, SURNAME %>"></asp:Label>
            <asp:TextBox ID="TextboxNameBilling" runat="server" CssClass="textbox buyTextbox" Placeholder="<%$ Resources:Resource, SURNAME %>"></asp:TextBox>
            <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" ControlToValidate="TextboxNameBilling" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group2"></asp:RequiredFieldValidator>
        </div>
         <div style="margin-top: 10px">
            <asp:Label runat="server" CssClass="buyFormLabel" Text="<%$ Resources:Resource, LASTNAME %>"></asp:Label>
            <asp:TextBox ID="TextboxLastNameBilling" runat="server" CssClass="textbox buyTextbox" Placeholder="<%$ Resources:Resource, LASTNAME %>"></asp:TextBox>
              <asp:RequiredFieldValidator ID="RequiredFieldValidator7" runat="server" ControlToValidate="TextboxLastNameBilling" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group2"></asp:RequiredFieldValidator>
        </div>
        <div style="margin-top: 10px">
            <asp:Label runat="server" Text="Adresse" CssClass="buyFormLabel"></asp:Label>
            <asp:TextBox ID="TextboxAddressBilling" runat="server" Text="<%$ Resources:Resource, ADDRESS %>" CssClass="textbox buyTextbox"></asp:TextBox>
             <asp:RequiredFieldValidator ID="RequiredFieldValidator8" runat="server" ControlToValidate="TextboxAddressBilling" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group2"></asp:RequiredFieldValidator>
        </div>
        <div style="margin-top: 10px">
            <asp:Label runat="server" Text="Plz" CssClass="buyFormLabel"></asp:Label>
            <asp:TextBox ID="TextboxPostalCodeBilling" runat="server" CssClass="textbox buyTextbox" Text="<%$ Resources:Resource, POSTAL_CODE %>"></asp:TextBox>
            <asp:RequiredFieldValidator ID="RequiredFieldValidator9" runat="server" ControlToValidate="TextboxPostalCodeBilling" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group2"></asp:RequiredFieldValidator>
        </div>
         <div style="margin-top: 10px">
            <asp:Label runat="server" Text="<%$ Resources:Resource, CITY %>" CssClass="buyFormLabel"></asp:Label>
            <asp:TextBox ID="TextboxLocationBilling" runat="server" CssClass="textbox buyTextbox" Text="<%$ Resources:Resource, CITY %>"></asp:TextBox>
             <asp:RequiredFieldValidator ID="RequiredFieldValidator10" runat="server" ControlToValidate="TextboxLocationBilling" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group2"></asp:RequiredFieldValidator>
        </div>
         <div style="margin-top: 10px">
            <asp:Label runat="server" Text="Land" CssClass="buyFormLabel"></asp:Label>
            <asp:DropDownList ID="DropDownCountryBilling" runat="server" CssClass="textbox buyTextbox">
                <asp:ListItem Value="CH" Text="<%$ Resources:Resource, SWITZERLAND %>"></asp:ListItem>
            </asp:DropDownList>
              <asp:RequiredFieldValidator ID="RequiredFieldValidator11" runat="server" ControlToValidate="DropDownCountryBilling" ErrorMessage="*Required" ForeColor="Red" ValidationGroup="Group2"></asp:RequiredFieldValidator>
        </div>
        
        <div class="clearsmallSpace"></div>
    </div>

    <div class="clearMediumSpace"></div>

    <asp:Button ID="ChangeBillingAddressBtn" runat="server" CssClass="btn button" style="color: #222222; background-color: #bfff2f; border-radius: 8px" Text="<%$ Resources:Resource, SUBSCRIPTION_CHANGE_BILLING_ADDRESS %>" OnClick="ChangeBillingAddressBtn_OnClick" ValidationGroup="Group2"/>
    <asp:Panel ID="mailToSupport" runat="server" CssClass="mt-5">
            <a href="mailto:support@helpdesk.example?subject=Subscription/Abo" style="display: block"><div class="btn btn-info"><asp:Label runat="server" Text="<%$ Resources:Resource, SUPPORT_EMAIL_TO_SUPPORT %>"></asp:Label></div></a>
            </asp:Panel>

</asp:Content>
