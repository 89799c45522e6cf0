/*
 * Builds the control tree for a CSV picker settings page that sits under the Config master page.
 * The head region writes two stylesheet links through a render delegate. The main region holds one
 * tab, which contains a column of config rows with resource-driven titles: description, long
 * description, interval, file format, a CSV values block with a create button, and a delete
 * button, followed by a two-text-box pop-up. FrameworkInitialize starts the build, and each row's
 * inner content is passed as a template delegate that runs only when the row instantiates it. Each
 * builder stores its control in an inherited field so the base class and its handlers can reach
 * it. Static fields hold a string resource and a file-dependency list that all instances share.
 */
#pragma warning disable 1591

namespace ASP
{
    using System.Web.UI.WebControls;
    using System.Drawing;

    /// <summary>
    /// Derives from the code-behind class, which declares the control fields and event handlers
    /// assigned below, since this class declares only its three static fields. It also implements
    /// IHttpHandler, so the runtime can hand requests directly to ProcessRequest.
    /// </summary>
    public class panels_computer_assistants_statistics_configcsvpicker_aspx : global::Panels_Computer_Assistants_Statistics_ConfigCSVPicker, System.Web.IHttpHandler
    {
        /// <summary>
        /// Stays false until a constructor has filled the two shared fields below. After that,
        /// later instances skip the resource read and the dependency wrapping.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// Holds the string resource from ReadStringResource, shared by every instance and passed
        /// to SetStringResourcePointer in FrameworkInitialize.
        /// </summary>
        private static object @__stringResource;

        /// <summary>
        /// Holds the wrapped dependency list built once in the constructor and registered again on
        /// each request in FrameworkInitialize. This lets the runtime notice when any listed markup
        /// or code file changes.
        /// </summary>
        private static object @__fileDependencies;

        /// <summary>
        /// Sets the page's app-relative path, then fills the shared static fields if no earlier
        /// instance has done so.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_statistics_configcsvpicker_aspx()
        {
            // This is the page's own path inside the application, assigned on every construction
            // and not cached with the static fields.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Statistics/ConfigCSVPicker.aspx";
            // This check takes no lock, so two instances constructed at the same moment may both
            // run the block. They would only repeat the same assignments.
            if ((global::ASP.panels_computer_assistants_statistics_configcsvpicker_aspx.@__initialized == false))
            {
                global::ASP.panels_computer_assistants_statistics_configcsvpicker_aspx.@__stringResource = this.ReadStringResource();
                // The list covers the page, its master page, and each user control used in the
                // tree below, each with its code file.
                global::ASP.panels_computer_assistants_statistics_configcsvpicker_aspx.@__fileDependencies = this.GetWrappedFileDependencies(new string[] {
                                        "~/UserControls/Config/ConfigTabsControl.ascx",
                                        "~/UserControls/Config/ApplicationStartStopControl.ascx.cs",
                                        "~/Panels/Computer/PopUps/PopUpTwoTextBox.ascx.cs",
                                        "~/UserControls/Button.ascx",
                                        "~/UserControls/Config/ConfigRowControl.ascx.cs",
                                        "~/UserControls/Config/ConfigRowControl.ascx",
                                        "~/UserControls/Config/ConfigTabControl.ascx",
                                        "~/MasterPages/Config.master",
                                        "~/UserControls/Config/ApplicationStartStopControl.ascx",
                                        "~/Panels/Computer/Assistants/Statistics/CsvPickerValueControl.ascx.cs",
                                        "~/Panels/Computer/PopUps/PopUpTwoTextBox.ascx",
                                        "~/Panels/Computer/Assistants/Statistics/ConfigCSVPicker.aspx",
                                        "~/UserControls/Config/ConfigTabsControl.ascx.cs",
                                        "~/UserControls/Button.ascx.cs",
                                        "~/UserControls/Config/ConfigTabControl.ascx.cs",
                                        "~/MasterPages/Config.master.cs",
                                        "~/Panels/Computer/Assistants/Statistics/ConfigCSVPicker.aspx.cs",
                                        "~/Panels/Computer/Assistants/Statistics/CsvPickerValueControl.ascx"});
                // The flag is set only after both fields have been assigned, so within one thread
                // a true flag means both values are present.
                global::ASP.panels_computer_assistants_statistics_configcsvpicker_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Fills the head template by installing a render delegate instead of adding child
        /// controls. The two link tags are therefore written straight to the output when the
        /// container renders.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl)
        {
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(@__RenderContent1));
        }

        /// <summary>
        /// Writes two link tags. ResolveUrl turns each ~-rooted path into a client path: for an
        /// application mounted at /app, ~/css/altavio-statistic.css becomes
        /// /app/css/altavio-statistic.css, and the query string passes through as written.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer)
        {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-statistic.css?rev16382"));
            @__w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382"));
            @__w.Write("\"/>\r\n");
        }

        /// <summary>
        /// Creates the description text box. When WebObjectActivatorStandIn.WebObjectActivator is
        /// set, the instance comes from that provider; otherwise the default constructor is used.
        /// Every builder in this class opens with this same create step.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription()
        {
            System.Web.UI.WebControls.TextBox @__ctrl;

            // The provider's GetService result is cast directly. An object of another type throws
            // InvalidCastException at the cast, and a null result fails at the first property set
            // below.
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.TextBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox));
            else
                @__ctrl = new System.Web.UI.WebControls.TextBox();

