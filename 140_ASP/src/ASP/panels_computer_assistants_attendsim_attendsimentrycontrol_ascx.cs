/*
 * Builds the server control tree for one AttendSim entry row and assigns each built control to the
 * protected field of the same name in the base class. FrameworkInitialize points the control at a
 * string resource and then calls __BuildControlTree, which adds a conditional UpdatePanel followed
 * by a literal cut from that resource. The panel's content template calls
 * __BuildControl__control3, which interleaves static markup with the description label, the
 * entry-name div (which holds EntryNameLabel), the bool toggle and three hidden fields, in page
 * order. The string resource is read by the first instance constructed and kept in static fields
 * that every later instance reuses.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_attendsim_attendsimentrycontrol_ascx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class panels_computer_assistants_attendsim_attendsimentrycontrol_ascx : global::Panels_Computer_Assistants_AttendSim_AttendSimEntryControl {
        
        /// <summary>
        /// Becomes true once an instance has loaded __stringResource, so later constructors skip
        /// ReadStringResource.
        /// </summary>
        static bool @__initialized;

        /// <summary>
        /// Holds the resource returned by ReadStringResource; FrameworkInitialize hands it to
        /// SetStringResourcePointer so literal text can be cut from it by offset and length.
        /// </summary>
        static object @__stringResource;

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_attendsim_attendsimentrycontrol_ascx() {
            // App-relative path of the .ascx markup this class renders, which the control uses to
            // resolve relative paths.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/AttendSim/AttendSimEntryControl.ascx";
            if ((global::ASP.panels_computer_assistants_attendsim_attendsimentrycontrol_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_attendsim_attendsimentrycontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_attendsim_attendsimentrycontrol_ascx.@__initialized = true;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlDescriptionLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;

            // When the activator service provider is set, the label is requested from it;
            // otherwise it is constructed directly. The field assignment written after the else
            // runs in both cases, because the else covers only the construction statement.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;

            if (serviceProvider != null)
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            else
            @__ctrl = new global::System.Web.UI.WebControls.Label();                    this.DescriptionLabel = @__ctrl;
            // TemplateControl ties the label to this user control, so relative paths and resources
            // resolve against it.
            @__ctrl.TemplateControl = this;
            // Applies any theme skin for Label from the hosting page; properties set after this
            // call, such as ID, are assigned over the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DescriptionLabel";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlEntryNameLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;

            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;

            if (serviceProvider != null)
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            else
            @__ctrl = new global::System.Web.UI.WebControls.Label();                    this.EntryNameLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // font-10 is the CSS class the name label renders with.
            @__ctrl.CssClass = "font-10";
            @__ctrl.ID = "EntryNameLabel";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlentryNameDiv() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // The div is created directly from its tag name, without the activator path the other
            // builders take.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");

            this.entryNameDiv = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "entryNameDiv";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "text-ellipsis");
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace literals around the label carry the markup's indentation into the
            // rendered output.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            // EntryNameLabel is built only from inside this div, so the field is assigned exactly
            // when the div is built.
            @__ctrl1 = this.__BuildControlEntryNameLabel();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private ASP.usercontrols_config_boolcontrol_ascx @__BuildControlEntryEnabledInAttendSim() {
            ASP.usercontrols_config_boolcontrol_ascx @__ctrl;

            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;

            if (serviceProvider != null)
                @__ctrl = (ASP.usercontrols_config_boolcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_config_boolcontrol_ascx));
            else
            @__ctrl = new ASP.usercontrols_config_boolcontrol_ascx();                    this.EntryEnabledInAttendSim = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // InitializeAsUserControl on the preceding line attaches the bool control to the page
            // before its properties are set and it joins the tree.
            @__ctrl.ID = "EntryEnabledInAttendSim";
            // Default client click handler; Page_Load in the base class replaces it with an alert
            // when the user lacks rights.
            @__ctrl.ClientClickScript = "findAndUpdate($(this));";

            return @__ctrl;
        }
        
        /// <summary>
        /// Each of the three hidden fields receives one value in Page_Load (Type, SubTitle and the
        /// include flag), and __BuildControl__control3 places each one in its own hiddenContainer
        /// div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldType() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;

            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;

            if (serviceProvider != null)
                @__ctrl = (global::System.Web.UI.WebControls.HiddenField)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField));
            else
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();                    this.HiddenFieldType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldType";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldName() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;

            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;

            if (serviceProvider != null)
                @__ctrl = (global::System.Web.UI.WebControls.HiddenField)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField));
            else
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();                    this.HiddenFieldName = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldName";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldValue() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;

            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;

            if (serviceProvider != null)
                @__ctrl = (global::System.Web.UI.WebControls.HiddenField)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField));
            else
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();                    this.HiddenFieldValue = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldValue";

            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the UpdatePanel's content container. Parsed sub-objects are appended in call
        /// order, so the literals and controls render exactly as listed; moving a call changes
        /// where that control lands in the HTML.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the row: a spacer, the bordered wrapper and the left column that holds the
            // description and the name.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"clearXSmallSpace\"></div>\r\n\r\n        <div class=\"b-bot" +
                    "-1-gray\">\r\n\r\n            \r\n            <div class=\"col-xs-12 col-sm-8 pl-0 mt-2" +
                    "\">\r\n                <div class=\"text-ellipsis\">\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControlDescriptionLabel();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.__BuildControlentryNameDiv();
            __parser.AddParsedSubObject(@__ctrl2);
            // Closes the left column and opens the right-aligned column that holds the toggle and
            // the hidden fields.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            \r\n            <div class=\"col-xs-4 align-ri" +
                    "ght mt-2 min-w-200px\">\r\n                <div class=\"align-right\">\r\n               " +
                    "     "));
            ASP.usercontrols_config_boolcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControlEntryEnabledInAttendSim();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    <div class=\"hiddenContainerType\">\r\n                        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl4;
            @__ctrl4 = this.__BuildControlHiddenFieldType();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"hiddenContainerName\">\r\n   " +
                    "                     "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl5;
            @__ctrl5 = this.__BuildControlHiddenFieldName();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"hiddenContainerValu" +
                    "e\">\r\n                        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl6;
            @__ctrl6 = this.__BuildControlHiddenFieldValue();
            __parser.AddParsedSubObject(@__ctrl6);
            // Closes every div opened by the earlier literals in this method; the opening and
            // closing tags spread across these literals must stay balanced.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            </div>\r\n\r\n            <d" +
                    "iv class=\"clearsmallSpace\"></div>\r\n        </div>\r\n    "));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControl__control2() {
            global::System.Web.UI.UpdatePanel @__ctrl;

            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;

            // The ContentTemplate assignment written after the else runs however the panel was
            // created. The content is built later, when the panel instantiates its template and
            // the builder calls __BuildControl__control3.
            if (serviceProvider != null)
                @__ctrl = (global::System.Web.UI.UpdatePanel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel));
            else
            @__ctrl = new global::System.Web.UI.UpdatePanel();                    @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            // In Conditional mode this panel refreshes only for its own triggers or an explicit
            // Update call, not on every asynchronous postback.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(ASP.panels_computer_assistants_attendsim_attendsimentrycontrol_ascx @__ctrl) {
            System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControl__control2();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(@__ctrl1);
            // Appends the 677-character slice starting at offset 0 of the string resource set in
            // FrameworkInitialize.
            __parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 677, true));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must come before __BuildControlTree, whose resource-based literal reads through this
            // pointer.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_attendsim_attendsimentrycontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
