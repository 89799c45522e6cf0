/*
 * Builds the controls for two tabs of a panel-item edit page: a button tab and a frame tab. Each
 * tab holds titled rows, and the rows hold text boxes, labels, program editors, a yes/no switch
 * and a button; a checkbox and a text box for an image are built as well. Tab and row builders
 * create a user control, store it in a page field and hand it a Content template whose builder
 * method adds the children later. They then run InitializeAsUserControl and set the ID and
 * captions, which are read from the global resource set "Resource". Content builders append
 * children with AddParsedSubObject, with whitespace literals between them, so the order of calls
 * fixes the order of the rendered output. Builders of plain web controls attach the page and its
 * skin before setting their own properties, and every builder of a control with an ID also writes
 * that control to a page field, where the page's other code finds it.
 */
namespace ASP
{
    using System;
    using System.Resources;
    using System.Web;
    using System.Web.DynamicData;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.DataVisualization.Charting;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    #line 1 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    
    #line default
    #line hidden
    
    #line 2 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Data.SqlClient;
    
    #line default
    #line hidden
    
    #line 3 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    
    #line default
    #line hidden
    
    #line 4 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Data.Common;
    
    #line default
    #line hidden
    
    #line 5 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Web.Configuration;
    
    #line default
    #line hidden
    
    #line 6 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Web.Script.Serialization;
    
    #line default
    #line hidden
    
    #line 7 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Web.Script.Services;
    
    #line default
    #line hidden
    
    #line 8 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Runtime.Serialization.Json;
    
    #line default
    #line hidden
    
    #line 9 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Web.Services.Protocols;
    
    #line default
    #line hidden
    
    #line 10 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Security.Cryptography;
    
    #line default
    #line hidden
    
    #line 11 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Web.Hosting;
    
    #line default
    #line hidden
    
    #line 12 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    
    #line default
    #line hidden
    
    #line 13 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Linq.Dynamic;
    
    #line default
    #line hidden
    
    #line 14 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
    using System.Drawing;
    
    #line default
    #line hidden
    using System.Web.Profile;
    using System.Web.UI.HtmlControls.Adapters;
    using System.Web.UI.WebControls.Adapters;
    using System.Web.UI.WebControls.WebParts.Adapters;
    using System.Web.UI.HtmlControls.Adapters;
    
    
    public partial class panels_computer_panel_edititem_aspx : Panels_Computer_Panel_EditItem, System.Web.IHttpHandler {
        
        /// <summary>
        /// Creates the ButtonOpacity text box that control78 places third in the transparency row.
        /// Like every builder here it is marked DebuggerNonUserCode, so the debugger steps over it
        /// when only user code is being debugged.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlButtonOpacity() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
        #line 60 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The page field is set before any property, so it already refers to this instance. If
            // the row's template is built more than once, the field refers to the most recently
            // built box.
            this.ButtonOpacity = @__ctrl;
            
        #line default
        #line hidden
            // TemplateControl links the box to this page as its containing template, and this
            // happens before the skin step.
            @__ctrl.TemplateControl = this;
            // The page's stylesheet-theme skin is applied first. The ID and Width assignments that
            // follow therefore overwrite any value the skin set for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
        #line 60 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ButtonOpacity";
            
        #line default
        #line hidden
            
        #line 60 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // A Unit of type Pixel renders as a CSS width of 100px, whatever the width of the row
            // around it.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the description label that closes the transparency row. It has no ID and no page
        /// field, so other code can reach it only through its parent's child controls.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control81() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // FontUnit wraps a 9-point Unit, so the label renders with a font size of 9pt
            // regardless of the inherited size.
            @__ctrl.Font.Size = new System.Web.UI.WebControls.FontUnit(new System.Web.UI.WebControls.Unit(9, System.Web.UI.WebControls.UnitType.Point));
            