            // The control is stored in the inherited field before its properties are set, so
            // base-class code refers to the same instance that goes into the tree.
            this.TextBoxDescription = @__ctrl;
            // This box is built inside a template owned by a row user control, so TemplateControl
            // is set explicitly to make this page its containing template.
            @__ctrl.TemplateControl = this;
            // Any page skin is applied first, so the ID and CssClass assigned next override
            // whatever the skin sets.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDescription";
            @__ctrl.CssClass = "ConfgiTextBox";

            return @__ctrl;
        }

        /// <summary>
        /// Builds the description row's template body: a whitespace literal, the text box, then
        /// another literal. Each time the row instantiates its template, this creates a new text
        /// box and reassigns TextBoxDescription.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl)
        {
            // Children are added through IParserAccessor, the same route parsed markup takes, so
            // the container handles them as parsed sub-objects.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Creates the config row that hosts the description box. Its Content is a template
        /// delegate, so the text box exists only after the row instantiates that template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowDescription()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx));
            else
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();

            this.ConfigRowDescription = @__ctrl;
            // Wraps the control3 builder as a template. None of its code runs until the template
            // is instantiated into a container.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            // Binds the user control to this page before its ID and text properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDescription";
            // Title and Subtitle are looked up in the global Resource file under the current
            // culture. If a lookup returns null, Convert.ToString turns it into an empty string.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            // The long-description row uses this same subtitle key, so both rows show the same
            // subtitle text.
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_DESCRIPTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates the long-description text box with the same create, field, template and skin
        /// steps as the description box, storing it in TextBoxLongDescription.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxLongDescription()
        {
            System.Web.UI.WebControls.TextBox @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.TextBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox));
            else
                @__ctrl = new System.Web.UI.WebControls.TextBox();

            this.TextBoxLongDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxLongDescription";
            @__ctrl.CssClass = "ConfgiTextBox";

