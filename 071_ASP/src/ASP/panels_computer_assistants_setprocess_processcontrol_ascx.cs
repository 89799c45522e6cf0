/*
 * Builds the control tree of a user control that shows a process status row: a caption with the
 * current step, three 30px images joined by two gray bars that each hold a 9px glowing dot, a
 * hidden button fired by a clickable div, and an on/off switch with a label. The constructor reads
 * a string resource once into a static field. FrameworkInitialize then points the control at that
 * resource and calls __BuildControlTree, which adds a resource literal and the EntryRow row
 * control. EntryRow's Content template is __BuildControl__control2, which creates eight children
 * in a fixed order and installs __Render__control2 to write them by index between fixed HTML.
 * Every builder asks WebObjectActivatorStandIn.WebObjectActivator for the instance first and falls
 * back to constructing it directly.
 */
namespace ASP {
    using System;
    using System.Diagnostics;
    using System.Drawing;
    using System.Resources;
    using System.Runtime;
    using System.Security;
    using System.Security.Authentication;
    using System.Security.Authentication.ExtendedProtection;
    using System.Security.Cryptography;
    using System.Security.Cryptography.X509Certificates;
    using System.Security.Permissions;
    using System.Security.Policy;
    using System.Security.Principal;
    using System.Web;
    using System.Web.Caching;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls.Expressions;

    using System.Globalization;
    using System.Web.Script.Serialization;
    using System.Web.Configuration;
    using System.Web.Handlers;
    using System.Web.Hosting;
    
    
    /// <summary>
    /// The fields assigned below (CurrStepLabel, Image, dot1, EntryActive and the rest) and the
    /// handlers ConfigButton_OnClick and ProcessActive_OnClick are not declared in this class, so
    /// they come from the base class Panels_Computer_Assistants_SetProcess_ProcessControl.
    /// </summary>
    public class panels_computer_assistants_setprocess_processcontrol_ascx : Panels_Computer_Assistants_SetProcess_ProcessControl {
        
        /// <summary>
        /// Static flag, set once the string resource has been read, so the constructor reads it on
        /// first construction and later instances reuse the stored object.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// String resource object shared by all instances; FrameworkInitialize hands it to
        /// SetStringResourcePointer, and CreateResourceBasedLiteralControl in __BuildControlTree
        /// reads its literal text from it.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setprocess_processcontrol_ascx() {
            // Records the app-relative path of the .ascx markup this class builds, before anything
            // else runs on the instance.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetProcess/ProcessControl.ascx";
            // Only the first construction reads the resource; the flag is set after the field is
            // stored, so later instances skip the read.
            if ((global::ASP.panels_computer_assistants_setprocess_processcontrol_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_setprocess_processcontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_setprocess_processcontrol_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            // The activator is cast to IServiceProvider; when it is non-null the Label comes from
            // its GetService, otherwise a new Label is built. Every builder below repeats this
            // pattern for its own control type.
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The theme skin is applied before the properties below are set, so CssClass and Text
            // set here override any values the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.CssClass = "smallLabel";
            
            // Caption text comes from the global resource class "Resource", key
            // CONFIG_PROCESS_CURRENT_STEP; Convert.ToString turns a null lookup result into an
            // empty string rather than throwing.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_CURRENT_STEP"), System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control4() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            // Fixed separator placed between the caption label and the value label in
            // PanelProcessStatus.
            @__ctrl.Text = ": ";
            
            @__ctrl.CssClass = "smallLabel";
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlCurrStepLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // Stored in the CurrStepLabel field before configuration. No Text is set here, so the
            // label renders empty unless code assigns it through that field.
            this.CurrStepLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "CurrStepLabel";
            
            // The value label uses highLightLabel, while the caption and separator both use
            // smallLabel.
            @__ctrl.CssClass = "highLightLabel";
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlPanelProcessStatus() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.PanelProcessStatus = @__ctrl;
            // Ties the panel to this user control as its template control.
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "PanelProcessStatus";
            
            @__ctrl.Attributes["class"] = "days";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace literals between the labels keep the markup's spacing; without them the
            // label spans render with no gap in the HTML.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"

            "));
            System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControlCurrStepLabel();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image @__BuildControlImage() {
            System.Web.UI.WebControls.Image @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Image)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Image();
            }
            this.Image = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Image";
            
            // Unit(30D, Pixel) renders as a width of 30px; the height below matches, so the image
            // is square.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            // Visible is set to true explicitly, so the image renders unless code turns it off
            // later.
            @__ctrl.Visible = true;
            
            @__ctrl.Attributes["style"] = "cursor: pointer;";
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image @__BuildControldot1() {
            System.Web.UI.WebControls.Image @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Image)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Image();
            }
            this.dot1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "dot1";
            