        #line 63 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // GetGlobalResourceObject looks the key up in the global "Resource" set for the
            // current UI culture. A missing key returns null, and Convert.ToString turns null into
            // an empty string, so the label shows nothing instead of throwing.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TRANSPARENCY_DESC"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content builder for the transparency row, wrapped in a CompiledTemplateBuilder by
        /// __BuildControlConfigRowButtonTransperency. It fills the container it receives with four
        /// controls in order: the control79 label, the control80 label, ButtonOpacity and the
        /// control81 label, each placed after a whitespace literal.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control78(System.Web.UI.Control __ctrl) {
            // Children are added through IParserAccessor.AddParsedSubObject, which appends each
            // one to the container in call order. A container that does not implement
            // IParserAccessor would make this cast throw InvalidCastException.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 58 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Whitespace literals keep the line breaks and indentation between the controls, so
            // the rendered HTML keeps the same spacing. Dropping them would run the elements
            // together in the output.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        System.Web.UI.WebControls.Label __ctrl1;
             // Each child is built just before it is added, so building and insertion follow the
             // same order.
             __ctrl1 = this.__BuildControl__control79();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 61 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        System.Web.UI.WebControls.Label __ctrl2;
             __ctrl2 = this.__BuildControl__control80();
            __parser.AddParsedSubObject(__ctrl2);

            
        #line 62 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        System.Web.UI.WebControls.TextBox __ctrl3;
             // ButtonOpacity comes third here, between the control80 label and the description
             // label. Moving this block changes where the box appears in the row.
             __ctrl3 = this.__BuildControlButtonOpacity();
            __parser.AddParsedSubObject(__ctrl3);

            
        #line 64 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        System.Web.UI.WebControls.Label __ctrl4;
             __ctrl4 = this.__BuildControl__control81();
            __parser.AddParsedSubObject(__ctrl4);

            
        #line 65 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The closing literal is indented less than the others, matching the end of the row's
            // content. After it nothing more is added to the container.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates the transparency row. Its children are not built here: Content receives a
        /// CompiledTemplateBuilder around control78, which runs only when the row instantiates its
        /// Content template into a container.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowButtonTransperency() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            
        #line 57 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The row is stored in its page field before configuration, so the field is set even
            // if a later resource lookup fails.
            this.ConfigRowButtonTransperency = @__ctrl;
            
        #line default
        #line hidden
            
        #line 57 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Content is assigned before InitializeAsUserControl, so the template is already in
            // place when the row control initializes against this.Page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control78);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 57 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The ID and Title are set after InitializeAsUserControl has attached the control to
            // the page.
            @__ctrl.ID = "ConfigRowButtonTransperency";
            
        #line default
        #line hidden
            
        #line 57 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The row title comes from the TRANSPARENCY resource key and becomes an empty string
            // if the key is missing.
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "TRANSPARENCY"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the program editor inside the link-on-click row. This control has no Content
        /// template and receives only property values after it is initialized against the page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlButtonLinkOnClickPrg() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            
        #line 69 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Storing the editor in ButtonLinkOnClickPrg lets page code read or set its program
            // after the row's template has been built.
            this.ButtonLinkOnClickPrg = @__ctrl;
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 69 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ButtonLinkOnClickPrg";
            
        #line default
        #line hidden
            
        #line 69 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.HideTestButton = true;
            
        #line default
        #line hidden
            
        #line 69 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // PrgReturnType is set to the literal "string". The same three settings
            // (HideTestButton, PrgReturnType and the ID pattern) are repeated in
            // ButtonCallOnClickPrg and PrgEditURL, so a change meant for all three editors must be
            // made in each builder.
            @__ctrl.PrgReturnType = "string";
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content builder for the link-on-click row: it adds ButtonLinkOnClickPrg as the only
        /// child between two whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control82(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 67 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        // The local is declared as UserControls_Config_PrgEditControl while the builder returns
        // usercontrols_config_prgeditcontrol_ascx. The assignment compiles only because the
        // returned type converts to the declared one, and AddParsedSubObject receives that same
        // object.
        UserControls_Config_PrgEditControl __ctrl1;
             __ctrl1 = this.__BuildControlButtonLinkOnClickPrg();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 71 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates the link-on-click row. Content wraps control82, so its single editor is built
        /// only when the template is instantiated, and the Title comes from
        /// CONFIG_PANEL_ON_CLICK_LINK.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowButtonLinkOnClick() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            
        #line 66 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ConfigRowButtonLinkOnClick = @__ctrl;
            
        #line default
        #line hidden
            
        #line 66 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // As in the other rows, the template is attached before InitializeAsUserControl runs.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control82);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 66 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ConfigRowButtonLinkOnClick";
            
        #line default
        #line hidden
            
        #line 66 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_ON_CLICK_LINK"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the editor inside the call-on-click row, with the same hidden test button and
        /// "string" return type as ButtonLinkOnClickPrg but stored in its own field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlButtonCallOnClickPrg() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            
        #line 75 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ButtonCallOnClickPrg = @__ctrl;
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 75 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ButtonCallOnClickPrg";
            
        #line default
        #line hidden
            
        #line 75 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.HideTestButton = true;
            
        #line default
        #line hidden
            
