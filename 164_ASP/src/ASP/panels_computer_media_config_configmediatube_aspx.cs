/*
 * Builds the control tree of a media tube configuration page in code, using one method per control
 * and one per content template. __BuildControlConfigTabMediaTube creates the tab and hands it
 * __BuildControl__control2, which adds five configuration rows in a fixed order, and each row's
 * own template adds its inner list boxes, integer inputs or sub-rows. Every control builder first
 * asks HttpRuntime.WebObjectActivator for an instance and constructs one directly only when no
 * activator is registered, then stores most results in page fields so handlers can reach them.
 * Captions come from the global "Resource" resource set, and the two mixer list boxes post back to
 * MixerChanged.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    public partial class panels_computer_media_config_configmediatube_aspx : global::Panels_Computer_Media_Config_ConfigMediaTube, global::System.Web.IHttpHandler {

        /// <summary>
        /// Builds the port sub-row of the network row; its own content is filled later by
        /// __BuildControl__control42 when the sub-row instantiates its template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowPort() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            // When a service provider is registered as the web object activator, controls are
            // taken from it; a cast of a wrong type throws InvalidCastException, and a null result
            // would make the Content assignment below throw NullReferenceException.
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            // The page field is set before any configuration, so code using ConfigSubRowPort sees
            // the same instance that is placed in the control tree.
            this.ConfigSubRowPort = @__ctrl;
            // Only a delegate is stored here; __BuildControl__control42 runs when the sub-row
            // instantiates the template into a container, not at this point.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control42));
            // Attaches the user control to the current page as if it had been declared in markup,
            // before its ID and properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowPort";
            // IsLastSubRow marks this as the final sub-row, which matches its position after the
            // IP sub-row in __BuildControl__control40.
            @__ctrl.IsLastSubRow = true;
            // Convert.ToString turns a missing resource (null) into an empty string rather than
            // throwing, so an absent PORT entry yields a blank title.
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "PORT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the network row: receives the row's container and adds the IP
        /// sub-row, then the port sub-row, so they render in that order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control40(System.Web.UI.Control __ctrl) {
            // Children are added through IParserAccessor.AddParsedSubObject, the same path markup
            // parsing uses, so the container treats them as parsed children.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The literal controls only carry the whitespace between tags; dropping them changes
            // the emitted HTML spacing, not the controls.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            global::UserControls_Config_ConfigSubRowControl @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigSubRowIp();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::UserControls_Config_ConfigSubRowControl @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigSubRowPort();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Builds the network configuration row, whose content is the IP/port pair from
        /// __BuildControl__control40.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowNetwork() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowNetwork = @__ctrl;
            // Links this row to the template holding the two sub-rows; the template method runs
            // only when the row instantiates its content.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control40));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowNetwork";
            // HasConfigSubRows flags that this row's content is made of sub-rows rather than a
            // single input control, unlike the other rows on this tab.
            @__ctrl.HasConfigSubRows = true;
            // Title and subtitle both come from the global "Resource" set under the current UI
            // culture; a missing key becomes an empty string.
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_TAB_NETWORK"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_TAB_NETWORK_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the single-selection list box for the master tube row; it has no AutoPostBack, so
        /// a new choice is only seen on the next postback from elsewhere.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxMasterTube() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxMasterTube = @__ctrl;
            // TemplateControl ties the list box to this page for resolving relative paths; the
            // style sheet skin is applied before the explicit settings below, so Rows,
            // SelectionMode and Width override any skin values.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMasterTube";
            // Rows = 1 renders the list as a one-line box, which browsers show as a drop-down.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            // 200 pixels matches the width of the mixer list boxes and the mixer header label
            // elsewhere on the page.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the master tube row: places the master tube list box between
        /// whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control43(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.ListBox @__ctrl3;
            @__ctrl3 = this.__BuildControlListBoxMasterTube();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Builds the row holding the master tube list box, with its localized title and
        /// description.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMasterTube() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowMasterTube = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control43));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowMasterTube";
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_SUB_ZONE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_SUB_ZONE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the integer input for the stop delay; Unit "s" is the suffix label, matching the
        /// InSec in the field name.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx __BuildControlIntStopDelayInSec() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntStopDelayInSec = @__ctrl;
            // This user control gets no Content template; it is initialized straight away and only
            // its ID and unit are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntStopDelayInSec";
            @__ctrl.Unit = "s";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the stop delay row: adds the seconds input built by
        /// __BuildControlIntStopDelayInSec.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control44(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::UserControls_Config_IntegerControl @__ctrl4;
            @__ctrl4 = this.__BuildControlIntStopDelayInSec();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Builds the row for the delay on shutdown, wrapping the seconds input from
        /// __BuildControl__control44.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowStopDelayInSec() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowStopDelayInSec = @__ctrl;
            // The row's content is the template that creates IntStopDelayInSec, so that field is
            // filled only once the row instantiates its template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control44));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowStopDelayInSec";
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_DELAY_ON_SHUTDOWN"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_DELAY_ON_SHUTDOWN_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the integer input for the radio reconnect timeout; Unit "min" marks the value as
        /// minutes, consistent with ConfigRowRadioReconnectTimeoutInMin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx __BuildControlIntRadioReconnectTimeout() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntRadioReconnectTimeout = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntRadioReconnectTimeout";
            @__ctrl.Unit = "min";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the radio reconnect row: adds the minutes input built by
        /// __BuildControlIntRadioReconnectTimeout.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control45(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::UserControls_Config_IntegerControl @__ctrl5;
            @__ctrl5 = this.__BuildControlIntRadioReconnectTimeout();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Builds the row for resuming radio streaming after a timeout, wrapping the minutes input
        /// from __BuildControl__control45.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowRadioReconnectTimeoutInMin() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowRadioReconnectTimeoutInMin = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control45));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowRadioReconnectTimeoutInMin";
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_TIMEOUT_RESUME_RADIO_STREAMING"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_TIMEOUT_RESUME_RADIO_STREAMING_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the media tube tab: adds output, network, master tube, stop delay
        /// and radio reconnect rows in this order, which is their display order; reordering the
        /// calls reorders the rows on screen.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::UserControls_Config_ConfigRowControl @__ctrl6;
            // __BuildControlConfigRowOutput is called here like the other row builders, and its
            // result is added as the first row of the tab.
            @__ctrl6 = this.__BuildControlConfigRowOutput();
            __parser.AddParsedSubObject(@__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::UserControls_Config_ConfigRowControl @__ctrl7;
            @__ctrl7 = this.__BuildControlConfigRowNetwork();
            __parser.AddParsedSubObject(@__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::UserControls_Config_ConfigRowControl @__ctrl8;
            @__ctrl8 = this.__BuildControlConfigRowMasterTube();
            __parser.AddParsedSubObject(@__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::UserControls_Config_ConfigRowControl @__ctrl9;
            @__ctrl9 = this.__BuildControlConfigRowStopDelayInSec();
            __parser.AddParsedSubObject(@__ctrl9);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::UserControls_Config_ConfigRowControl @__ctrl10;
            @__ctrl10 = this.__BuildControlConfigRowRadioReconnectTimeoutInMin();
            __parser.AddParsedSubObject(@__ctrl10);
            // The last literal carries a shorter indent than the others because it closes the
            // tab's content rather than separating two rows.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }

        /// <summary>
        /// Builds the tab control for the audio zone; its content, the five rows, is produced by
        /// __BuildControl__control2 when the tab instantiates its template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabMediaTube() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabMediaTube = @__ctrl;
            // Until the tab instantiates this template, none of the row fields (ConfigRowNetwork,
            // ConfigRowMasterTube and so on) are assigned.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabMediaTube";
            // The tab caption is read from CONFIG_TAB_AUDIO_ZONE; a missing entry leaves the
            // caption empty.
            @__ctrl.Tab = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_TAB_AUDIO_ZONE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the visualisation tab; unlike the media tube tab it gets no Content template and
        /// no caption, only an ID.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx __BuildControlConfigTabVisu() {
            global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx();
            }
            this.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisu";
            return @__ctrl;
        }

        /// <summary>
        /// Builds the mixer column header label; it has no ID and is stored in no field, so it is
        /// reachable only through the control tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control49() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // 200 pixels equals the width of ListBoxTubeSwitchMixer1 and ListBoxTubeSwitchMixer2,
            // keeping the header over the mixer column.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the output column header label, also without ID or field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control50() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // 90 pixels equals the width of the output list boxes below it, so header and column
            // line up.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(90, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_OUTPUT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the mixer input column header label; its 90-pixel width matches
        /// ListBoxTubeSwitchInput1.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control51() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(90, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_INPUT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the header sub-row: adds mixer, output and input labels in the same
        /// order as the list boxes in __BuildControl__control52, so each label sits over its
        /// column.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control48(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl11;
            @__ctrl11 = this.__BuildControl__control49();
            __parser.AddParsedSubObject(@__ctrl11);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl12;
            @__ctrl12 = this.__BuildControl__control50();
            __parser.AddParsedSubObject(@__ctrl12);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl13;
            @__ctrl13 = this.__BuildControl__control51();
            __parser.AddParsedSubObject(@__ctrl13);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }

        /// <summary>
        /// Builds the header sub-row that holds the three column labels; it sets no Title, so only
        /// the labels describe it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRow1() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow1 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control48));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow1";
            // Width is the plain integer 60, the same value used for SubRowMixer1, which keeps the
            // header and mixer sub-rows aligned.
            @__ctrl.Width = 60;
            return @__ctrl;
        }

        /// <summary>
        /// Builds the mixer list box of the first mixer sub-row; choosing a different item submits
        /// the form at once.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTubeSwitchMixer1() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxTubeSwitchMixer1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxTubeSwitchMixer1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, global::System.Web.UI.WebControls.UnitType.Pixel);
            // With AutoPostBack on, a change in the browser posts the page back, and
            // SelectedIndexChanged is raised on the server when the posted selection differs from
            // the previous one.
            @__ctrl.AutoPostBack = true;
            // The same MixerChanged handler is attached to both mixer list boxes; the sender
            // argument tells it which list changed.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the output list box of the first mixer sub-row: single selection, one visible
        /// row, 90 pixels, and no postback on change.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTubeSwitchOutput1() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxTubeSwitchOutput1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxTubeSwitchOutput1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(90, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the input list box of the first mixer sub-row, set up like the output list box,
        /// so its value is only read on a later postback.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTubeSwitchInput1() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxTubeSwitchInput1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxTubeSwitchInput1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(90, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the hidden field paired with the first mixer; it renders no visible element, and
        /// its value is posted with the form.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenFieldTubeSwitchMixer1() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.HiddenFieldTubeSwitchMixer1 = @__ctrl;
            // No ApplyStyleSheetSkin call is made for this control, unlike the list boxes and
            // labels, and no width or rows are set.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldTubeSwitchMixer1";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the first mixer sub-row: adds mixer, output and input list boxes,
        /// then the hidden field, in the column order of the header labels.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control52(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl14;
            // Each child builder also assigns its page field, so after this template runs
            // ListBoxTubeSwitchMixer1, ListBoxTubeSwitchOutput1, ListBoxTubeSwitchInput1 and
            // HiddenFieldTubeSwitchMixer1 are all set.
            @__ctrl14 = this.__BuildControlListBoxTubeSwitchMixer1();
            __parser.AddParsedSubObject(@__ctrl14);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl15;
            @__ctrl15 = this.__BuildControlListBoxTubeSwitchOutput1();
            __parser.AddParsedSubObject(@__ctrl15);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl16;
            @__ctrl16 = this.__BuildControlListBoxTubeSwitchInput1();
            __parser.AddParsedSubObject(@__ctrl16);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl17;
            @__ctrl17 = this.__BuildControlHiddenFieldTubeSwitchMixer1();
            __parser.AddParsedSubObject(@__ctrl17);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }

        /// <summary>
        /// Builds the first mixer sub-row, whose content comes from __BuildControl__control52, with
        /// a width of 60 and the title CONFIG_MEDIATUBE_MIXER_1.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlSubRowMixer1() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.SubRowMixer1 = @__ctrl;
            // The template is stored before InitializeAsUserControl, and its list boxes are
            // created only when the sub-row instantiates it.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control52));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SubRowMixer1";
            @__ctrl.Width = 60;
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_1"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the second mixer's list box, set up like the first: 200 pixels, one visible row,
        /// single selection, AutoPostBack, and MixerChanged on change.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTubeSwitchMixer2() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxTubeSwitchMixer2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxTubeSwitchMixer2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, global::System.Web.UI.WebControls.UnitType.Pixel);
            // Because AutoPostBack is on here as well, a change in either mixer list posts back
            // and reaches the shared MixerChanged handler.
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the output list box for the second mixer: 90 pixels wide, one visible row, single
        /// selection, and no postback of its own.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTubeSwitchOutput2() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxTubeSwitchOutput2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxTubeSwitchOutput2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(90, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