            @__ctrl.Attributes["style"] = "z-index: 15";
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(9D, System.Web.UI.WebControls.UnitType.Pixel);
            
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(9D, System.Web.UI.WebControls.UnitType.Pixel);
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlPanel1Running() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.Panel1Running = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Panel1Running";
            
            @__ctrl.Attributes["style"] = "box-shadow: 0 0 12px #00ff7f; width: 9px; height: 9px; z-index: 14; border-radius: 100" +
                "%; position: relative; top: -2px;";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                    "));
            System.Web.UI.WebControls.Image @__ctrl1 = this.@__BuildControldot1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlPanelConnection1() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.PanelConnection1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "PanelConnection1";
            
            @__ctrl.Attributes["style"] = "float: left; height: 5px; width: 20px; margin-top: 13px; background-color: gray; z-index: " +
                "10";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlPanel1Running();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image @__BuildControlImage2() {
            System.Web.UI.WebControls.Image @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Image)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Image();
            }
            this.Image2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Image2";
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            @__ctrl.Visible = true;
            
            @__ctrl.Attributes["style"] = "cursor: pointer; z-index: 20";
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlPanelStatusMiddle() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.PanelStatusMiddle = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "PanelStatusMiddle";
            
            @__ctrl.Attributes["class"] = "centerImage";
            
