/*
 * Builds the full child-control tree of a status configuration tab and connects its buttons,
 * toggles, popup and timer to event handlers defined in the base class. FrameworkInitialize calls
 * __BuildControlTree, which wraps a single ConfigTab control in a div. ConfigTab's Content
 * template runs __BuildControl__control2, which builds each configuration row in display order.
 * Each row's own Content template runs a numbered __BuildControl__control method that creates the
 * row's inner controls. Every builder stores its control in a base-class field such as
 * LiteralNodeName or BoolShow, so the base class's handlers reach the same instances. Controls
 * created inside a template are assigned only when that template is instantiated, so those fields
 * stay null until then.
 */
namespace ASP {
    
    
    /// <summary>
    /// The base class Panels_Computer_Assistants_Status_ConfigTabStatusControl supplies every field
    /// assigned below (LiteralNodeName, ButtonRenameNode, TimerAutoPostBack and so on) and every
    /// handler wired to a Click, Tick or EventSaveClicked event.
    /// </summary>
    public class panels_computer_assistants_status_configtabstatuscontrol_ascx : global::Panels_Computer_Assistants_Status_ConfigTabStatusControl {
        /// <summary>
        /// Static, so all instances in the application domain share it. Only the constructor reads
        /// or writes it here: the first construction sets it to true and later ones find it already
        /// set.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// DebuggerNonUserCode makes the debugger treat the constructor as non-user code and step
        /// over it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_status_configtabstatuscontrol_ascx() {
            // Records the application-relative path of the .ascx markup behind this control.
            // ASP.NET resolves relative URLs and paths for this control against it.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Status/ConfigTabStatusControl.ascx";
            // Only the first instance finds the flag false. The branch just sets it and does no
            // other one-time setup.
            if ((global::ASP.panels_computer_assistants_status_configtabstatuscontrol_ascx.__initialized == false)) {
                global::ASP.panels_computer_assistants_status_configtabstatuscontrol_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the Literal that shows the node name in the name row. __BuildControl__control3
        /// calls it, so it runs only when ConfigRowName instantiates its Content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Literal __BuildControlLiteralNodeName() {
            // Instances come from WebObjectActivatorStandIn.WebObjectActivator when that provider
            // is non-null, which lets an application-wide activator supply the control. Otherwise
            // the control is constructed directly with new. Every builder below except the div
            // builder uses this same two-way choice.
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::System.Web.UI.WebControls.Literal result;
            if ((gha != null)) {
                result = ((global::System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Literal))));
            }
            else {
                result = new global::System.Web.UI.WebControls.Literal();
            }
            // The field is assigned before the control is configured, so base-class code that
            // reads LiteralNodeName gets the exact instance placed in the tree.
            this.LiteralNodeName = result;
            global::System.Web.UI.WebControls.Literal __ctrl = result;
            // Makes this user control the template owner of the Literal, so the Literal resolves
            // paths and resources in this control's context.
            __ctrl.TemplateControl= this;
            // The ID scopes the control for FindControl and keys its view state and postback data
            // within its naming container.
            __ctrl.ID = "LiteralNodeName";
            return result;
        }

        /// <summary>
        /// Creates the rename button shown at the right of the name row and routes its clicks to
        /// ButtonRenameNode_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonRenameNode() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_button_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonRenameNode = result;
            global::ASP.usercontrols_button_ascx __ctrl = result;
            // A user control constructed in code must be initialized against the page before use.
            // InitializeAsUserControl builds the button's own child tree and attaches it to
            // this.Page.
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ButtonRenameNode";
            __ctrl.Width = 150;
            __ctrl.Height = 40;
            // Reads key BUTTON_RENAME from the global resource class "Resource" for the current UI
            // culture. Convert.ToString returns an empty string when the lookup yields null, so
            // the button shows no text rather than failing.
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_RENAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The handler lives in the base class. This line is the only place the button's Click
            // is hooked up, so removing it silences the rename button.
            __ctrl.Click+= new global::System.EventHandler(this.ButtonRenameNode_OnClick);
            return result;
        }

        /// <summary>
        /// Builds the right-floated div that wraps the rename button. Unlike the other builders, it
        /// always creates the div with new and never asks the activator.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonRenameNode() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonRenameNode = @__ctrl;
            @__ctrl.TemplateControl= this;
            @__ctrl.ID = "DivButtonRenameNode";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float: right");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // AddParsedSubObject appends children in call order, so this whitespace, the button
            // and the trailing whitespace render in exactly that sequence inside the div.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            // Building the button here means ButtonRenameNode is assigned only when the div is
            // built, that is, when the name row's template runs.
            global::ASP.usercontrols_button_ascx __ctrl1 = this.__BuildControlButtonRenameNode();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }

        /// <summary>
        /// Template body for ConfigRowName. The bold left-floated div holds the node-name Literal,
        /// and DivButtonRenameNode floats to its right. Both sit inside one outer div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control3(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        <div style=\"float: left; font-weight: bold\">" +
                        "\r\n                            "));
            global::System.Web.UI.WebControls.Literal __ctrl1 = this.__BuildControlLiteralNodeName();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        </div>\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2 = this.__BuildControlDivButtonRenameNode();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Creates the name row. Its Content template is __BuildControl__control3 and its title
        /// comes from resource key NAME.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowName() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configrowcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowName = result;
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl = result;
            // Wraps __BuildControl__control3 in a CompiledTemplateBuilder. The row runs that
            // method each time it instantiates Content, and the inner controls and their fields
            // are created on that call.
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowName";
            // Same resource lookup and null-to-empty conversion as the button text, using key
            // NAME.
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "NAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return result;
        }

        /// <summary>
        /// Creates the description text box inside the description row at a fixed width of 400
        /// pixels.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxDescription() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::System.Web.UI.WebControls.TextBox result;
            if ((gha != null)) {
                result = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                result = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxDescription = result;
            global::System.Web.UI.WebControls.TextBox __ctrl = result;
            __ctrl.TemplateControl= this;
            // Applies the page theme's stylesheet skin for TextBox, if the page has one, before ID
            // and Width are set.
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxDescription";
            // Unit(400D, Pixel) renders as a CSS width of 400px.
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(400D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return result;
        }

        /// <summary>
        /// Template body for ConfigRowDescription. It places only TextBoxDescription between two
        /// whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control4(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Creates the description row, with __BuildControl__control4 as its Content template and
        /// resource key DESCRIPTION as its title.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDescription() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configrowcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDescription = result;
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl = result;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control4));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowDescription";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return result;
        }

        /// <summary>
        /// Creates an empty PlaceHolder. This code adds no children to it, so it renders nothing
        /// unless controls are added through the PlaceHolderEntries field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderEntries() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::System.Web.UI.WebControls.PlaceHolder result;
            if ((gha != null)) {
                result = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                result = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderEntries = result;
            global::System.Web.UI.WebControls.PlaceHolder __ctrl = result;
            __ctrl.TemplateControl= this;
            __ctrl.ID = "PlaceHolderEntries";
            return result;
        }

        /// <summary>
        /// Creates the text box for a new choice entry. It is skinned from the page theme like
        /// TextBoxDescription but gets no explicit width.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxNewChoice() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::System.Web.UI.WebControls.TextBox result;
            if ((gha != null)) {
                result = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                result = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxNewChoice = result;
            global::System.Web.UI.WebControls.TextBox __ctrl = result;
            __ctrl.TemplateControl= this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxNewChoice";
            return result;
        }

        /// <summary>
        /// Creates the button beside TextBoxNewChoice and routes its clicks to
        /// ButtonNewChoice_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonNewChoice() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_button_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonNewChoice = result;
            global::ASP.usercontrols_button_ascx __ctrl = result;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ButtonNewChoice";
            __ctrl.Width = 150;
            __ctrl.Height = 40;
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NEW_CHOICE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The base-class handler runs on postback. It can read what the user typed through the
            // TextBoxNewChoice field, because both controls are built in the same template call.
            __ctrl.Click+= new global::System.EventHandler(this.ButtonNewChoice_OnClick);
            return result;
        }

        /// <summary>
        /// Template body for ConfigRowNewEntry. The new-choice text box floats left and its button
        /// floats right, inside one outer div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control5(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        <div style=\"float: left" +
                        "\">\r\n                            "));
            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxNewChoice();
            @__parser.AddParsedSubObject(__ctrl1);
            // This literal closes the left div and opens the right one, so the button built next
            // lands in the right-floated div.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        </div>\r\n                        <div style=\"float: right\"" +
                        ">\r\n                            "));
            global::ASP.usercontrols_button_ascx __ctrl2 = this.__BuildControlButtonNewChoice();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n\r\n                "));
        }

        /// <summary>
        /// Creates the new-entry row, with __BuildControl__control5 as its Content template, an
        /// explicitly empty Subtitle and a title from CONFIG_STATUS_EDIT_CHOICE_NEW.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowNewEntry() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configrowcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowNewEntry = result;
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl = result;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control5));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowNewEntry";
            __ctrl.Subtitle = "";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_STATUS_EDIT_CHOICE_NEW"), global::System.Globalization.CultureInfo.CurrentCulture);
            return result;
        }

        /// <summary>
        /// Creates the show/hide toggle. Its on and off states carry different resource texts, and
        /// both states share one Click handler, Show_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolShow() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_boolcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolShow = result;
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl = result;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolShow";
            // OnWidth and OffWidth are both 150, so the toggle keeps the same width when it
            // switches state.
            __ctrl.OnWidth = 150;
            __ctrl.OffWidth = 150;
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_CHOICE_DISPLAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_CHOICE_HIDE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // One handler serves both states. Show_OnClick has to work out the current state
            // itself, for example from the BoolShow field.
            __ctrl.Click+= new global::System.EventHandler(this.Show_OnClick);
            return result;
        }

        /// <summary>
        /// Template body for ConfigRowShow. It right-floats BoolShow.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control6(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div style=\"float: right\">\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl1 = this.__BuildControlBoolShow();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Creates the show row, with __BuildControl__control6 as its Content template. Unlike most
        /// rows, it sets both a title and a subtitle from resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowShow() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configrowcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowShow = result;
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl = result;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control6));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowShow";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_STATUS_DISPLAY_STATUS"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_STATUS_DISPLAY_STATUS_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return result;
        }

        /// <summary>
        /// Creates the automatic/manual toggle, with on text BUTTON_AUTOMATIC and off text
        /// BUTTON_MANUAL, and routes clicks to BoolAutoMode_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolAutoMode() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_boolcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolAutoMode = result;
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl = result;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolAutoMode";
            __ctrl.OnWidth = 150;
            __ctrl.OffWidth = 150;
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_AUTOMATIC"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_MANUAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click+= new global::System.EventHandler(this.BoolAutoMode_OnClick);
            return result;
        }

        /// <summary>
        /// Template body for ConfigRowAutoMode. It right-floats BoolAutoMode.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control7(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div style=\"float: right\">\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl1 = this.__BuildControlBoolAutoMode();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Creates the auto-mode row, with __BuildControl__control7 as its Content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowAutoMode() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configrowcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowAutoMode = result;
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl = result;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control7));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowAutoMode";
            // The row starts hidden. An invisible control does not render itself or its children,
            // so BoolAutoMode stays off the page until code sets ConfigRowAutoMode.Visible to
            // true.
            __ctrl.Visible = false;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_STATUS_AUTOMATIC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return result;
        }

        /// <summary>
        /// Creates the wide blue button in the pro row and routes its clicks to
        /// SetToProfiMode_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlSetToProfiMode() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_button_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_button_ascx();
            }
            this.SetToProfiMode = result;
            global::ASP.usercontrols_button_ascx __ctrl = result;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "SetToProfiMode";
            __ctrl.Width = 250;
            __ctrl.Height = 30;
            // Color is a string property of the button user control. This button passes "Blue" and
            // the delete button passes "Red".
            __ctrl.Color = "Blue";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_PRO"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click+= new global::System.EventHandler(this.SetToProfiMode_OnClick);
            return result;
        }

        /// <summary>
        /// Template body for ConfigRowPro. It right-floats the SetToProfiMode button.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control8(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div style=\"float: right\">\r\n                       "));
            global::ASP.usercontrols_button_ascx __ctrl1 = this.__BuildControlSetToProfiMode();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Creates the pro row, with __BuildControl__control8 as its Content template and a title
        /// and subtitle from CONFIG_STATUS_SWITCH_PRO_TITLE and CONFIG_STATUS_SWITCH_PRO_DESC.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPro() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configrowcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPro = result;
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl = result;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control8));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowPro";
            // Hidden like ConfigRowAutoMode. The SetToProfiMode button inside it is not rendered
            // until the row is made visible.
            __ctrl.Visible = false;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_STATUS_SWITCH_PRO_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_STATUS_SWITCH_PRO_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return result;
        }

        /// <summary>
        /// Creates the red delete button and routes its clicks to ButtonDeleteStatus_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonDeleteStatus() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_button_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDeleteStatus = result;
            global::ASP.usercontrols_button_ascx __ctrl = result;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ButtonDeleteStatus";
            __ctrl.Width = 150;
            __ctrl.Height = 40;
            __ctrl.Color = "Red";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click+= new global::System.EventHandler(this.ButtonDeleteStatus_OnClick);
            return result;
        }

        /// <summary>
        /// Template body for ConfigRowDeleteStatus. It right-floats ButtonDeleteStatus.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control9(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div style=\"float: right\">\r\n                        "));
            global::ASP.usercontrols_button_ascx __ctrl1 = this.__BuildControlButtonDeleteStatus();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Creates the delete row, with __BuildControl__control9 as its Content template and
        /// resource key DELETE as its title.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDeleteStatus() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configrowcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDeleteStatus = result;
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl = result;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control9));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowDeleteStatus";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return result;
        }

        /// <summary>
        /// Creates the rename popup. It is built directly in the tab content rather than inside a
        /// row, and it reports a save through EventSaveClicked, which goes to
        /// SaveEditedName_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.panels_computer_popups_popuponetextbox_ascx __BuildControlPopUpRenameEntry() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.panels_computer_popups_popuponetextbox_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.panels_computer_popups_popuponetextbox_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_popups_popuponetextbox_ascx))));
            }
            else {
                result = new global::ASP.panels_computer_popups_popuponetextbox_ascx();
            }
            this.PopUpRenameEntry = result;
            global::ASP.panels_computer_popups_popuponetextbox_ascx __ctrl = result;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "PopUpRenameEntry";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_STATUS_RENAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The popup's Description reuses resource key DESCRIPTION, the same key that titles
            // the description row.
            __ctrl.Description = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OkText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_RENAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            // EventSaveClicked is a custom event of the popup control, not a Click. This is the
            // only subscription made here, so a save in the popup reaches the base class only
            // through SaveEditedName_OnClick.
            __ctrl.EventSaveClicked+= new global::System.EventHandler(this.SaveEditedName_OnClick);
            return result;
        }

        /// <summary>
        /// Creates a disabled ASP.NET AJAX Timer whose Tick goes to Timer_Tick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.Timer __BuildControlTimerAutoPostBack() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::System.Web.UI.Timer result;
            if ((gha != null)) {
                result = ((global::System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.Timer))));
            }
            else {
                result = new global::System.Web.UI.Timer();
            }
            this.TimerAutoPostBack = result;
            global::System.Web.UI.Timer __ctrl = result;
            __ctrl.TemplateControl= this;
            __ctrl.ID = "TimerAutoPostBack";
            // Timer.Interval is in milliseconds, so once enabled the timer posts back every 300
            // ms.
            __ctrl.Interval = 300;
            // Starts disabled, so the timer sends no postbacks until code sets
            // TimerAutoPostBack.Enabled to true.
            __ctrl.Enabled = false;
            __ctrl.Tick+= new global::System.EventHandler<global::System.EventArgs>(this.Timer_Tick);
            return result;
        }

        /// <summary>
        /// Content template for UpdatePanelAutoPostBack. Its only child is the timer.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control10(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.Timer __ctrl1 = this.__BuildControlTimerAutoPostBack();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Creates the UpdatePanel around the timer. Because the timer is a child of the panel, its
        /// ticks post back asynchronously and refresh this panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelAutoPostBack() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::System.Web.UI.UpdatePanel result;
            if ((gha != null)) {
                result = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                result = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBack = result;
            global::System.Web.UI.UpdatePanel __ctrl = result;
            __ctrl.TemplateControl= this;
            __ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control10));
            __ctrl.ID = "UpdatePanelAutoPostBack";
            // In Conditional mode the panel refreshes only when one of its own triggers fires or
            // Update is called. Postbacks raised by other controls do not redraw it.
            __ctrl.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return result;
        }

        /// <summary>
        /// Content template of ConfigTab. The rows are added in this order, so on the page the
        /// order is name, description, entries placeholder, new entry, show, auto mode, pro,
        /// delete, then the rename popup and the timer panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control2(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            \r\n            \r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl1 = this.__BuildControlConfigRowName();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl2 = this.__BuildControlConfigRowDescription();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            \r\n            <Content>\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder __ctrl3 = this.__BuildControlPlaceHolderEntries();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </Content>\r\n\r\n            \r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl4 = this.__BuildControlConfigRowNewEntry();
            @__parser.AddParsedSubObject(__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n            \r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl5 = this.__BuildControlConfigRowShow();
            @__parser.AddParsedSubObject(__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            \r\n            \r\n             "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl6 = this.__BuildControlConfigRowAutoMode();
            @__parser.AddParsedSubObject(__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            \r\n              \r\n             "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl7 = this.__BuildControlConfigRowPro();
            @__parser.AddParsedSubObject(__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl8 = this.__BuildControlConfigRowDeleteStatus();
            @__parser.AddParsedSubObject(__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            \r\n            "));
            global::ASP.panels_computer_popups_popuponetextbox_ascx __ctrl9 = this.__BuildControlPopUpRenameEntry();
            @__parser.AddParsedSubObject(__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            global::System.Web.UI.UpdatePanel __ctrl10 = this.__BuildControlUpdatePanelAutoPostBack();
            @__parser.AddParsedSubObject(__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
        }

        /// <summary>
        /// Creates the outer tab control. __BuildControl__control2 is its Content template and its
        /// back button is hidden.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTab() {
            global::System.IServiceProvider gha = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            global::ASP.usercontrols_config_configtabcontrol_ascx result;
            if ((gha != null)) {
                result = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                result = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTab = result;
            global::ASP.usercontrols_config_configtabcontrol_ascx __ctrl = result;
            // Every other field in this class is set inside this template, so none of them is
            // assigned until ConfigTab instantiates Content.
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTab";
            // HideBackButton is a property of the tab user control. Setting it to true suppresses
            // that control's back button for this tab.
            __ctrl.HideBackButton = true;
            return result;
        }

        /// <summary>
        /// Root builder. It adds ConfigTab wrapped in literal div markup as the only non-literal
        /// child of this user control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(panels_computer_assistants_status_configtabstatuscontrol_ascx __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n<div>\r\n\r\n    "));
            global::ASP.usercontrols_config_configtabcontrol_ascx __ctrl1 = this.__BuildControlConfigTab();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n</div>"));
        }

        /// <summary>
        /// Runs the base initialization first and then builds the child tree. After this call
        /// ConfigTab exists, and the template-built controls appear once their templates are
        /// instantiated.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
        }
    }
}
