/*
 * Builds the control tree of the sun switch page on top of the
 * Panels_Computer_Assistants_Sunswitch_Sunswitch class and serves it as an HTTP handler. The first
 * instance loads a shared string resource and a file dependency list into static fields.
 * FrameworkInitialize then registers that resource, calls __BuildControlTree and attaches the
 * dependencies. __BuildControlTree picks the Bootstrap master page and registers two content
 * templates whose builders call one factory per control. Each factory creates the control, stores
 * it in the matching base-class field where one exists, sets ID, text and styling, and wires click
 * or save events to base-class handlers.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using Newtonsoft.Json;
    
    
    public class panels_computer_assistants_sunswitch_sunswitch_aspx : global::Panels_Computer_Assistants_Sunswitch_Sunswitch, System.Web.IHttpHandler {
        /// <summary>
        /// Set by the first instance once the two static fields below are filled, so later
        /// instances skip the resource read and the dependency wrapping.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Page string resource returned by ReadStringResource; the markup slices made by
        /// CreateResourceBasedLiteralControl are read from it once FrameworkInitialize registers it
        /// with SetStringResourcePointer.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped form of the fourteen paths listed in the constructor, attached to each new
        /// instance in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_sunswitch_sunswitch_aspx() {
            // Set before the static check so every instance gets its virtual path, not just the
            // first one.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Sunswitch/Sunswitch.aspx";
            if ((panels_computer_assistants_sunswitch_sunswitch_aspx.@__initialized == false)) {
                panels_computer_assistants_sunswitch_sunswitch_aspx.@__stringResource = this.ReadStringResource();
                string[] dependencies;
                // Seven markup-and-code pairs: the master page, this page, SunswitchEntry, Button,
                // BootstrapButton, TimeswitchStatus and PopUpOneTextBox; the array length must
                // equal the highest index plus one.
                dependencies = new string[14];
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[1] = "~/Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx.cs";
                dependencies[2] = "~/Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx";
                dependencies[3] = "~/Panels/Computer/Assistants/Sunswitch/Sunswitch.aspx";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/mobile/UserControls/TimeswitchStatus.ascx";
                dependencies[6] = "~/UserControls/Button.ascx.cs";
                dependencies[7] = "~/MasterPages/Bootstrap.master";
                dependencies[8] = "~/Panels/Computer/Assistants/Sunswitch/Sunswitch.aspx.cs";
                dependencies[9] = "~/Panels/Computer/PopUps/PopUpOneTextBox.ascx";
                dependencies[10] = "~/UserControls/BootstrapButton.ascx";
                dependencies[11] = "~/Panels/Computer/PopUps/PopUpOneTextBox.ascx.cs";
                dependencies[12] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[13] = "~/mobile/UserControls/TimeswitchStatus.ascx.cs";
                // Wrapped once from relative paths and reused by every later instance through the
                // static field.
                panels_computer_assistants_sunswitch_sunswitch_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                panels_computer_assistants_sunswitch_sunswitch_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            // Only a render delegate is installed, so the head content gets no child controls;
            // __RenderContent1 writes its markup directly each time the container renders.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// Writes two stylesheet links into the master page's head region; ResolveUrl turns each ~
        /// path into an application-rooted path and keeps the query suffix, so the links stay valid
        /// wherever the application is mounted.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382"));
            @__w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-icons.css?rev16382"));
            @__w.Write("\"/>\r\n    \r\n");
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlSunTimesValues() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            // Each factory first asks the WebObjectActivator service provider for an instance and
            // uses a plain constructor only when no provider is set; with a provider, the cast
            // throws if the service returns another type.
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            // Storing the field is what lets Page_Init write the serialized sun-time table into
            // this hidden field on each request.
            this.SunTimesValues = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "SunTimesValues";
            @__ctrl.EnableViewState = true;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlTitle() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // Skin is applied before the class attribute and text, so those explicit values are
            // set after anything the theme supplies.
            this.Title = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            @__ctrl.ID = "Title";
            // GetGlobalResourceObject looks up the key in the Resource global resource file for
            // the current UI culture; Convert.ToString turns a missing (null) entry into an empty
            // string.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "TAB_ASSISTANT_SUB_SUNSWITCH"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_TODAY"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlSunRiseTime() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.SunRiseTime = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "SunRiseTime";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlSunSetTime() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.SunSetTime = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "SunSetTime";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlCurrentSunAngle() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.CurrentSunAngle = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CurrentSunAngle";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control4() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "INFORMATION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control5() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Latitude";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelLat() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelLat = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelLat";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control6() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Longitude";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelLong() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelLong = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelLong";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlEditPosition() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.EditPosition = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "EditPosition";
            @__ctrl.Symbol = "tmi-edit";
            // Click goes to EditPosition_OnClick, which leaves this page for the system page.
            @__ctrl.Click += new System.EventHandler(this.EditPosition_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlSunwitchPlaceholder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.SunwitchPlaceholder = @__ctrl;
            @__ctrl.ID = "SunwitchPlaceholder";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonCreateNew() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonCreateNew = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCreateNew";
            @__ctrl.Symbol = "tmi-plus";
            @__ctrl.Width = 350;
            @__ctrl.Height = 38;
            // Click goes to ButtonCreateNew_OnClick, which clears and shows the name popup built
            // below.
            @__ctrl.Click += new System.EventHandler(this.ButtonCreateNew_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private panels_computer_popups_popuponetextbox_ascx @__BuildControlPopUpNewSunSwitch() {
            panels_computer_popups_popuponetextbox_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((panels_computer_popups_popuponetextbox_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(panels_computer_popups_popuponetextbox_ascx))));
            }
            else {
                @__ctrl = new panels_computer_popups_popuponetextbox_ascx();
            }
            this.PopUpNewSunSwitch = @__ctrl;
            // Popup carries localized title and description; its save event creates the new sun
            // switch in PopUpNewSunSwitch_OnEventSaveClicked.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PopUpNewSunSwitch";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_SUNSWITCH_CREATE_NEW"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Description = System.Convert.ToString(GetGlobalResourceObject("Resource", "DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.EventSaveClicked += new System.EventHandler(this.PopUpNewSunSwitch_OnEventSaveClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "col-12 mt-5");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "min-width: 580px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"inline-center\">\r\n\r\n\r\n            \r\n            <div class=\"col-xs-5 col-xs-offset-1 inline-center b-right-1-gray\" style=\"\">\r\n\r\n                <div class=\"text-center\">\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            // These four markup runs are read from the string resource by offset and length: 0+335
            // ends at 335, 335+308 at 643, 643+331 at 974 and 974+297 at 1271, so the slices are
            // contiguous and a change to one shifts all that follow.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 335, true));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.@__BuildControlSunRiseTime();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(335, 308, true));
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.@__BuildControlSunSetTime();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(643, 331, true));
            System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.@__BuildControlCurrentSunAngle();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(974, 297, true));
            System.Web.UI.WebControls.Label @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n                <div class=\"clearNoSpace\"></div>\r\n\r\n                <div class=\"w-33 align-left inline-center\" style=\"\">\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    <div class=\"clearNoSpace\"></div>\r\n                    <div>\r\n                        "));
            System.Web.UI.WebControls.Label @__ctrl7;
            @__ctrl7 = this.@__BuildControlLabelLat();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n                <div class=\"w-33 align-left inline-center\" style=\"\">\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    <div class=\"clearNoSpace\"></div>\r\n                    <div>\r\n                        "));
            System.Web.UI.WebControls.Label @__ctrl9;
            @__ctrl9 = this.@__BuildControlLabelLong();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                </div>\r\n                <div class=\"w-33 align-left inline-center\" style=\"\">\r\n                    \r\n                    <div class=\"clearsmallSpace\"></div>\r\n                    "));
            global::ASP.usercontrols_button_ascx @__ctrl10;
            @__ctrl10 = this.@__BuildControlEditPosition();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    \r\n                    <div class=\"clearNoSpace\"></div>\r\n\r\n                </div>\r\n\r\n            </div>\r\n\r\n\r\n            \r\n            <div class=\"min-w-100\" style=\"margin-top: 100px;\">\r\n                "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl11;
            @__ctrl11 = this.@__BuildControlSunwitchPlaceholder();
            @__parser.AddParsedSubObject(@__ctrl11);
            // The onclick forwards a click anywhere in this div to its first child element, the
            // markup emitted for ButtonCreateNew, so the whole row acts as the button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"clearMediumSpace\"></div>\r\n            <div class=\"InsertNewTime\" onclick=\"$(this).children()[0].click();\">\r\n                "));
            global::ASP.usercontrols_button_ascx @__ctrl12;
            @__ctrl12 = this.@__BuildControlButtonCreateNew();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::ASP.panels_computer_popups_popuponetextbox_ascx @__ctrl13;
            @__ctrl13 = this.@__BuildControlPopUpNewSunSwitch();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            \r\n        </div>\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The script path is relative to the page URL: from
            // /Panels/Computer/Assistants/Sunswitch/ the four ".." steps climb to the site root,
            // giving /scripts/altavio-sunSwitch.js, unlike the head links that go through
            // ResolveUrl.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <script src=\"../../../../scripts/altavio-sunSwitch.js?rev16382\"></script>\r\n\r\n\r\n    <div class=\"hiddenSunTimes\">\r\n        "));
            System.Web.UI.WebControls.HiddenField @__ctrl1;
            @__ctrl1 = this.@__BuildControlSunTimesValues();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n    <div class=\"w-100 inline-center\">\r\n        "));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.@__BuildControlTitle();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100 m-3 gradientLine-long\"></div>\r\n    </div>\r\n    <div class=\"clearMediumSpace\"></div>\r\n\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(panels_computer_assistants_sunswitch_sunswitch_aspx @__ctrl) {
            // MasterPageFile is set while the tree is built, which is early enough; the framework
            // rejects changes to it after PreInit.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            this.InitializeCulture();
            // The names "head" and "ContentPlaceHolder" must match ContentPlaceHolder IDs in
            // Bootstrap.master, which instantiates each template into its matching placeholder;
            // the resource lookups inside run then, under the culture set up just above.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Only whitespace is added to the page itself; all visible content comes through the
            // two templates.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // Order matters: the string resource pointer must be set before __BuildControlTree,
            // because the resource-based literals read from it; dependencies are attached after
            // the tree exists.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(panels_computer_assistants_sunswitch_sunswitch_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(panels_computer_assistants_sunswitch_sunswitch_aspx.@__fileDependencies);
            // ValidateInput turns on request validation, so form, query string and cookie values
            // are checked for markup-like input when code first reads them.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            // Returns a fixed number, so every instance of this page type reports the same value.
            return 1114736080;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
