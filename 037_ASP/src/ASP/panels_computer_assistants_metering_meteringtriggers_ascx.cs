/*
 * Builds and renders the MeteringTriggers.ascx control on top of its code-behind class.
 * FrameworkInitialize calls __BuildControlTree, which creates the top label, bottom label, hidden
 * add button and trigger placeholder in that order and adds each one as a child. It then installs
 * __Render__control1 as the render delegate, which writes the stylesheet links and wrapper divs
 * and renders the children by position, so it depends on that add order. A visible div passes
 * browser clicks on to the hidden button, whose server Click event runs AddTrigger_OnClick.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    /// panels_computer_assistants_metering_meteringtriggers_ascx control.
    /// </summary>
    public class panels_computer_assistants_metering_meteringtriggers_ascx : global::Panels_Computer_Assistants_Metering_MeteringTriggers {
        
        /// <summary>
        /// Static, so one flag is shared by every instance in the app domain; it is set on the
        /// first construction and read nowhere else here.
        /// </summary>
        private static bool @__initialized;

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_metering_meteringtriggers_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Metering/MeteringTriggers.ascx";
            if ((panels_computer_assistants_metering_meteringtriggers_ascx.@__initialized == false)) {
                panels_computer_assistants_metering_meteringtriggers_ascx.@__initialized = true;
            }
        }

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlTopLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            // When an object activator is registered, the label comes from it; otherwise a plain
            // new Label is used.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = (new System.Web.UI.WebControls.Label());
            }
            // Assigned to the code-behind field before returning so Page_Load can set its Text and
            // ToolTip.
            this.TopLabel = @__ctrl;
            // Applies the page theme's Label skin, if there is one, before the ID is set.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TopLabel";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlBotLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = (new System.Web.UI.WebControls.Label());
            }
            this.BotLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "BotLabel";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button __BuildControladdTriggerButton() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = (new System.Web.UI.WebControls.Button());
            }
            this.addTriggerButton = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "addTriggerButton";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // Postbacks from this button run AddTrigger_OnClick, which creates a trigger and
            // reloads the page.
            @__ctrl.Click += new System.EventHandler(this.AddTrigger_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderTriggers() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = (new System.Web.UI.WebControls.PlaceHolder());
            }
            // Unlike the other three controls, this one gets no skin; LoadTriggers clears it and
            // refills it with MeterTrigger controls on each load.
            this.PlaceHolderTriggers = @__ctrl;
            @__ctrl.ID = "PlaceHolderTriggers";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(panels_computer_assistants_metering_meteringtriggers_ascx @__ctrl) {
            System.Web.UI.WebControls.Label __ctrl1;
            System.Web.UI.WebControls.Label __ctrl2;
            System.Web.UI.WebControls.Button __ctrl3;
            System.Web.UI.WebControls.PlaceHolder __ctrl4;
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The add order fixes the child indexes: 0 TopLabel, 1 BotLabel, 2 addTriggerButton, 3
            // PlaceHolderTriggers. __Render__control1 relies on these indexes.
            __ctrl1 = this.__BuildControlTopLabel();
            @__parser.AddParsedSubObject(__ctrl1);
            __ctrl2 = this.__BuildControlBotLabel();
            @__parser.AddParsedSubObject(__ctrl2);
            __ctrl3 = this.__BuildControladdTriggerButton();
            @__parser.AddParsedSubObject(__ctrl3);
            __ctrl4 = this.__BuildControlPlaceHolderTriggers();
            @__parser.AddParsedSubObject(__ctrl4);
            // Replaces the default child rendering, so children appear only where the delegate
            // renders them.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control1));
        }
        
        private void __Render__control1(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            __w.Write("\r\n\r\n<link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382"));
            __w.Write("\"/>\r\n<link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/altavio-meteo.css?rev16382"));
            __w.Write("\"/>\r\n\r\n<div class=\"maxValueLabel\">\r\n    ");
            // Controls[0] is TopLabel, placed in the maxValueLabel div; reordering the children in
            // __BuildControlTree would put labels into the wrong divs.
            parameterContainer.Controls[0].RenderControl(__w);
            __w.Write("\r\n</div>\r\n\r\n<div class=\"minValueLabel\" style=\"\">\r\n    ");
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n</div>\r\n\r\n\r\n<div class=\"MainTriggersContainer\">\r\n    ");
            // The hidden button is still rendered into the page, so the div below can find it by
            // ID and click it.
            parameterContainer.Controls[2].RenderControl(__w);
            __w.Write("\r\n\r\n    ");
            parameterContainer.Controls[3].RenderControl(__w);
            __w.Write("\r\n\r\n    <div class=\"AddTriggerDiv\" onclick=\"document.getElementById(\'");
            // ClientID is the id as rendered inside its naming containers, so getElementById finds
            // this button even when several copies of the control are on one page.
            __w.Write(this.addTriggerButton.ClientID);
            __w.Write("\').click()\"> </div>\r\n</div>\r\n");
        }

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Base initialisation runs first, then the child tree is built, so the child fields
            // exist before the code-behind handles Init and Load.
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
        }
    }
}
