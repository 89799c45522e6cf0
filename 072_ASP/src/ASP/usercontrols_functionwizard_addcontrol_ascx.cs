/*
 * Builds the control tree of the function wizard's add control. The tree is one AddPanel holding
 * the main add button, four smaller buttons that insert a function, a comment, a code block or an
 * if statement, and a hidden LastAddPanel with its own button and caption label.
 * FrameworkInitialize first points the control at a string resource that is loaded once into a
 * static field, then calls the tree builder. Each builder places its child builders' results
 * between literal markup, assigns the built control to the matching protected field of the base
 * class and subscribes its Click to a base-class handler.
 */
namespace ASP {
    using System;
    
    
    /// <summary>
    /// Supplies only construction: the fields it assigns and the handlers it subscribes are
    /// declared in the base class, which decides at runtime which of these controls are visible.
    /// </summary>
    public class usercontrols_functionwizard_addcontrol_ascx : global::UserControls_FunctionWizard_AddControl {
        
        /// <summary>
        /// Shared by every instance: set after the first constructor call has loaded the string
        /// resource, so later instances skip the read.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Resource data read once per type and handed to each instance in FrameworkInitialize; the
        /// resource-based literal in LastAddPanel is cut from it.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_functionwizard_addcontrol_ascx() {
            // Set first so that relative URLs inside the control resolve against the location of
            // its .ascx file.
            this.AppRelativeVirtualPath = "~/UserControls/FunctionWizard/AddControl.ascx";
            // The read happens on the first construction only; later constructions reuse the
            // static value.
            if ((global::ASP.usercontrols_functionwizard_addcontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_functionwizard_addcontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_functionwizard_addcontrol_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlbutton() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            // When an activator service provider is registered, the control is requested from it;
            // without one the parameterless constructor is used. Every builder in this class
            // follows the same pattern.
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            // Stored in the base-class field before its properties are set, so the code-behind
            // handlers can reach it by that field name.
            this.button = @__ctrl;
            // Prepares the nested user control to run inside this page before its properties are
            // assigned; the plain web controls below call ApplyStyleSheetSkin instead.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button";
            @__ctrl.Symbol = "Assistant/Programm_AssistentPlus_Icon.png";
            // Opaque and TextSize are set as text here, while Height takes a number.
            @__ctrl.Opaque = "5";
            @__ctrl.Height = 40;
            @__ctrl.TextSize = "20";
            // View state is off for this button, so its property values are not saved into the
            // page's view state between postbacks.
            @__ctrl.EnableViewState = false;
            // The main add button opens the assistant; LastAddImageButton is subscribed to the
            // same ButtonOnClick handler.
            @__ctrl.Click += new System.EventHandler(this.ButtonOnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlAddFunction() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.AddFunction = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AddFunction";
            @__ctrl.Text = "Function";
            @__ctrl.Height = 20;
            @__ctrl.Width = 60;
            @__ctrl.TextSize = "10";
            @__ctrl.Click += new System.EventHandler(this.NewFunctionOnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlAddComment() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.AddComment = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AddComment";
            @__ctrl.Text = "Kommentar";
            @__ctrl.Height = 20;
            @__ctrl.Width = 60;
            @__ctrl.TextSize = "10";
            @__ctrl.Click += new System.EventHandler(this.NewCommentOnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlAddCode() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.AddCode = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AddCode";
            @__ctrl.Text = "Code-Block";
            @__ctrl.Height = 20;
            @__ctrl.Width = 60;
            @__ctrl.TextSize = "10";
            @__ctrl.Click += new System.EventHandler(this.AddCodeOnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlAddIf() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.AddIf = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AddIf";
            @__ctrl.Text = "If Statement";
            @__ctrl.Height = 20;
            // The If Statement caption gets a button 80 wide instead of the 60 used by the other
            // three insert buttons.
            @__ctrl.Width = 80;
            @__ctrl.TextSize = "10";
            @__ctrl.Click += new System.EventHandler(this.AddIf_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button @__BuildControlLastAddImageButton() {
            System.Web.UI.WebControls.Button @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.LastAddImageButton = @__ctrl;
            // The page theme's skin is applied before ID and CssClass are set, so the values
            // assigned afterwards override the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LastAddImageButton";
            @__ctrl.CssClass = "lastAdd";
            @__ctrl.Click += new System.EventHandler(this.ButtonOnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Label has no TextSize property, so TextSize is written as a raw HTML attribute and
            // reaches the browser unchanged.
            @__ctrl.Attributes["TextSize"] = "10";
            @__ctrl.Attributes["style"] = "cursor: pointer;border-bottom: 0px solid; text-align: center;color: #999999";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(120);
            @__ctrl.Height = System.Web.UI.WebControls.Unit.Pixel(20);
            // The text comes from the global resource file Resource under the key
            // ASSISTANT_CONTROL_ADD_COMMAND and is converted with the current culture, so its
            // language follows the request culture.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ASSISTANT_CONTROL_ADD_COMMAND"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlLastAddPanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.LastAddPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LastAddPanel";
            // Hidden by default; the code-behind's Page_Load shows it only when IsLast is true.
            @__ctrl.Visible = false;
            @__ctrl.CssClass = "content function centerChildren absolute-Center lastAddPanel";
            @__ctrl.Attributes["style"] = "position: relative;  margin-left: 10px; margin-right: 65px;";
            // Children are added in document order through AddParsedSubObject, with literal markup
            // between the controls, which fixes both the Controls collection and the render order.
            System.Web.UI.IParserAccessor __parser = ( ( System.Web.UI.IParserAccessor)( ( @__ctrl)));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"absolute-Center centerChildren addButtonDiv\" style=\"top: 0; z" +
                        "-index: 15;\">\r\n            "));
            System.Web.UI.WebControls.Button @__ctrl1 = this.__BuildControlLastAddImageButton();
            __parser.AddParsedSubObject(@__ctrl1);
            // Literal markup taken from the string resource at offset 0 with length 347 rather
            // than held inline; it depends on SetStringResourcePointer having run in
            // FrameworkInitialize.
            __parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 347, true));
            System.Web.UI.WebControls.Label @__ctrl2 = this.__BuildControl__control2();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlAddPanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.AddPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "AddPanel";
            @__ctrl.CssClass = "centerChildren";
            System.Web.UI.IParserAccessor __parser = ( ( System.Web.UI.IParserAccessor)( ( @__ctrl)));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    \r\n    <div class=\"addButtonDiv\">\r\n    "));
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlbutton();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    "));
            global::ASP.usercontrols_button_ascx @__ctrl2 = this.@__BuildControlAddFunction();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::ASP.usercontrols_button_ascx @__ctrl3 = this.@__BuildControlAddComment();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::ASP.usercontrols_button_ascx @__ctrl4 = this.@__BuildControlAddCode();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::ASP.usercontrols_button_ascx @__ctrl5 = this.@__BuildControlAddIf();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    \r\n    "));
            System.Web.UI.WebControls.Panel @__ctrl6 = this.@__BuildControlLastAddPanel();
            __parser.AddParsedSubObject(@__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_functionwizard_addcontrol_ascx @__ctrl) {
            @__ctrl.EnableViewState = false;
            System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlAddPanel();
            System.Web.UI.IParserAccessor __parser = ( ( System.Web.UI.IParserAccessor)( ( @__ctrl)));
            __parser.AddParsedSubObject(@__ctrl1);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must run before __BuildControlTree, because building LastAddPanel creates the
            // resource-based literal, which reads from this pointer.
            this.SetStringResourcePointer(global::ASP.usercontrols_functionwizard_addcontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
