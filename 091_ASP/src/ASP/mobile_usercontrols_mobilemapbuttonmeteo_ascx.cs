/*
 * Builds the server control tree for the meteo map button user control: an UpdatePanel in
 * conditional update mode whose template holds a div container with two labels and a hidden
 * button, interleaved with literal markup. The constructor loads the type's string resource once
 * into static fields. FrameworkInitialize then points the control at that resource before building
 * the tree, so the resource-based literals can read their slices. Each builder method creates one
 * control, stores it in the matching inherited field, configures it and returns it to its parent
 * builder, which adds children in render order.
 */
namespace ASP {
    using System;
    using System.Web;
    
    
    /// <summary>
    ///mobile_usercontrols_mobilemapbuttonmeteo_ascx class definition.
    ///</summary>
    public class mobile_usercontrols_mobilemapbuttonmeteo_ascx : global::Mobile_UserControls_MobileMapButtonMeteo {
        /// <summary>
        /// Set once the first instance has read the string resource; being static, every later
        /// instance of this type skips the read.
        /// </summary>
        static bool __initialized;
        /// <summary>
        /// Resource object returned by ReadStringResource and shared by all instances;
        /// FrameworkInitialize hands it to SetStringResourcePointer so
        /// CreateResourceBasedLiteralControl can cut literal markup out of it.
        /// </summary>
        static object __stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public mobile_usercontrols_mobilemapbuttonmeteo_ascx() {
            this.AppRelativeVirtualPath = "~/mobile/UserControls/MobileMapButtonMeteo.ascx";
            if ((__initialized == false)) {
                __stringResource = this.ReadStringResource();
                __initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelInfo() {
            global::System.Web.UI.WebControls.Label @__ctrl;

         // When a WebObjectActivator service provider is registered, the label is requested from
         // it; otherwise the label is constructed directly.
         if(global::WebObjectActivatorStandIn.WebObjectActivator != null)
        {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }

        // Assigned to the inherited field before any further setup, so code in the base class
        // reaches this same instance.
        this.LabelInfo = @__ctrl;
            // The theme skin is applied first, so the ID and CSS class assigned afterwards
            // overwrite any values the skin set.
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
            // The inline display:none style keeps the button out of sight, while the Click wiring
            // below still raises ButtonShowPopup_OnClick when a postback names this button.
            @__ctrl.Attributes["style"] = "display:none";
            @__ctrl.Click += new global::System.EventHandler(this.ButtonShowPopup_OnClick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonContainer() {
            // The container div is always constructed directly, without the activator, and gets
            // this control as TemplateControl so names and paths resolve against it.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonContainer = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivButtonContainer";
            @__ctrl.Attributes["class"] = "ib_mobile_ButtonContainer noselect";
            System.Web.UI.IParserAccessor @__parser =  ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Children are added in render order: a resource literal, the info label, a literal
            // break, the description label, a second resource literal, the hidden button and
            // trailing whitespace. The two resource slices are contiguous: the first starts at
            // offset 0 with length 635, so it ends at 635, exactly where the second begins.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 635, true));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControlLabelInfo();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                <br>
                "));
            global::System.Web.UI.WebControls.Label __ctrl2 = this.__BuildControlLabelDescription();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(635, 280, true));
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

          // The template builder calls __BuildControl__control3 only when the panel instantiates
          // its content, so the div container is created inside the panel's template container
          // rather than here.
          __ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            // In conditional mode the panel refreshes during asynchronous postbacks only when
            // triggered by its own triggers, by postbacks from its child controls, or by an
            // explicit Update call.
            __ctrl.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return __ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.mobile_usercontrols_mobilemapbuttonmeteo_ascx __ctrl) {
            // With view state off for the whole control, label text and attributes set in code are
            // not carried across postbacks and must be assigned again on each request.
            __ctrl.EnableViewState = false;
            global::System.Web.UI.UpdatePanel __ctrl1 = this.__BuildControl__control2();
            System.Web.UI.IParserAccessor @__parser =  ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must come before __BuildControlTree, because the resource-based literals created
            // during the build read from the resource pointer set here.
            this.SetStringResourcePointer(__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