            @__ctrl.Attributes["style"] = "float: left;";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            System.Web.UI.WebControls.Image @__ctrl1 = this.@__BuildControlImage2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image @__BuildControldot2() {
            System.Web.UI.WebControls.Image @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Image)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Image();
            }
            this.dot2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "dot2";
            
            @__ctrl.Attributes["style"] = "z-index: 15";
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(9D, System.Web.UI.WebControls.UnitType.Pixel);
            
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(9D, System.Web.UI.WebControls.UnitType.Pixel);
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlPanel2Running() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.Panel2Running = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Panel2Running";
            
            @__ctrl.Attributes["style"] = "box-shadow: 0 0 12px #00ff7f; width: 9px; height: 9px; z-index: 14; border-radius: 100" +
                "%; position: relative; top: -2px;";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                    "));
            System.Web.UI.WebControls.Image @__ctrl1 = this.@__BuildControldot2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlPanelConnection2() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.PanelConnection2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "PanelConnection2";
            
            @__ctrl.Attributes["style"] = "float: left; height: 5px; width: 20px; margin-top: 13px; background-color: gray";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlPanel2Running();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image @__BuildControlImage3() {
            System.Web.UI.WebControls.Image @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Image)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Image();
            }
            this.Image3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Image3";
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            @__ctrl.Visible = true;
            
            @__ctrl.Attributes["style"] = "cursor: pointer;";
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlPanelStatusRight() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.PanelStatusRight = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "PanelStatusRight";
            
            @__ctrl.Attributes["style"] = "float: left;";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            System.Web.UI.WebControls.Image @__ctrl1 = this.@__BuildControlImage3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button @__BuildControlnewEditButtonClick() {
            System.Web.UI.WebControls.Button @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.newEditButtonClick = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "newEditButtonClick";
            
            @__ctrl.Attributes["style"] = "display: none";
            
            // ConfigButton_OnClick runs when a postback from this button is processed.
            @__ctrl.Click += new System.EventHandler(this.ConfigButton_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx @__BuildControlEntryActive() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.EntryActive = @__ctrl;
            // A nested user control created with new is not joined to the page automatically, so
            // it is initialized against this.Page before its ID and properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            @__ctrl.ID = "EntryActive";
            
            @__ctrl.OnWidth = 230;
            
            @__ctrl.OffWidth = 230;
            
            // On and off texts are read from the "Resource" global resources in the current
            // culture; a null result becomes an empty string.
            @__ctrl.OnText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_ENTRY_OR_IN_PROGRESS"), System.Globalization.CultureInfo.CurrentCulture);
            
            @__ctrl.OffText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_EXIT_OR_OFF"), System.Globalization.CultureInfo.CurrentCulture);
            
            @__ctrl.Click += new System.EventHandler(this.ProcessActive_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlActiveLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.ActiveLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "ActiveLabel";
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlEntryActivePanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.EntryActivePanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.CssClass = "status-Container";
            
            @__ctrl.ID = "EntryActivePanel";
            
            @__ctrl.Attributes["style"] = "float: left; margin-top: 20px;";
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlEntryActive();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlActiveLabel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlPanelProcessStatus();
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.WebControls.Image @__ctrl2 = this.@__BuildControlImage();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.WebControls.Panel @__ctrl3 = this.@__BuildControlPanelConnection1();
            @__parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.WebControls.Panel @__ctrl4 = this.@__BuildControlPanelStatusMiddle();
            @__parser.AddParsedSubObject(@__ctrl4);
            System.Web.UI.WebControls.Panel @__ctrl5 = this.@__BuildControlPanelConnection2();
            @__parser.AddParsedSubObject(@__ctrl5);
            System.Web.UI.WebControls.Panel @__ctrl6 = this.@__BuildControlPanelStatusRight();
            @__parser.AddParsedSubObject(@__ctrl6);
            System.Web.UI.WebControls.Button @__ctrl7 = this.@__BuildControlnewEditButtonClick();
            @__parser.AddParsedSubObject(@__ctrl7);
            System.Web.UI.WebControls.Panel @__ctrl8 = this.@__BuildControlEntryActivePanel();
            @__parser.AddParsedSubObject(@__ctrl8);
            // Replaces default child rendering with __Render__control2, which interleaves the
            // fixed HTML with the children.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control2));
        }
        
        /// <summary>
        /// Writes the template's HTML. parameterContainer is the control that received the eight
        /// children, and each child is rendered by its index from __BuildControl__control2.
        /// </summary>
        private void @__Render__control2(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n        ");
            // Index 0: PanelProcessStatus, the current-step caption block.
            parameterContainer.Controls[0].RenderControl(@__w);
            
            // A 20px spacer div, then the row container with a 165px left margin. The left Image
            // (index 1) goes inside its own float-left div.
            @__w.Write("\r\n\r\n\r\n        <div style=\"height: 20px; width: 100%\"></div>\r\n\r\n\r\n        <div style=\"marg" +
                    "in-top: 5px; margin-bottom: 10px; margin-left: 165px; margin-right: auto;\">\r\n\r" +
                    "\n            <div style=\"float: left;\">\r\n                ");
            parameterContainer.Controls[1].RenderControl(@__w);
            
            @__w.Write("\r\n            </div>\r\n\r\n            ");
            // Indexes 2 to 5 follow in row order: first bar, middle image panel, second bar, right
            // image panel.
            parameterContainer.Controls[2].RenderControl(@__w);
            
            @__w.Write("\r\n\r\n            ");
            parameterContainer.Controls[3].RenderControl(@__w);
            
            @__w.Write("\r\n\r\n            ");
            parameterContainer.Controls[4].RenderControl(@__w);
            
            @__w.Write("\r\n\r\n            ");
            parameterContainer.Controls[5].RenderControl(@__w);
            
            // Closes the row and opens a right-floated div raised 50px with position: relative,
            // which holds the hidden button and its visible trigger.
            @__w.Write(@"
        </div>

        <div class=""right-Button"" style=""float: right; margin-right: 5px; position: relative; top: -50px;"">
            ");
            // Index 6: the hidden newEditButtonClick button.
            parameterContainer.Controls[6].RenderControl(@__w);
            
            @__w.Write("\r\n            <div class=\"NewEditButton\" onclick=\"document.getElementById(\'");
            // ClientID is the id the button actually renders with, including any naming-container
            // prefix, so getElementById in the onclick finds the hidden input.
            @__w.Write(this.newEditButtonClick.ClientID);
            
            @__w.Write("\').click()\"></div>\r\n        </div>\r\n\r\n\r\n        ");
            // Index 7: EntryActivePanel with the switch and its label.
            parameterContainer.Controls[7].RenderControl(@__w);
            
            @__w.Write("\r\n\r\n\r\n    ");
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlEntryRow() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.EntryRow = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            
            @__ctrl.InitializeAsUserControl(this.Page);
            
            @__ctrl.ID = "EntryRow";
            
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_setprocess_processcontrol_ascx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Creates a literal read from the string resource set by SetStringResourcePointer,
            // using the offset 2077 and size 770 passed here, with the ASCII-only flag true.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2077, 770, true));
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlEntryRow();
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_setprocess_processcontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
