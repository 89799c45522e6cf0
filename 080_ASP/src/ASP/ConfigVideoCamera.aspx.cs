/*
 * Builds the control tree of a video camera settings page as nested configuration rows: a mirror
 * row holding a vertical-flip sub-row with a boolean control, a network video URL row with a
 * 400-pixel text box, a credentials row with user name and password sub-rows, and two sub-rows
 * each wrapping a single-row list box of sixteen numbered items. Each builder resolves its control
 * through HttpRuntime.WebObjectActivator when one is set, otherwise constructs it. It then stores
 * the control in a page field, initializes it and sets its ID and resource-based titles. Row
 * contents are template methods wrapped in CompiledTemplateBuilder, so inner controls exist only
 * once the row instantiates its template.
 */
#pragma warning disable 1591

namespace ASP
{
    
    
    /// <summary>
    /// Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera 的类
    ///</summary>
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, global::System.Web.IHttpHandler {
        
        /// <summary>
        /// BuildControlBoolFlipVertical 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_boolcontrol_ascx __BuildControlBoolFlipVertical() {
            // Holds the boolean user control, whichever of the two creation paths below produces
            // it.
            global::usercontrols_config_boolcontrol_ascx @__ctrl;
            // WebObjectActivator is the application-wide IServiceProvider; reading it once into a
            // local decides which creation path is taken for this call.
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // A non-null provider takes over construction, so a dependency-injection container can
            // supply the instance; with no provider the plain constructor is used.
            if (iserviceprovider != null) {
                // The static property is read again here rather than the local; the cast fails
                // with an exception if the provider hands back an object of another type, and a
                // null result flows on to the field and the initialization call.
                @__ctrl = ((global::usercontrols_config_boolcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_boolcontrol_ascx))));
            }
            else {
                // Fallback path with no provider registered: a direct parameterless construction,
                // which is the usual case in an application without an activator.
                @__ctrl = new global::usercontrols_config_boolcontrol_ascx();
            }
            // The page field is assigned before initialization, so page code reading
            // BoolFlipVertical sees the same instance that ends up in the tree; this assignment
            // only happens when the enclosing template is instantiated.
            this.BoolFlipVertical = @__ctrl;
            // User controls are bound to the page through InitializeAsUserControl rather than
            // TemplateControl and skin calls, and this runs before the ID is set.
            @__ctrl.InitializeAsUserControl(this.Page);
            // The ID feeds the control's naming within its container, so renaming it changes
            // client-side IDs and any FindControl lookup by this string.
            @__ctrl.ID = "BoolFlipVertical";
            // Returned to the template method of the vertical-flip sub-row, which appends it
            // between two whitespace literals.
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control28 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control28(global::System.Web.UI.Control __ctrl) {
            // Content is appended through IParserAccessor, so for an ordinary Control each
            // AddParsedSubObject call lands in the container's Controls collection in call order.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));

            // Whitespace literals keep the markup's line breaks and indentation in the rendered
            // HTML; rendering follows the order of these three calls, literal, boolean control,
            // literal.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            // Building the boolean control here is also what assigns the BoolFlipVertical field,
            // so that field stays null until this template is instantiated into a container.
            global::usercontrols_config_boolcontrol_ascx @__ctrl1 = this.__BuildControlBoolFlipVertical();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// BuildControlConfigSubRowFlipVertical 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowFlipVertical() {
            // Local for the vertical-flip sub-row control, filled by one of the two creation paths
            // below.
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // Same activator-or-constructor choice as every builder in this class; a registered
            // provider decides the concrete instance.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configsubrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            }
            // Stored in ConfigSubRowFlipVertical before its content template or properties are
            // set.
            this.ConfigSubRowFlipVertical = @__ctrl;
            // The content is not built now: the delegate to the boolean-control template runs only
            // when the sub-row instantiates this template, which may be repeated if it is
            // instantiated more than once.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control28));
            // Attaches the sub-row to the page before its ID, flag and title are assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowFlipVertical";
            // Only this sub-row sets IsLastSubRow, and inside the mirror row's template it is
            // appended after the horizontal one, matching its place as the final sub-row there.
            @__ctrl.IsLastSubRow = true;
            // Title comes from the global resource file named Resource; Convert.ToString with the
            // current culture turns a missing entry, which yields null, into an empty string
            // instead of throwing.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MIRROR_VERTICAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Returned to the mirror row's template method, the only caller shown here.
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control26 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control26(global::System.Web.UI.Control __ctrl) {
            // Container of the mirror row's content, again filled through the parser interface so
            // children keep call order.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));

            // Leading whitespace literal before the first sub-row, reproducing markup indentation.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            // The horizontal-flip sub-row is built and appended first, so it renders above the
            // vertical one.
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.__BuildControlConfigSubRowFlipHorizontal();
            __parser.AddParsedSubObject(@__ctrl1);
            // Separator literal between the two sub-rows, so their markup stays on separate lines.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            // The vertical-flip sub-row comes second and is the one flagged as the last sub-row.
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl2 = this.__BuildControlConfigSubRowFlipVertical();
            __parser.AddParsedSubObject(@__ctrl2);
            // Trailing literal closes the content with the indentation of the enclosing row.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// BuildControlConfigRowFlip 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowFlip() {
            // Local for the mirror row control, resolved the same way as the other user controls.
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // With a registered activator, the provider supplies the row; otherwise a new instance
            // is constructed below.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            // Assigned to ConfigRowFlip right away, before its content is set, so the field points
            // at this instance throughout the rest of the setup.
            this.ConfigRowFlip = @__ctrl;
            // The row's Content template is the method that adds both flip sub-rows, so neither
            // sub-row nor the boolean control exists until the row instantiates it.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control26));
            // Page binding happens before ID, Title and Subtitle are set, the same order used by
            // every row builder here.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowFlip";
            // Localized title from key CONFIG_VIDEO_MIRROR; a missing key gives an empty title
            // because Convert.ToString maps null to an empty string.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MIRROR"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Subtitle text from the matching description key, resolved with the current culture
            // at build time, so each request sees the text of its own culture.
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MIRROR_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlTextBoxVideoURL 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxVideoURL() {
            // Local for the URL text box, a standard web control rather than a user control.
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // A registered activator may supply the TextBox; otherwise a plain new instance is
            // used.
            if (iserviceprovider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // TextBoxVideoURL is set here, during instantiation of the URL row's template, not
            // when the URL row itself is built.
            this.TextBoxVideoURL = @__ctrl;
            // Standard web controls need their TemplateControl set to this page before
            // ApplyStyleSheetSkin, so that theme skins and relative paths resolve against it.
            @__ctrl.TemplateControl = this;
            // Applies any stylesheet-theme skin before the explicit properties below, so the width
            // set afterwards overrides a skin width.
            @__ctrl.ApplyStyleSheetSkin(this);
            // ID set after skinning, matching the order used for the list boxes as well.
            @__ctrl.ID = "TextBoxVideoURL";
            // Fixed width of 400 pixels, wider than the 250-pixel list boxes lower on the page.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(400D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control29 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control29(global::System.Web.UI.Control __ctrl) {
            // Content container for the URL row, filled through the parser interface like the
            // other templates.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));

            // Leading whitespace literal before the text box, keeping the markup's layout in the
            // output.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            // Building the text box here is what assigns TextBoxVideoURL, so code reading it
            // before the row instantiates its template sees null.
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlTextBoxVideoURL();
            __parser.AddParsedSubObject(@__ctrl1);
            // Trailing literal after the text box; this template adds exactly three children in
            // total.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// BuildControlConfigRowVideoURL 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowVideoURL() {
            // Local for the network video URL row control.
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // Activator path if one is configured, otherwise a direct construction below.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            // Assigned to ConfigRowVideoURL before the content template is attached.
            this.ConfigRowVideoURL = @__ctrl;
            // Content is the text box template, deferred until the row instantiates it.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control29));
            // Page binding precedes the ID and the two localized strings.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoURL";
            // Title from key CONFIG_VIDEO_URL_VIDEO_OVER_NETWORK in the Resource file, current
            // culture.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_URL_VIDEO_OVER_NETWORK"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The subtitle key is spelled CONFIG_VIDEO_URL_VIDEO_OVER_NETOWRK_DESC and must match
            // the resource file exactly; a mismatch yields an empty subtitle, not an error.
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_URL_VIDEO_OVER_NETOWRK_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlConfigSubRowTextBoxVideoUserName 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configsubrowtextboxcontrol_ascx __BuildControlConfigSubRowTextBoxVideoUserName() {
            // Local for the user name sub-row, a text-box sub-row user control.
            global::usercontrols_config_configsubrowtextboxcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // The activator, if set, supplies the sub-row; otherwise it is constructed directly.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configsubrowtextboxcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configsubrowtextboxcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configsubrowtextboxcontrol_ascx();
            }
            // ConfigSubRowTextBoxVideoUserName is set only when the credentials row instantiates
            // its template.
            this.ConfigSubRowTextBoxVideoUserName = @__ctrl;
            // This sub-row gets no Content template; only its Key is set after binding it to the
            // page.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowTextBoxVideoUserName";
            // Key text is the localized USERNAME resource, empty if that entry is missing.
            @__ctrl.Key = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "USERNAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlConfigSubRowTextBoxVideoPassword 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configsubrowtextboxcontrol_ascx __BuildControlConfigSubRowTextBoxVideoPassword() {
            // Local for the password sub-row, the same user control type as the user name one.
            global::usercontrols_config_configsubrowtextboxcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // Same creation choice as the user name sub-row, so both follow any activator
            // registration alike.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configsubrowtextboxcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configsubrowtextboxcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configsubrowtextboxcontrol_ascx();
            }
            // ConfigSubRowTextBoxVideoPassword is assigned during template instantiation, like its
            // sibling.
            this.ConfigSubRowTextBoxVideoPassword = @__ctrl;
            // Bound to the page before its ID and Key are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowTextBoxVideoPassword";
            // Key comes from the PASSWORD resource; nothing else differs from the user name
            // sub-row in this builder.
            @__ctrl.Key = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "PASSWORD"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control30 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control30(global::System.Web.UI.Control __ctrl) {
            // Content container for the credentials row, receiving two sub-rows separated by
            // literals.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));

            // Leading whitespace literal, as in the other row templates.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            // User name sub-row is built and appended first, so it renders above the password one.
            global::usercontrols_config_configsubrowtextboxcontrol_ascx @__ctrl1 = this.__BuildControlConfigSubRowTextBoxVideoUserName();
            __parser.AddParsedSubObject(@__ctrl1);
            // Separator literal between the two credential sub-rows.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            // Password sub-row appended second; neither sub-row sets IsLastSubRow here.
            global::usercontrols_config_configsubrowtextboxcontrol_ascx @__ctrl2 = this.__BuildControlConfigSubRowTextBoxVideoPassword();
            __parser.AddParsedSubObject(@__ctrl2);
            // Trailing literal closing the credentials content, for five children in total.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// BuildControlConfigRowVideoUserCredentials 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowVideoUserCredentials() {
            // Local for the credentials row control.
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // Activator path first, constructor fallback second, like every builder in the class.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            // Assigned to ConfigRowVideoUserCredentials before its content is attached.
            this.ConfigRowVideoUserCredentials = @__ctrl;
            // The content template adds the user name and password sub-rows only when
            // instantiated.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control30));
            // Page binding before ID, Title and Subtitle, matching the other rows.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoUserCredentials";
            // Title from CONFIG_VIDEO_URL_LOGIN_OVER_NETWORK, read through the Resource class key.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_URL_LOGIN_OVER_NETWORK"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Subtitle from the matching _DESC key; both strings resolve with
            // CultureInfo.CurrentCulture.
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_URL_LOGIN_OVER_NETWORK_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        #region Helper functions
        /// <summary>
        /// __BuildControl__control34 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control34() {
            // List items are created directly with new, never through the activator, unlike the
            // controls above.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            // A fresh ListItem per call, so the device list never shares item instances with the
            // capability list.
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Only Value is set; ListItem.Text falls back to Value when no text is given, so this
            // item displays 0.
            @__ctrl.Value = "0";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control35 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control35() {
            // Second item of the device list, added at index 1.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value 1 at index 1: across these sixteen helpers each item's value equals its
            // position.
            @__ctrl.Value = "1";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control36 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control36() {
            // Third device item; text again falls back to the value.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Selecting this item gives SelectedIndex 2 and SelectedValue "2".
            @__ctrl.Value = "2";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control37 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control37() {
            // Fourth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Index 3 and value 3 coincide, as with every item in this list.
            @__ctrl.Value = "3";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control38 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control38() {
            // Fifth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value "4" doubles as its displayed text.
            @__ctrl.Value = "4";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control39 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control39() {
            // Sixth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 5.
            @__ctrl.Value = "5";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control40 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control40() {
            // Seventh device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 6.
            @__ctrl.Value = "6";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control41 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control41() {
            // Eighth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 7.
            @__ctrl.Value = "7";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control42 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control42() {
            // Ninth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 8.
            @__ctrl.Value = "8";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control43 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control43() {
            // Tenth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 9, the last single-digit entry.
            @__ctrl.Value = "9";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control44 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control44() {
            // Eleventh device item; values continue past single digits up to 15.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value "10" is a string, so sorting the items as text would place it before "2".
            @__ctrl.Value = "10";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control45 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control45() {
            // Twelfth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 11.
            @__ctrl.Value = "11";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control46 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control46() {
            // Thirteenth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 12.
            @__ctrl.Value = "12";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control47 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control47() {
            // Fourteenth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 13.
            @__ctrl.Value = "13";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control48 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control48() {
            // Fifteenth device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 14.
            @__ctrl.Value = "14";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control49 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control49() {
            // Sixteenth and final device item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Highest value in the list, so the device choices run from 0 through 15.
            @__ctrl.Value = "15";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control33 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control33(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            // Fills the device list's Items by appending sixteen items in ascending order; calling
            // it twice on one collection would produce duplicate values.
            global::System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.__BuildControl__control34();
            // Add appends at the end, so call order fixes each item's index.
            __ctrl.Add(@__ctrl1);
            global::System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.__BuildControl__control35();
            // Second append, index 1.
            __ctrl.Add(@__ctrl2);
            global::System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.__BuildControl__control36();
            // Third append, index 2.
            __ctrl.Add(@__ctrl3);
            global::System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.__BuildControl__control37();
            __ctrl.Add(@__ctrl4);
            global::System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.__BuildControl__control38();
            __ctrl.Add(@__ctrl5);
            global::System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.__BuildControl__control39();
            __ctrl.Add(@__ctrl6);
            global::System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.__BuildControl__control40();
            __ctrl.Add(@__ctrl7);
            global::System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.__BuildControl__control41();
            __ctrl.Add(@__ctrl8);
            global::System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.__BuildControl__control42();
            // Ninth append, value "8" at index 8.
            __ctrl.Add(@__ctrl9);
            global::System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.__BuildControl__control43();
            __ctrl.Add(@__ctrl10);
            global::System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.__BuildControl__control44();
            // Eleventh append, value "10" at index 10.
            __ctrl.Add(@__ctrl11);
            global::System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.__BuildControl__control45();
            __ctrl.Add(@__ctrl12);
            global::System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.__BuildControl__control46();
            __ctrl.Add(@__ctrl13);
            global::System.Web.UI.WebControls.ListItem @__ctrl14;
            @__ctrl14 = this.__BuildControl__control47();
            __ctrl.Add(@__ctrl14);
            global::System.Web.UI.WebControls.ListItem @__ctrl15;
            @__ctrl15 = this.__BuildControl__control48();
            __ctrl.Add(@__ctrl15);
            global::System.Web.UI.WebControls.ListItem @__ctrl16;
            @__ctrl16 = this.__BuildControl__control49();
            // Sixteenth and last append, value "15"; the collection now holds indexes 0 to 15.
            __ctrl.Add(@__ctrl16);
        }
        #endregion
        
        /// <summary>
        /// BuildControlListBoxVideoDevice 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxVideoDevice() {
            // Local for the device list box, a standard web control.
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // The activator supplies the ListBox when registered; otherwise it is constructed
            // directly.
            if (iserviceprovider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // ListBoxVideoDevice is assigned when the device sub-row instantiates its template.
            this.ListBoxVideoDevice = @__ctrl;
            // TemplateControl and skinning precede the explicit settings, as for the URL text box.
            @__ctrl.TemplateControl = this;
            // Theme skin first, so the width, rows and selection mode below override any skin
            // values.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxVideoDevice";
            // 250 pixels wide, the same as the capability list.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            // Rows of 1 shows a single visible row, so the list box behaves like a drop-down style
            // selector.
            @__ctrl.Rows = 1;
            // Single selection allows at most one device number at a time.
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are added after the properties; with nothing preselected, no item is selected
            // until page code or the posted form picks one.
            this.__BuildControl__control33(@__ctrl.Items);
            // Returned to the device sub-row's template, which wraps it in whitespace literals.
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control32 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control32(global::System.Web.UI.Control __ctrl) {
            // Content container for the device sub-row.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));

            // Leading whitespace literal with the deeper indentation used inside sub-rows.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            // Building the list box here is what sets ListBoxVideoDevice and fills its sixteen
            // items.
            global::System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxVideoDevice();
            __parser.AddParsedSubObject(@__ctrl1);
            // Trailing literal; this template adds three children.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// BuildControlConfigSubRowVideoDevice 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowVideoDevice() {
            // Local for the device-number sub-row control.
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // Activator if configured, direct construction otherwise.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configsubrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            }
            // Assigned to ConfigSubRowVideoDevice before its content template is attached.
            this.ConfigSubRowVideoDevice = @__ctrl;
            // Content is the list box template, run only on template instantiation.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control32));
            // Bound to the page before ID and Title; unlike the flip sub-row, IsLastSubRow is left
            // at its default.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowVideoDevice";
            // Title from CONFIG_VIDEO_DEVICE_NUMBER; empty if the entry is missing.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_DEVICE_NUMBER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        #region Helper functions
        /// <summary>
        /// __BuildControl__control52 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control52() {
            // First capability item, built independently of the device list's items.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value "0" at index 0; shown as its own text because no Text is set.
            @__ctrl.Value = "0";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control53 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control53() {
            // Second capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 1.
            @__ctrl.Value = "1";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control54 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control54() {
            // Third capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 2.
            @__ctrl.Value = "2";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control55 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control55() {
            // Fourth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 3.
            @__ctrl.Value = "3";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control56 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control56() {
            // Fifth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 4.
            @__ctrl.Value = "4";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control57 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control57() {
            // Sixth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 5.
            @__ctrl.Value = "5";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control58 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control58() {
            // Seventh capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 6.
            @__ctrl.Value = "6";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control59 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control59() {
            // Eighth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 7.
            @__ctrl.Value = "7";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control60 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control60() {
            // Ninth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 8.
            @__ctrl.Value = "8";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control61 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control61() {
            // Tenth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 9.
            @__ctrl.Value = "9";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control62 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control62() {
            // Eleventh capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Two-digit string value at index 10.
            @__ctrl.Value = "10";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control63 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control63() {
            // Twelfth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 11.
            @__ctrl.Value = "11";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control64 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control64() {
            // Thirteenth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 12.
            @__ctrl.Value = "12";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control65 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control65() {
            // Fourteenth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 13.
            @__ctrl.Value = "13";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control66 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control66() {
            // Fifteenth capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value at index 14.
            @__ctrl.Value = "14";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control67 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control67() {
            // Sixteenth and final capability item.
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Highest capability value, giving the same 0 to 15 range as the device list.
            @__ctrl.Value = "15";
            return @__ctrl;
        }

        /// <summary>
        /// __BuildControl__control51 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control51(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            // Fills the capability list's Items with sixteen appends in ascending order, mirroring
            // the device list step for step.
            global::System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.__BuildControl__control52();
            // First append, index 0.
            __ctrl.Add(@__ctrl1);
            global::System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.__BuildControl__control53();
            // Second append, index 1.
            __ctrl.Add(@__ctrl2);
            global::System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.__BuildControl__control54();
            __ctrl.Add(@__ctrl3);
            global::System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.__BuildControl__control55();
            __ctrl.Add(@__ctrl4);
            global::System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.__BuildControl__control56();
            __ctrl.Add(@__ctrl5);
            global::System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.__BuildControl__control57();
            __ctrl.Add(@__ctrl6);
            global::System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.__BuildControl__control58();
            __ctrl.Add(@__ctrl7);
            global::System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.__BuildControl__control59();
            __ctrl.Add(@__ctrl8);
            global::System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.__BuildControl__control60();
            // Ninth append, value "8".
            __ctrl.Add(@__ctrl9);
            global::System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.__BuildControl__control61();
            __ctrl.Add(@__ctrl10);
            global::System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.__BuildControl__control62();
            // Eleventh append, value "10".
            __ctrl.Add(@__ctrl11);
            global::System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.__BuildControl__control63();
            __ctrl.Add(@__ctrl12);
            global::System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.__BuildControl__control64();
            __ctrl.Add(@__ctrl13);
            global::System.Web.UI.WebControls.ListItem @__ctrl14;
            @__ctrl14 = this.__BuildControl__control65();
            __ctrl.Add(@__ctrl14);
            global::System.Web.UI.WebControls.ListItem @__ctrl15;
            @__ctrl15 = this.__BuildControl__control66();
            __ctrl.Add(@__ctrl15);
            global::System.Web.UI.WebControls.ListItem @__ctrl16;
            @__ctrl16 = this.__BuildControl__control67();
            // Last append, value "15"; the collection now holds sixteen items.
            __ctrl.Add(@__ctrl16);
        }
        #endregion
        
        /// <summary>
        /// BuildControlListBoxVideoCapability 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxVideoCapability() {
            // Local for the capability list box.
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // Activator path or direct construction, as for the device list.
            if (iserviceprovider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // ListBoxVideoCapability is set when the capability sub-row's template is
            // instantiated.
            this.ListBoxVideoCapability = @__ctrl;
            // Template owner set before skinning so skin lookup resolves against this page.
            @__ctrl.TemplateControl = this;
            // Theme skin applied before the explicit size and selection settings.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxVideoCapability";
            // Same 250-pixel width as the device list, so the two selectors line up.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            // One visible row, making the capability selector compact.
            @__ctrl.Rows = 1;
            // Single selection, so at most one capability value is chosen.
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            // Populated with items "0" to "15" after the other properties are set.
            this.__BuildControl__control51(@__ctrl.Items);
            // Returned to the capability sub-row's template method.
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control50 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control50(global::System.Web.UI.Control __ctrl) {
            // Content container for the capability sub-row.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));

            // Leading whitespace literal, matching the device sub-row's indentation.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            // Building the list box here sets ListBoxVideoCapability and its items.
            global::System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxVideoCapability();
            __parser.AddParsedSubObject(@__ctrl1);
            // Trailing literal; three children in total, as in the device template.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// BuildControlConfigSubRowVideoCapability 的方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowVideoCapability() {
            // Local for the capability sub-row control.
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider iserviceprovider = global::System.Web.HttpRuntime.WebObjectActivator;
            // Activator if registered, constructor otherwise.
            if (iserviceprovider != null) {
                @__ctrl = ((global::usercontrols_config_configsubrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            }
            // Assigned to ConfigSubRowVideoCapability before its content template is set.
            this.ConfigSubRowVideoCapability = @__ctrl;
            // Content template builds the capability list box only on instantiation.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control50));
            // Bound to the page before ID and Title; IsLastSubRow stays at its default here.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowVideoCapability";
            // Title from CONFIG_VIDEO_CAPABILITY in the Resource file, empty if missing.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_CAPABILITY"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Returned fully configured; its list box still waits on template instantiation.
            return @__ctrl;
        }
    }
}
#pragma warning restore 1591