        #line 75 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.PrgReturnType = "string";
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content builder for the call-on-click row: it adds only ButtonCallOnClickPrg, surrounded
        /// by whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control83(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 73 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        UserControls_Config_PrgEditControl __ctrl1;
             __ctrl1 = this.__BuildControlButtonCallOnClickPrg();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 77 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates the call-on-click row, titled from CONFIG_PANEL_ON_CLICK_CALL, whose content
        /// comes from control83 on template instantiation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowButtonCallOnClick() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            
        #line 72 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ConfigRowButtonCallOnClick = @__ctrl;
            
        #line default
        #line hidden
            
        #line 72 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control83);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 72 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ConfigRowButtonCallOnClick";
            
        #line default
        #line hidden
            
        #line 72 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_ON_CLICK_CALL"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the button tab. It adds nine rows in a fixed order: ConfigRow1, ConfigRow2,
        /// then the rows for button image, pressed, control lamp, blink, transparency, link on
        /// click and call on click. For the transparency, link and call rows, only the row controls
        /// are made here; their inner controls come later through their own Content templates.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control39(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 9 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Blank-line literals between rows reproduce the vertical spacing in the rendered tab.
            // Only their whitespace content differs, not their role.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl1;
             __ctrl1 = this.__BuildControlConfigRow1();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 17 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl2;
             __ctrl2 = this.__BuildControlConfigRow2();
            __parser.AddParsedSubObject(__ctrl2);

            
        #line 27 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl3;
             __ctrl3 = this.__BuildControlConfigRowButtonImage();
            __parser.AddParsedSubObject(__ctrl3);

            
        #line 35 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n      \r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl4;
             __ctrl4 = this.__BuildControlConfigRowButtonPressed();
            __parser.AddParsedSubObject(__ctrl4);

            
        #line 43 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl5;
             __ctrl5 = this.__BuildControlConfigRowButtonControllamp();
            __parser.AddParsedSubObject(__ctrl5);

            
        #line 53 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl6;
             __ctrl6 = this.__BuildControlConfigRowButtonBlink();
            __parser.AddParsedSubObject(__ctrl6);

            
        #line 54 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl7;
             // The transparency row is seventh; the link and call rows that follow depend on this
             // position for their place in the rendered list.
             __ctrl7 = this.__BuildControlConfigRowButtonTransperency();
            __parser.AddParsedSubObject(__ctrl7);

            
        #line 66 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl8;
             __ctrl8 = this.__BuildControlConfigRowButtonLinkOnClick();
            __parser.AddParsedSubObject(__ctrl8);

            
        #line 77 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
        #line default
        #line hidden

        // The call-on-click row is added last, followed by a closing literal; nothing else is
        // added to the button tab's content.
        UserControls_Config_ConfigRowControl __ctrl9;
             __ctrl9 = this.__BuildControlConfigRowButtonCallOnClick();
            __parser.AddParsedSubObject(__ctrl9);

            
        #line 86 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates the button tab. Its content, all nine rows, is deferred to control39 through a
        /// CompiledTemplateBuilder, and the Tab and Title captions come from the button-type
        /// resource keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabButton() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            
        #line 7 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ConfigTabButton = @__ctrl;
            
        #line default
        #line hidden
            
        #line 7 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control39);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 7 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ConfigTabButton";
            
        #line default
        #line hidden
            
        #line 7 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Tab holds the caption from CONFIG_PANEL_TYPE_BUTTON and Title the text from
            // CONFIG_PANEL_TYPE_BUTTON_DESC. Both pass through Convert.ToString, so a missing key
            // leaves them empty.
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_BUTTON"));
            
        #line default
        #line hidden
            
        #line 7 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_BUTTON_DESC"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the PrgEditURL editor for the URL row, configured like the two on-click editors:
        /// test button hidden, return type "string".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditURL() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            
        #line 92 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.PrgEditURL = @__ctrl;
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 92 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "PrgEditURL";
            
        #line default
        #line hidden
            
        #line 92 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.HideTestButton = true;
            
        #line default
        #line hidden
            
        #line 92 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.PrgReturnType = "string";
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content builder for ConfigRow3: it adds PrgEditURL as the row's only child.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control85(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 90 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        UserControls_Config_PrgEditControl __ctrl1;
             __ctrl1 = this.__BuildControlPrgEditURL();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 94 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates ConfigRow3, the URL row. Its title comes from CONFIG_PANEL_URL, no Subtitle is
        /// assigned, and its editor comes from control85 when the template is instantiated.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow3() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            
        #line 89 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ConfigRow3 = @__ctrl;
            
