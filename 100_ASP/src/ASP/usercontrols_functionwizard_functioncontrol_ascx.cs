/*
 * Builds the fixed control hierarchy of the function wizard's FunctionControl user control when
 * the framework initializes it. FrameworkInitialize calls __BuildControlTree, which adds an
 * UpdatePanel and a jQuery script block to this control. The UpdatePanel's content template builds
 * the rest when it is instantiated: an add/remove panel holding the Add and Remove controls, and a
 * content area with a left image, a header, a text panel and a Run button. Every builder gets its
 * instance from WebObjectActivator when one is set and otherwise uses new. It then stores the
 * instance in the matching base-class field, sets its ID and properties, and appends children and
 * literal markup in rendering order.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Globalization;
    using InterfacesAndClasses;
    
    
    /// <summary>
    /// Supplies the markup half of UserControls_FunctionWizard_FunctionControl, whose fields (Add,
    /// Run, Caption and the rest) are filled by the builders below and whose Run_OnClick handles
    /// the Run button.
    /// </summary>
    public class usercontrols_functionwizard_functioncontrol_ascx : global::UserControls_FunctionWizard_FunctionControl {
        
        /// <summary>
        /// Static, so it is shared by every instance of the class in the application domain. It
        /// goes from false to true on the first construction and stays true afterwards.
        /// </summary>
        private static bool @__initialized;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_functionwizard_functioncontrol_ascx() {
            // Gives the control its location inside the application, so that URLs and paths
            // relative to this control resolve against the FunctionWizard folder.
            this.AppRelativeVirtualPath = "~/UserControls/FunctionWizard/FunctionControl.ascx";
            // Only the first instance enters this branch. Later instances see true and skip it.
            if ((global::ASP.usercontrols_functionwizard_functioncontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_functionwizard_functioncontrol_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_functionwizard_addcontrol_ascx @__BuildControlAdd() {
            global::ASP.usercontrols_functionwizard_addcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_functionwizard_addcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_functionwizard_addcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_functionwizard_addcontrol_ascx();
            }
            // Stores the instance in the base-class field before initialization, so the field is
            // set even while the child builds its own tree.
            this.Add = @__ctrl;
            // InitializeAsUserControl attaches the child to this page and runs its own framework
            // initialization, so the child's inner controls exist once this call returns.
            @__ctrl.InitializeAsUserControl(this.Page);
            // The ID becomes part of the UniqueID and client ID that postbacks and scripts use to
            // find this control, so changing it affects both.
            @__ctrl.ID = "Add";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_functionwizard_removecontrol_ascx @__BuildControlRemove() {
            global::ASP.usercontrols_functionwizard_removecontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_functionwizard_removecontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_functionwizard_removecontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_functionwizard_removecontrol_ascx();
            }
            this.Remove = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Remove";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControladdRemove() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.addRemove = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "addRemove";
            @__ctrl.CssClass = "buttons";
            // AddParsedSubObject appends to the panel's Controls in call order, so the order of
            // these calls is the order in which the content renders.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_functionwizard_addcontrol_ascx @__ctrl1 = this.@__BuildControlAdd();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div style=\"clear: both; height: 10px;\"></div>\r\n                "));
            global::ASP.usercontrols_functionwizard_removecontrol_ascx @__ctrl2 = this.@__BuildControlRemove();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlleftImage() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.leftImage = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "leftImage";
            @__ctrl.CssClass = "picture imageTooltip";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("&nbsp;"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlInfoImage() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.InfoImage = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "InfoImage";
            @__ctrl.CssClass = "tmi-info imageTooltip infoImage descriptionInfoImage";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlToogleButton() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ToogleButton = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ToogleButton";
            @__ctrl.Visible = false;
            @__ctrl.Text = "-";
            @__ctrl.Width = 30;
            @__ctrl.Height = 15;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Literal @__BuildControlLiteralCaption() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Literal();
            }
            this.LiteralCaption = @__ctrl;
            @__ctrl.ID = "LiteralCaption";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlCaption() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.Caption = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Caption";
            @__ctrl.Font.Bold = true;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlFallBackCaption() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.FallBackCaption = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "FallBackCaption";
            @__ctrl.Font.Bold = true;
            @__ctrl.Visible = false;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlDescription() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.Description = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Description";
            @__ctrl.Text = "(i)";
            @__ctrl.Visible = false;
            @__ctrl.BorderColor = global::System.Drawing.Color.LightGray;
            @__ctrl.BackColor = global::System.Drawing.Color.Blue;
            @__ctrl.Font.Italic = true;
            // FontUnit wraps a Unit of 20 points, so the size renders as 20pt and does not follow
            // the surrounding font size.
            @__ctrl.Font.Size = new FontUnit(new System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Point));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlHeaderPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.HeaderPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "HeaderPanel";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlInfoImage();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl2 = this.@__BuildControlToogleButton();
            @__parser.AddParsedSubObject(@__ctrl2);
            // This literal opens the margin div, and the literal after FallBackCaption closes it.
            // Markup tags here are split across literals, so when controls are inserted or moved,
            // the tags must stay balanced across these strings.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"margin-left: 10px; margin-top: 10px;\">\r\n                                "));
            global::System.Web.UI.WebControls.Literal @__ctrl3 = this.@__BuildControlLiteralCaption();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControlCaption();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));
            global::System.Web.UI.WebControls.Label @__ctrl5 = this.@__BuildControlFallBackCaption();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                            "));
            global::System.Web.UI.WebControls.Label @__ctrl6 = this.@__BuildControlDescription();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <br/>\r\n\r\n                        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlwebshortLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.webshortLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "webshortLabel";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderDescription() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderDescription = @__ctrl;
            @__ctrl.ID = "PlaceHolderDescription";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControltooltipLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.tooltipLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "tooltipLabel";
            @__ctrl.Font.Bold = true;
            @__ctrl.Font.Size = new FontUnit(new System.Web.UI.WebControls.Unit(8D, global::System.Web.UI.WebControls.UnitType.Point));
            @__ctrl.Visible = false;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlreturnDescriptionLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.returnDescriptionLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "returnDescriptionLabel";
            @__ctrl.Font.Size = new FontUnit(new System.Web.UI.WebControls.Unit(8D, global::System.Web.UI.WebControls.UnitType.Point));
            @__ctrl.Visible = false;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlwebPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.webPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "webPanel";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                            "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlwebshortLabel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <br/>\r\n                            "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl2 = this.@__BuildControlPlaceHolderDescription();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <br/>\r\n                            <br/>\r\n                            "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControltooltipLabel();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControlreturnDescriptionLabel();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlRun() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Run = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Run";
            @__ctrl.Symbol = "tmi-triangle-filled-right";
            @__ctrl.Color = "green";
            @__ctrl.SymbolColor = "white";
            @__ctrl.Height = 40;
            @__ctrl.Width = 40;
            // Reads the tooltip from the global resource file "Resource" under the key
            // ASSISTANT_BUTTON_RUN_TOOLTIP, for the current UI culture. Convert.ToString turns a
            // null resource into an empty string.
            @__ctrl.Tooltip = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "ASSISTANT_BUTTON_RUN_TOOLTIP"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The Click handler is attached while the tree is built, before any postback events
            // are raised, so a postback from Run can reach Run_OnClick.
            @__ctrl.Click += new System.EventHandler(this.Run_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlRunEvalImage() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.RunEvalImage = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "RunEvalImage";
            @__ctrl.Visible = false;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControl__control3() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "RunEvalPanel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: absolute; right: 5px; bottom: 50px;");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlRunEvalImage();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlContentPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.ContentPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ContentPanel";
            @__ctrl.CssClass = "content";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: relative");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        "));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlHeaderPanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        "));
            global::System.Web.UI.WebControls.Panel @__ctrl2 = this.@__BuildControlwebPanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            // This literal opens the absolutely positioned div for Run, 13px from the right and
            // bottom edges. The literal after Run closes it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        <div style=\"position: absolute; right: 13px; bottom: 13px;\">\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl3 = this.@__BuildControlRun();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                        \r\n                        "));
            global::System.Web.UI.WebControls.Panel @__ctrl4 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlOverPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.OverPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "content function";
            @__ctrl.ID = "OverPanel";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                <div class=\"picture-box\">\r\n                    "));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlleftImage();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            global::System.Web.UI.WebControls.Panel @__ctrl2 = this.@__BuildControlContentPanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControladdRemovePanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.addRemovePanel = @__ctrl;
            // This panel is created inside the UpdatePanel's template rather than added straight
            // to this control. Setting TemplateControl ties it, and the controls below it, to this
            // user control.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "addRemovePanel";
            @__ctrl.CssClass = "add-remove";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControladdRemove();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            \r\n\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl2 = this.@__BuildControlOverPanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControladdRemovePanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlFunctionUpdatePanel() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.FunctionUpdatePanel = @__ctrl;
            // CompiledTemplateBuilder delays building the content until the UpdatePanel
            // instantiates its template into its own container.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.ID = "FunctionUpdatePanel";
            // In Conditional mode, the panel re-renders during an asynchronous postback only when
            // one of its triggers or child controls causes it, when Update() is called, or when an
            // enclosing UpdatePanel refreshes.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_functionwizard_functioncontrol_ascx @__ctrl) {
            // Turning off view state here also turns it off for every descendant. Visibility, text
            // and other values that code changes at runtime are therefore not kept across
            // postbacks and must be set again on each request.
            @__ctrl.EnableViewState = false;
            global::System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControlFunctionUpdatePanel();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
                    // Defines toogleWidth(id) using jQuery's $, which must already be loaded when
                    // it is called. If the element is exactly 440px wide it animates to 98.5%, and
                    // any other width (for example 900px) animates back to 440px. Nothing in this
                    // control calls it, and each instance on a page emits the same definition
                    // again.
                    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n<script type=\"text/javascript\">\r\n\r\n    function toogleWidth(id) {\r\n\r\n        var toggleWidth = $(\'#\' + id).width() == 440 ? \"98.5%\" : \"440\";\r\n        $(\'#\' + id).animate({ width: toggleWidth });\r\n    }\r\n\r\n</script>"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