            return @__ctrl;
        }

        /// <summary>
        /// Builds the long-description row's template body. Each instantiation creates a new box
        /// and reassigns TextBoxLongDescription.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl)
        {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxLongDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Creates the row hosting the long-description box, with its own title key and the
        /// subtitle key it shares with the description row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowLongDescription()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx));
            else
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();

            this.ConfigRowLongDescription = @__ctrl;
            // The control4 builder runs only when this row instantiates its Content template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowLongDescription";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_LONG_DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_DESCRIPTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates the interval text box. Nothing in this tree limits it to numbers, so the
        /// interval arrives as free text in TextBoxInterval.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxInterval()
        {
            System.Web.UI.WebControls.TextBox @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.TextBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox));
            else
                @__ctrl = new System.Web.UI.WebControls.TextBox();

            this.TextBoxInterval = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxInterval";
            @__ctrl.CssClass = "ConfgiTextBox";

            return @__ctrl;
        }

        /// <summary>
        /// Builds the interval row's template body around the box from TextBoxInterval's builder.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl)
        {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxInterval();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Creates the interval row, titled and subtitled from the interval resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowInterval()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx));
            else
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();

            this.ConfigRowInterval = @__ctrl;
            // The control5 builder runs only when this row instantiates its Content template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowInterval";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_INTERVAL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_INTERVAL_DESC"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates the file-format text box, stored in TextBoxFileFormat, with the same create and
        /// skin steps as the other boxes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxFileFormat()
        {
            System.Web.UI.WebControls.TextBox @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.TextBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox));
            else
                @__ctrl = new System.Web.UI.WebControls.TextBox();

            this.TextBoxFileFormat = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxFileFormat";
            @__ctrl.CssClass = "ConfgiTextBox";

            return @__ctrl;
        }

        /// <summary>
        /// Builds the file-format row's template body around the file-format box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl)
        {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxFileFormat();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Creates the file-format row, titled from the values file-format resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowFileFormat()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx));
            else
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();

            this.ConfigRowFileFormat = @__ctrl;
            // The control6 builder runs only when this row instantiates its Content template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowFileFormat";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_VALUES_FILE_FORMAT"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_VALUES_FILE_FORMAT_DESC"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates a label with no ID and no field, so no code can look it up by name and the
        /// runtime assigns it an automatic ID. It only displays the TITLE resource in the
        /// csvValueTitleDiv block.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control8()
        {
            System.Web.UI.WebControls.Label @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label));
            else
                @__ctrl = new System.Web.UI.WebControls.Label();

            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The text is read from resources when the label is built, which happens when the
            // values template is instantiated, not when the page is constructed.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "TITLE"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates another unnamed label, which shows the column-title resource in the
        /// csvValueColumnTitle block.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control9()
        {
            System.Web.UI.WebControls.Label @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label));
            else
                @__ctrl = new System.Web.UI.WebControls.Label();

            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_COLUMN_TITLE"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates the placeholder for CSV values. The tree adds no children to it, so anything it
        /// shows is added later through the CsvValuePlaceHolder field. Unlike the labels and text
        /// boxes, no skin is applied to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlCsvValuePlaceHolder()
        {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.PlaceHolder)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder));
            else
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();

            this.CsvValuePlaceHolder = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "CsvValuePlaceHolder";

            return @__ctrl;
        }

        /// <summary>
        /// Creates an unnamed label holding the create-value resource text, placed beside the
        /// create button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control10()
        {
            System.Web.UI.WebControls.Label @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label));
            else
                @__ctrl = new System.Web.UI.WebControls.Label();

            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_CREATE_NEW_CSV_VALUE"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates the green create button, 250 by 40, and routes its Click event to
        /// CreateNewValue_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlCreateNewValue()
        {
            usercontrols_button_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx));
            else
                @__ctrl = new usercontrols_button_ascx();

            this.CreateNewValue = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "CreateNewValue";
            @__ctrl.Color = "Green";
            // Passing an int literal through Convert.ToInt32 returns the same number, so the width
            // is 250 whatever the culture.
            @__ctrl.Width = System.Convert.ToInt32(250, System.Globalization.CultureInfo.InvariantCulture);
            @__ctrl.Height = System.Convert.ToInt32(40, System.Globalization.CultureInfo.InvariantCulture);
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_CREATE"), System.Globalization.CultureInfo.CurrentCulture);
            // The tree is rebuilt on every request, so the handler is attached again each time and
            // a postback click can be routed to it.
            @__ctrl.Click += new System.EventHandler(this.CreateNewValue_OnClick);

            return @__ctrl;
        }

        /// <summary>
        /// Builds the values row's template body: two heading labels inside the CsvValueContainer
        /// div, the placeholder inside its own div, then the create label and button. Literals and
        /// controls alternate, so each div opens in one literal and closes in a later one around
        /// its control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control7(System.Web.UI.Control @__ctrl)
        {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"CsvValueContainer\">\r\n                        <div class=\"csvValueTitleDiv\">\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n\r\n                        <div class=\"csvValueColumnTitle\">\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n\r\n                    </div>\r\n\r\n                    <div class=\"csvValuesPlaceHolderDiv\">\r\n                        "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl3 = this.@__BuildControlCsvValuePlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div class=\"createNewCsvValueDiv\">\r\n\r\n                        <div class=\"createCsvValueLabel\">\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n\r\n                        <div class=\"createCsvValueButton\">\r\n                            "));
            usercontrols_button_ascx @__ctrl5 = this.@__BuildControlCreateNewValue();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n\r\n                "));
        }

        /// <summary>
        /// Creates the row that hosts the values block, titled from the values resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowCsvValues()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx));
            else
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();

            this.ConfigRowCsvValues = @__ctrl;
            // The control7 builder, which creates the labels, placeholder and create button, runs
            // only when this row instantiates its Content template. Until then CsvValuePlaceHolder
            // and CreateNewValue stay unassigned.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCsvValues";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VALUES"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_VALUES_DESC"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates the red delete button, 100 by 30, and routes its Click event to DeleteClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonDelete()
        {
            usercontrols_button_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx));
            else
                @__ctrl = new usercontrols_button_ascx();

            this.ButtonDelete = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            @__ctrl.Width = System.Convert.ToInt32(100, System.Globalization.CultureInfo.InvariantCulture);
            @__ctrl.Height = System.Convert.ToInt32(30, System.Globalization.CultureInfo.InvariantCulture);
            @__ctrl.Color = "Red";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.DeleteClicked);

            return @__ctrl;
        }

        /// <summary>
        /// Builds the delete row's template body: the delete button inside a div with class
        /// button-right.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control11(System.Web.UI.Control @__ctrl)
        {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"button-right\">\r\n                        "));
            usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonDelete();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Creates the delete row, titled from the CSV delete resource keys. Like the other rows,
        /// it builds its button only when its template is instantiated.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowDelete()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx));
            else
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();

            this.ConfigRowDelete = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDelete";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_BUTTON_DELETE_CSV"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_BUTTON_DELETE_CSV_DESC"), System.Globalization.CultureInfo.CurrentCulture);

            return @__ctrl;
        }

        /// <summary>
        /// Creates the two-text-box pop-up used to add a CSV value. Its two field captions are
        /// fixed English strings, while its title comes from the same resource as the create label.
        /// A save in the pop-up raises EventSaveClicked, which is handled by
        /// PopUpTwo_OnEventSaveClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private panels_computer_popups_popuptwotextbox_ascx @__BuildControlPopUpTwo()
        {
            panels_computer_popups_popuptwotextbox_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (panels_computer_popups_popuptwotextbox_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(panels_computer_popups_popuptwotextbox_ascx));
            else
                @__ctrl = new panels_computer_popups_popuptwotextbox_ascx();

            this.PopUpTwo = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PopUpTwo";
            @__ctrl.Description = "CSV Name";
            @__ctrl.Description2 = "Column head";
            // The pop-up starts hidden each time the tree is built, so any code that shows it runs
            // after this assignment.
            @__ctrl.PopUpVisible = false;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_STATISTICS_CREATE_NEW_CSV_VALUE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.EventSaveClicked += new System.EventHandler(this.PopUpTwo_OnEventSaveClicked);

            return @__ctrl;
        }

        /// <summary>
        /// Builds the tab's content in display order: description, long description, interval, file
        /// format, values, delete, then the pop-up. Each builder call both creates its control and
        /// sets its field, so reordering these calls changes only the layout, not the wiring.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl)
        {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowLongDescription();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigRowInterval();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl4 = this.@__BuildControlConfigRowFileFormat();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl5 = this.@__BuildControlConfigRowCsvValues();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n         \r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl6 = this.@__BuildControlConfigRowDelete();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            panels_computer_popups_popuptwotextbox_ascx @__ctrl7 = this.@__BuildControlPopUpTwo();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }

        /// <summary>
        /// Creates the single tab control and sets no title on it. Its Content is the control2
        /// builder, so the rows and the pop-up exist only after the tab instantiates that template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControlCSVTab()
        {
            usercontrols_config_configtabcontrol_ascx @__ctrl;

            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
                @__ctrl = (usercontrols_config_configtabcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx));
            else
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();

            this.CSVTab = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "CSVTab";

            return @__ctrl;
        }

        /// <summary>
        /// Fills the master page's ContentPlaceHolder region with the tab, surrounded by whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl)
        {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlCSVTab();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }

        /// <summary>
        /// Sets the master page, runs culture setup, and registers the two content templates by
        /// placeholder name. The page's own direct child is only a whitespace literal.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_statistics_configcsvpicker_aspx @__ctrl)
        {
            // MasterPageFile is assigned here, during FrameworkInitialize, because the page
            // framework accepts a change to it only early in the life cycle.
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // Every resource lookup in this class happens later, when the templates are
            // instantiated. A culture set by InitializeCulture therefore applies to every title,
            // subtitle and label text.
            this.InitializeCulture();
            // Each name must match a ContentPlaceHolder ID in Config.master, otherwise applying
            // the master fails. "head" receives the stylesheet links and "ContentPlaceHolder"
            // receives the tab.
            base.AddContentTemplate(@"head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(@__BuildControlContent1)));
            base.AddContentTemplate(@"ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(@__BuildControlContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // On a page with a master page, only content templates and whitespace may sit at the
            // top level, so this literal is the page's sole direct child.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }

        /// <summary>
        /// Runs on each request, before the rest of the page life cycle, and builds the whole
        /// control tree for this instance.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            // This reads the shared resource the constructor cached. The constructor has always
            // run before this instance method, so the field is already set.
            base.SetStringResourcePointer(global::ASP.panels_computer_assistants_statistics_configcsvpicker_aspx.@__stringResource, 0);
            // Tree building follows the base initialization and the resource pointer setup, and
            // comes before the dependencies are registered.
            this.@__BuildControlTree(this);
            // Registers the dependency list cached in the static field with this page instance.
            base.AddWrappedFileDependencies(ASP.panels_computer_assistants_statistics_configcsvpicker_aspx.@__fileDependencies);
            // Mono 6.8's System.Web has no Control.ValidateRequestMode (calling it fails the page): not set here.
        }

        /// <summary>
        /// Returns a fixed number, so every instance of this page type reports the same hash
        /// whatever its state or content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode()
        {
            return -130317143;
        }

        /// <summary>
        /// This is the IHttpHandler entry point. It passes the context to the base Page, which runs
        /// the life cycle that calls FrameworkInitialize and raises the handlers wired above.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context)
        {
            base.ProcessRequest(context);
        }

    }
}
#pragma warning restore 1591