        #line default
        #line hidden
            
        #line 89 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control85);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 89 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ConfigRow3";
            
        #line default
        #line hidden
            
        #line 89 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_URL"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates TextBoxHTML, the multi-line box inside ConfigRow4, configured after the skin is
        /// applied so these values take precedence.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxHTML() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.TextBoxHTML = @__ctrl;
            
        #line default
        #line hidden
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "TextBoxHTML";
            
        #line default
        #line hidden
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Together with AutoPostBack false below, editing this box never posts the page by
            // itself; if a post does come from it, CausesValidation false keeps page validators
            // from running.
            @__ctrl.CausesValidation = false;
            
        #line default
        #line hidden
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // A Percentage unit makes the box fill the full width of its container instead of a
            // fixed size.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage);
            
        #line default
        #line hidden
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Rows 5 becomes the rows attribute of the rendered textarea. The 100-pixel Height set
            // further down is also written as a CSS height, which the browser uses for the box
            // height instead of the rows-based size.
            @__ctrl.Rows = 5;
            
        #line default
        #line hidden
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
        #line default
        #line hidden
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.AutoPostBack = false;
            
        #line default
        #line hidden
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The box starts with a single space rather than empty text, and keeps that one
            // character unless page code replaces Text.
            @__ctrl.Text = " ";
            
        #line default
        #line hidden
            
        #line 98 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content builder for ConfigRow4: it adds TextBoxHTML as its only child between whitespace
        /// literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control86(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 96 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        System.Web.UI.WebControls.TextBox __ctrl1;
             __ctrl1 = this.__BuildControlTextBoxHTML();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 100 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates ConfigRow4, the HTML code row. Unlike the other rows it sets both a Title and a
        /// Subtitle from resources, and its text box comes from control86.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow4() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            
        #line 95 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ConfigRow4 = @__ctrl;
            
        #line default
        #line hidden
            
        #line 95 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control86);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 95 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ConfigRow4";
            
        #line default
        #line hidden
            
        #line 95 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_HTML_CODE"));
            
        #line default
        #line hidden
            
        #line 95 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_HTML_CODE_DESC"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates TextBoxScroll, the first control in the scrollable row, with a fixed width and
        /// an extra bottom margin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxScroll() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
        #line 108 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.TextBoxScroll = @__ctrl;
            
        #line default
        #line hidden
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
        #line 108 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "TextBoxScroll";
            
        #line default
        #line hidden
            
        #line 108 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The box is 370 pixels wide. The SetAttribute call that follows writes a raw style
            // attribute with a 5px bottom margin, which is rendered alongside the style produced
            // from Width.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(370, System.Web.UI.WebControls.UnitType.Pixel);
            
        #line default
        #line hidden
            
        #line 108 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-bottom: 5px;");
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the BoolFrameScrollable switch for the scrollable row, with captions for its two
        /// states taken from BUTTON_YES and BUTTON_NO.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx __BuildControlBoolFrameScrollable() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_boolcontrol_ascx();
            
        #line 110 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.BoolFrameScrollable = @__ctrl;
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 110 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "BoolFrameScrollable";
            
        #line default
        #line hidden
            
        #line 110 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Both states get the same width value, 100, so switching between the yes and no
            // captions does not change the width.
            @__ctrl.OnWidth = 100;
            
        #line default
        #line hidden
            
        #line 110 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.OffWidth = 100;
            
        #line default
        #line hidden
            
        #line 110 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.OnText = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_YES"));
            
        #line default
        #line hidden
            
        #line 110 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.OffText = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_NO"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates ButtonFrameScrollable, the last control in the scrollable row. It is 100 wide
        /// and 30 high, and its caption comes from BUTTON_ASSISTANT.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx __BuildControlButtonFrameScrollable() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
        #line 114 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ButtonFrameScrollable = @__ctrl;
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 114 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ButtonFrameScrollable";
            
        #line default
        #line hidden
            
        #line 114 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Width = 100;
            
        #line default
        #line hidden
            
        #line 114 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Height = 30;
            
        #line default
        #line hidden
            
        #line 114 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_ASSISTANT"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content builder for the scrollable row: it adds TextBoxScroll, a break,
        /// BoolFrameScrollable and ButtonFrameScrollable, in that order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control87(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 106 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        System.Web.UI.WebControls.TextBox __ctrl1;
             __ctrl1 = this.__BuildControlTextBoxScroll();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 109 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // This literal is the only one in these builders that holds markup: its <br/> puts the
            // yes/no switch on a new line below the text box.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <br/>\r\n                "));
            
