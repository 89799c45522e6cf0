/*
 * Builds the control tree for the switch map button: an UpdatePanel in conditional mode whose
 * template creates a div container. The container holds an info label, a description label, a lock
 * icon block and a hidden postback button. Each builder stores its control in the protected fields
 * of Mobile_UserControls_MobileMapButtonSwitch, whose UpdateData later fills the description text
 * and the container's data attributes. The string resource is read once per type in the
 * constructor and attached in FrameworkInitialize before the tree is built, since the opening
 * markup is sliced from it.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls.Expressions;
using System.Web.UI.WebControls.Adapters;
using HouseBaseData;
using HouseBaseData.Sensors;

namespace ASP { 
    public class mobile_usercontrols_mobilemapbuttonswitch_ascx : global::Mobile_UserControls_MobileMapButtonSwitch
    {
        /// <summary>
        /// Static flag: only the first constructed instance reads the string resource, and later
        /// instances reuse the stored object.
        /// </summary>
        static bool __initialized;
        /// <summary>
        /// Shared resource object that SetStringResourcePointer attaches to each instance in
        /// FrameworkInitialize.
        /// </summary>
        static object __stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public mobile_usercontrols_mobilemapbuttonswitch_ascx() {
            this.AppRelativeVirtualPath = "~/mobile/UserControls/MobileMapButtonSwitch.ascx";
            if ((__initialized == false)) {
                __stringResource = this.ReadStringResource();
                __initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelInfo() {
            global::System.Web.UI.WebControls.Label @__ctrl;

         // A registered WebObjectActivator supplies the label; without one the label is created
         // with new.
         if(global::WebObjectActivatorStandIn.WebObjectActivator != null)
        {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }

        // The base class only declares LabelInfo, so this assignment is what makes the field
        // non-null for its code.
        this.LabelInfo = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelInfo";
            @__ctrl.CssClass = "ib_mobileButton_Description_Info";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelDescription() {
            global::System.Web.UI.WebControls.Label @__ctrl;

         if(global::WebObjectActivatorStandIn.WebObjectActivator != null)
        {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }

        // UpdateData in the base class writes the switch's DisplayName into this label, so the
        // field must be assigned before Page_Load runs, or that write throws
        // NullReferenceException.
        this.LabelDescription = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelDescription";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button __BuildControlButtonShowPopup() {
            global::System.Web.UI.WebControls.Button @__ctrl;

         if(global::WebObjectActivatorStandIn.WebObjectActivator != null)
        {
                @__ctrl = (global::System.Web.UI.WebControls.Button)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }

        this.ButtonShowPopup = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonShowPopup";
            @__ctrl.CssClass = "ButtonShowPopup";
            // Hidden by an inline style and wired to the base class handler, which checks the
            // switch's lock rule before loading the popup.
            @__ctrl.Attributes["style"] = "display:none";
            @__ctrl.Click += new global::System.EventHandler(this.ButtonShowPopup_OnClick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonContainer() {
            // UpdateData writes the hbpath and data-* attributes onto this div, and the click
            // handler adds the popup control inside it.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonContainer = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivButtonContainer";
            @__ctrl.Attributes["class"] = "ib_mobile_ButtonContainer noselect";
            System.Web.UI.IParserAccessor @__parser =  ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Only the opening markup comes from the string resource, at offset 915 with length
            // 539. The markup after the description label, which closes two divs and adds the lock
            // icon block, is an inline literal.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(915, 539, true));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControlLabelInfo();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                <br>
                "));
            global::System.Web.UI.WebControls.Label __ctrl2 = this.__BuildControlLabelDescription();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            </div>
        </div>
        <div class=""ib_mobile_Button_AdditionalIcon"">
            <div class=""locked""><i class=""icon tmi-lock-closed""></i></div>
        </div>
        "));
            global::System.Web.UI.WebControls.Button __ctrl3 = this.__BuildControlButtonShowPopup();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser =  ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    
    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlDivButtonContainer();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"

"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControl__control2() {
            global::System.Web.UI.UpdatePanel __ctrl;

         if(global::WebObjectActivatorStandIn.WebObjectActivator != null)
        {
                __ctrl = (global::System.Web.UI.UpdatePanel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel));
            }
            else
            {
                __ctrl = new global::System.Web.UI.UpdatePanel();
            }

          // The template delegate runs when the panel instantiates its content, building the
          // container inside the panel's template container.
          __ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            // Conditional mode limits asynchronous refreshes to the panel's own triggers,
            // postbacks from its child controls, or explicit Update calls.
            __ctrl.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return __ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.mobile_usercontrols_mobilemapbuttonswitch_ascx __ctrl) {
            // With view state disabled, nothing set by UpdateData survives a postback, which is
            // why the base class rebuilds it on every Page_Load.
            __ctrl.EnableViewState = false;
            global::System.Web.UI.UpdatePanel __ctrl1 = this.__BuildControl__control2();
            System.Web.UI.IParserAccessor @__parser =  ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The pointer has to be set before the tree is built, since the resource literal in
            // the container reads from it.
            this.SetStringResourcePointer(__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
