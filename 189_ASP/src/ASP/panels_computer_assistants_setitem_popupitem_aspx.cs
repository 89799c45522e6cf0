/*
 * Builds the control tree for the item pop-up page and records the files it depends on. The page
 * uses a master page and registers one content template. That template's build method adds literal
 * HTML fragments around four controls: a picture, a caption label and two button user controls.
 * The constructor fills a static dependency list while a static flag is still false, and
 * FrameworkInitialize attaches that shared list to each instance after building the tree. Each
 * control builder asks a service provider for the instance when one is set and otherwise
 * constructs it directly. It then stores the control in the matching protected field of the base
 * class so that class's event handlers can reach it.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using System.Web.Caching;
using System.Timers;
using HouseBaseData.Sensors;
using ASP;
namespace ASP 
{
    #line 1 "/Visi2/Panels/Computer/Assistants/SetItem/PopUpItem.aspx"
     using System;
     using HouseBaseData.Sensors;
     using HouseBaseData;
     using System.Web.Profile;
     using System.Web.UI.WebControls;
     using System.Globalization;

    
    #line default
    #line hidden

    
    #line 1 "/Visi2/Panels/Computer/Assistants/SetItem/PopUpItem.aspx"
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_setitem_popupitem_aspx : Panels_Computer_Assistants_SetItem_PopUpItem, System.Web.IHttpHandler {
        
        /// <summary>
        /// Shared by every instance of the page; once true, later constructors skip rebuilding the
        /// dependency list.
        /// </summary>
        static bool @__initialized;
        
        /// <summary>
        /// Wrapped list of the six dependency paths. It is built by a constructor that finds the
        /// flag false and is read by FrameworkInitialize for every request.
        /// </summary>
        static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_setitem_popupitem_aspx() {
            string[] dependencies;
            ((System.Web.UI.TemplateControl)(this)).AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetItem/PopUpItem.aspx";
            // The flag is set only after the list has been stored, so a constructor that sees true
            // finds the field already filled.
            if ((global::ASP.panels_computer_assistants_setitem_popupitem_aspx.@__initialized == false)) {
                // The pairs are the page markup and its code, the master page and its code, and
                // the button user control and its code.
                dependencies = new string[6];
                dependencies[0] = "~/Panels/Computer/Assistants/SetItem/PopUpItem.aspx";
                dependencies[1] = "~/Panels/Computer/Assistants/SetItem/PopUpItem.aspx.cs";
                dependencies[2] = "~/MasterPages/PopUpMap.master";
                dependencies[3] = "~/MasterPages/PopUpMap.master.cs";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/UserControls/Button.ascx.cs";
                global::ASP.panels_computer_assistants_setitem_popupitem_aspx.@__fileDependencies = ((object)(this.GetWrappedFileDependencies(dependencies)));
                global::ASP.panels_computer_assistants_setitem_popupitem_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Assigns the image to ImageItemPicture before the ID is set, so InitImage can later set
        /// its URL and style. ApplyStyleSheetSkin lets a theme skin for Image apply to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Image @__BuildControlImageItemPicture() {
            global::System.Web.UI.WebControls.Image @__ctrl;
            System.IServiceProvider serviceProvider;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Image)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Image();
            }
            this.ImageItemPicture = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ImageItemPicture";
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern for the caption label. LabelItem gets coordinate markup from InitImage only
        /// when the item has a current position, and otherwise stays empty.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelItem() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelItem = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelItem";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the configuration button as a user control initialised against the page, with a
        /// symbol, colours and a tooltip. Its Click event is wired to ButtonCfgClicked. Page_Load
        /// hides it when the user lacks the SensorSettings_Edit right.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonCfg() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonCfg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCfg";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.SymbolColor = "Blue";
            @__ctrl.Color = "4F5D65";
            // The tooltip text comes from the global "Resource" file. If the lookup returns null,
            // Convert.ToString yields an empty string.
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIGURE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonCfgClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Matches the configuration button except for its symbol, its green colour, its tooltip
        /// key and its handler, ButtonGpsClicked. Page_Load hides it when the item has no current
        /// position.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonGps() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonGps = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonGps";
            @__ctrl.Symbol = "tmi-location2";
            @__ctrl.SymbolColor = "Green";
            @__ctrl.Color = "4F5D65";
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SHOWLOCATION_TOOLTIP"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonGpsClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Interleaves five literal fragments with the four controls, so the children end up in
        /// this order: image, label, configuration button, location button. Each fragment opens or
        /// closes div elements around its neighbouring controls, so the tags must stay balanced
        /// across the pieces when any fragment is edited. The layout is a 215-pixel square holding
        /// the picture, with a translucent dark caption strip at its bottom, followed by two
        /// absolutely positioned button boxes at the bottom. The second box is offset 55 pixels
        /// from the left.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser;
            @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            System.Web.UI.LiteralControl @__ctrl1;
            @__ctrl1 = new global::System.Web.UI.LiteralControl();
            @__ctrl1.Text = "\r\n    \r\n    <div style=\"position: relative; width: 215px;height:215px\">\r\n        ";
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.WebControls.Image @__ctrl2;
            @__ctrl2 = this.@__BuildControlImageItemPicture();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.LiteralControl @__ctrl3;
            @__ctrl3 = new global::System.Web.UI.LiteralControl();
            @__ctrl3.Text = "\r\n        <div style=\"position: absolute; bottom: 0;background-color:rgba(0, 0, 0, 0.7);width:215px; padding: 5px;font-size: smaller\">\r\n            ";
            @__parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.@__BuildControlLabelItem();
            @__parser.AddParsedSubObject(@__ctrl4);
            System.Web.UI.LiteralControl @__ctrl5;
            @__ctrl5 = new global::System.Web.UI.LiteralControl();
            @__ctrl5.Text = "\r\n        </div>\r\n    </div>\r\n\r\n    <div style=\"position: absolute; bottom: 0px\">\r\n        ";
            @__parser.AddParsedSubObject(@__ctrl5);
            global::ASP.usercontrols_button_ascx @__ctrl6;
            @__ctrl6 = this.@__BuildControlButtonCfg();
            @__parser.AddParsedSubObject(@__ctrl6);
            System.Web.UI.LiteralControl @__ctrl7;
            @__ctrl7 = new global::System.Web.UI.LiteralControl();
            @__ctrl7.Text = "\r\n    </div>\r\n    \r\n    <div style=\"position:absolute;bottom:0px;left:55px\">\r\n        ";
            @__parser.AddParsedSubObject(@__ctrl7);
            global::ASP.usercontrols_button_ascx @__ctrl8;
            @__ctrl8 = this.@__BuildControlButtonGps();
            @__parser.AddParsedSubObject(@__ctrl8);
            System.Web.UI.LiteralControl @__ctrl9;
            @__ctrl9 = new global::System.Web.UI.LiteralControl();
            @__ctrl9.Text = "\r\n    </div>\r\n";
            @__parser.AddParsedSubObject(@__ctrl9);
        }
        
        /// <summary>
        /// The master page file is set before the content template is added. The template is
        /// registered under "ContentPlaceHolder", which has to match a placeholder ID in that
        /// master. InitializeCulture runs before the template is instantiated, so the resource
        /// lookups in the button builders use the culture it sets.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_setitem_popupitem_aspx @__ctrl) {
            ((System.Web.UI.Page)(@__ctrl)).MasterPageFile = "~/MasterPages/PopUpMap.master";
            this.InitializeCulture();
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
        }
        
        #line default
        #line hidden
        
        #line 1 "/Visi2/Panels/Computer/Assistants/SetItem/PopUpItem.aspx"
        /// <summary>
        /// Order matters: the base setup runs first, then the tree is built, then the shared
        /// dependencies are attached. Request validation is then switched on, so later reads of
        /// form, query string and cookie values are checked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setitem_popupitem_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -228296271;
        }
        
        /// <summary>
        /// Hands the request to the base Page handler, which runs the page lifecycle, including
        /// FrameworkInitialize and the Page_Init and Page_Load handlers.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