        #line default
        #line hidden

        usercontrols_config_boolcontrol_ascx __ctrl2;
             __ctrl2 = this.__BuildControlBoolFrameScrollable();
            __parser.AddParsedSubObject(__ctrl2);

            
        #line 111 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
        #line hidden

        usercontrols_button_ascx __ctrl3;
             __ctrl3 = this.__BuildControlButtonFrameScrollable();
            __parser.AddParsedSubObject(__ctrl3);

            
        #line 115 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates ConfigRowScroll. Its three controls come from control87, and its title comes
        /// from CONFIG_PANEL_SCROLLABLE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowScroll() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            
        #line 104 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ConfigRowScroll = @__ctrl;
            
        #line default
        #line hidden
            
        #line 104 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control87);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 104 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ConfigRowScroll";
            
        #line default
        #line hidden
            
        #line 104 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Subtitle is set explicitly to an empty string, while ConfigRow3 never assigns one.
            @__ctrl.Subtitle = "";
            
        #line default
        #line hidden
            
        #line 104 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_SCROLLABLE"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the frame tab: it adds ConfigRow3 (URL), ConfigRow4 (HTML code) and
        /// ConfigRowScroll in that order, separated by whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control84(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            
        #line 88 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl1;
             __ctrl1 = this.__BuildControlConfigRow3();
            __parser.AddParsedSubObject(__ctrl1);

            
        #line 94 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl2;
             __ctrl2 = this.__BuildControlConfigRow4();
            __parser.AddParsedSubObject(__ctrl2);

            
        #line 102 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        \r\n        "));
            
        #line default
        #line hidden

        UserControls_Config_ConfigRowControl __ctrl3;
             __ctrl3 = this.__BuildControlConfigRowScroll();
            __parser.AddParsedSubObject(__ctrl3);

            
        #line 119 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Creates the frame tab. Content wraps control84, so the three frame rows exist only after
        /// the tab instantiates its template, and the captions come from the frame-type resource
        /// keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabFrame() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            
        #line 82 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ConfigTabFrame = @__ctrl;
            
        #line default
        #line hidden
            
        #line 82 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control84);
            
        #line default
        #line hidden
            ((UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
        #line 82 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ConfigTabFrame";
            
        #line default
        #line hidden
            
        #line 82 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The Tab caption comes from CONFIG_PANEL_TYPE_FRAME and the Title from
            // CONFIG_PANEL_FRAME_DESC, mirroring the button tab's pair of keys.
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_FRAME"));
            
        #line default
        #line hidden
            
        #line 82 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_FRAME_DESC"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the ImageFromHB checkbox, whose label text comes from the
        /// CONFIG_PANEL_IMAGE_FROM_HOUSEBASE resource.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox __BuildControlImageFromHB() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            
        #line 130 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.ImageFromHB = @__ctrl;
            
        #line default
        #line hidden
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
        #line 130 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "ImageFromHB";
            
        #line default
        #line hidden
            
        #line 130 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // The CSS class equals the ID. For a CheckBox, CssClass is rendered on a span that
            // wraps the input and its label, so stylesheet or script selectors on this class
            // target that wrapper.
            @__ctrl.CssClass = "ImageFromHB";
            
        #line default
        #line hidden
            
        #line 130 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_IMAGE_FROM_HOUSEBASE"));
            
        #line default
        #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates TextBoxImageHouseBase. It has the CheckBoxTextBox CSS class, a 370-pixel width
        /// like TextBoxScroll, and the same raw 5px bottom-margin style attribute.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxImageHouseBase() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            
        #line 134 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            this.TextBoxImageHouseBase = @__ctrl;
            
        #line default
        #line hidden
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
        #line 134 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.ID = "TextBoxImageHouseBase";
            
        #line default
        #line hidden
            
        #line 134 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            // Unlike ImageFromHB, the class name here differs from the ID, so selectors for this
            // box must use CheckBoxTextBox.
            @__ctrl.CssClass = "CheckBoxTextBox";
            
        #line default
        #line hidden
            
        #line 134 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(370, System.Web.UI.WebControls.UnitType.Pixel);
            
        #line default
        #line hidden
            
        #line 134 "C:\House_Base72\Panels\Computer\Panel_EditItem.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-bottom: 5px;");
            
        #line default
        #line hidden
            return @__ctrl;
        }
    }
}
