/*
 * Builds the mobile time-switch configuration page on top of its code-behind base class and serves
 * it as an HTTP handler. The constructor fills shared static state once; FrameworkInitialize then
 * points each instance at that string resource, sets the master page and registers a "head"
 * template, which writes a stylesheet link, and a "ContentPlaceHolder" template, which builds the
 * body. The body is an UpdatePanel with rows for a description, weekdays, a date range and time
 * entries, then delete and back buttons and a hidden time pop-up. Each builder creates its
 * controls, stores them in page members and wires their events to page handlers.
 */
#pragma warning disable 1591

namespace ASP {
    using System;
    
    
    /// <summary>
    ///mobile_assistants_timeswitch_timeswitchconfig_aspx 的类
    ///</summary>
    /// <remarks>
    ///请不要直接修改此类，否则如有更改将会丢失。
    ///</remarks>
    public class mobile_assistants_timeswitch_timeswitchconfig_aspx : global::mobile_Assistants_Timeswitch_TimeswitchConfig, System.Web.IHttpHandler {
        
        /// <summary>
        /// Shared by every instance of the page. It becomes true only after the first constructor
        /// has filled __stringResource and __fileDependencies, so later constructions skip that
        /// block and reuse the same two objects.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds what ReadStringResource returned on first construction. FrameworkInitialize hands
        /// it to SetStringResourcePointer, and each CreateResourceBasedLiteralControl call later
        /// cuts a piece of literal markup out of it by offset and size, so those offsets only make
        /// sense against this exact resource.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped form of the 40 virtual paths listed in the constructor. It is built once and
        /// added to every instance in FrameworkInitialize, so all instances report the same
        /// dependency set.
        /// </summary>
        private static object @__fileDependencies;

        /// <summary>
        /// Runs for every request that creates the page. The per-instance work is just setting the
        /// virtual path; the static block runs only while __initialized is false, and inside it the
        /// flag is set last, so it reads true only after both the resource and the dependency list
        /// are assigned.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public mobile_assistants_timeswitch_timeswitchconfig_aspx() {
            // Set before anything else because "~/" paths used later, such as the stylesheet
            // passed to ResolveUrl and the master page file, are resolved relative to the page's
            // own location.
            this.AppRelativeVirtualPath = "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx";
            if ((global::ASP.mobile_assistants_timeswitch_timeswitchconfig_aspx.@__initialized == false)) {
                // The resource is read through this first instance but stored statically, so the
                // single read serves every later instance of the page.
                global::ASP.mobile_assistants_timeswitch_timeswitchconfig_aspx.@__stringResource = this.ReadStringResource();
                // The size 40 must match the indexes assigned below, 0 through 39. Adding a path
                // without raising the size throws IndexOutOfRangeException, and a size larger than
                // the filled indexes leaves null entries in the array that gets wrapped.
                string[] fileDependencies = new string[40];
                // The list mixes markup files and their .cs files for the user controls, master
                // page and this page, so a change to either half of a control is covered; the
                // order of entries carries no meaning.
                fileDependencies[0] = "~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx";
                fileDependencies[1] = "~/Mobile/Assistants/TimeSwitch/TimeSwitchTime.ascx";
                fileDependencies[2] = "~/UserControls/FunctionWizard/RemoveControl.ascx";
                fileDependencies[3] = "~/Mobile/Assistants/TimeSwitch/TimeswitchConfig.aspx.cs";
                fileDependencies[4] = "~/UserControls/FunctionWizard/ReturnMenuPicker.ascx.cs";
                fileDependencies[5] = "~/UserControls/FunctionWizard/AddControl.ascx.cs";
                fileDependencies[6] = "~/mobile/UserControls/TimeswitchStatus.ascx.cs";
                fileDependencies[7] = "~/MasterPages/Bootstrap.master.cs";
                fileDependencies[8] = "~/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx.cs";
                fileDependencies[9] = "~/UserControls/Slider.ascx";
                fileDependencies[10] = "~/UserControls/FunctionWizard/FunctionControl.ascx.cs";
                fileDependencies[11] = "~/UserControls/FunctionWizard/DefaultControl.ascx.cs";
                fileDependencies[12] = "~/UserControls/Slider.ascx.cs";
                fileDependencies[13] = "~/UserControls/FunctionWizard/ReturnMenuPicker.ascx";
                fileDependencies[14] = "~/UserControls/MultiButtonControl.ascx";
                fileDependencies[15] = "~/UserControls/Button.ascx.cs";
                fileDependencies[16] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                fileDependencies[17] = "~/UserControls/BootstrapButton.ascx";
                // The page's own markup is one of its dependencies, next to its code file at index
                // 3, which is listed with different capitalisation of the folder names.
                fileDependencies[18] = "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx";
                fileDependencies[19] = "~/UserControls/FunctionWizard/FunctionControl.ascx";
                fileDependencies[20] = "~/UserControls/FunctionWizard/FunctionPicker.ascx";
                fileDependencies[21] = "~/UserControls/FunctionWizard/DefaultControl.ascx";
                fileDependencies[22] = "~/Mobile/Assistants/TimeSwitch/TimeSwitchTime.ascx.cs";
                fileDependencies[23] = "~/UserControls/FunctionWizard/FunctionPicker.ascx.cs";
                fileDependencies[24] = "~/Mobile/Assistants/TimeSwitch/TimeAssistant.ascx.cs";
                fileDependencies[25] = "~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx.cs";
                fileDependencies[26] = "~/UserControls/MultiButtonControl.ascx.cs";
                fileDependencies[27] = "~/Panels/Computer/Assistants/TimeSwitch/TimeControl.ascx";
                fileDependencies[28] = "~/UserControls/Config/BoolControl.ascx.cs";
                fileDependencies[29] = "~/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx";
                fileDependencies[30] = "~/UserControls/FunctionWizard/AddControl.ascx";
                fileDependencies[31] = "~/Panels/Computer/Assistants/TimeSwitch/TimeControl.ascx.cs";
                fileDependencies[32] = "~/UserControls/Button.ascx";
                fileDependencies[33] = "~/UserControls/BootstrapButton.ascx.cs";
                fileDependencies[34] = "~/UserControls/Config/PrgEditControl.ascx";
                fileDependencies[35] = "~/Mobile/Assistants/TimeSwitch/TimeAssistant.ascx";
                fileDependencies[36] = "~/UserControls/FunctionWizard/RemoveControl.ascx.cs";
                fileDependencies[37] = "~/MasterPages/Bootstrap.master";
                fileDependencies[38] = "~/UserControls/Config/BoolControl.ascx";
                fileDependencies[39] = "~/mobile/UserControls/TimeswitchStatus.ascx";
                // GetWrappedFileDependencies turns the plain path array into the object that
                // AddWrappedFileDependencies takes in FrameworkInitialize; the array itself is not
                // kept.
                global::ASP.mobile_assistants_timeswitch_timeswitchconfig_aspx.@__fileDependencies = this.GetWrappedFileDependencies(fileDependencies);
                // Setting the flag only after both statics are assigned keeps later instances from
                // reading a null resource or dependency object.
                global::ASP.mobile_assistants_timeswitch_timeswitchconfig_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Fills the "head" content container. Instead of adding child controls it installs a
        /// render delegate, so at render time that container writes exactly what __RenderContent1
        /// produces and no child tree is built for it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            // With a render method delegate set, the container calls __RenderContent1 in place of
            // rendering its own child collection.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// Writes one link element in three pieces: the opening text up to the href quote, the
        /// resolved stylesheet URL, and the closing quote and tag. The writes must stay in this
        /// order, or the element is broken. parameterContainer is the control being rendered and is
        /// not read here.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            // Starts with a line break and indentation so the link lands on its own line inside
            // the head section of the master page.
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            
            #line 5 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            // ResolveUrl turns the "~/" path into one the browser can use. For an application at
            // the site root it yields "/css/timeswitch/altavio-timeswitch.css?rev16382"; under a
            // virtual directory "/app" it yields "/app/css/timeswitch/...". The query part is
            // passed through unchanged.
            @__w.Write(Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382"));

#line default
#line hidden
            // Closes the href attribute and self-closes the link tag, then ends the line.
            @__w.Write("\"/>\r\n");
            
        }

        /// <summary>
        /// Builds the small back button at the top of the page. Its click runs ButtonBack_OnClick,
        /// the same handler as ButtonBackBot, so both back buttons behave alike and differ only in
        /// size.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonBackTop() {
            usercontrols_button_ascx @__ctrl;
            // Every builder here uses the same pattern: read the shared WebObjectActivator; if it
            // is set, ask it for an instance of the control type, otherwise create one with new.
            // The provider must return an object of that type: a null result leads to a
            // NullReferenceException at the first member access below, and another type to an
            // InvalidCastException at the cast.
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            // The control is stored in the page member before it is configured, so handlers and
            // other page code reach this same instance through ButtonBackTop.
            this.ButtonBackTop = @__ctrl;
            // InitializeAsUserControl ties the user control to this page and lets it build its own
            // content; the properties set afterwards then apply to an initialised control.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonBackTop";
            // Width and Height are given as plain numbers here; 50 by 30 makes this the narrow top
            // variant, while ButtonBackBot uses 120 by 30.
            @__ctrl.Width = 50;
            @__ctrl.Height = 30;
            @__ctrl.Symbol = "tmi-arrow-left";
            // Registering the handler here, during tree building, means it is in place before any
            // postback event is raised for the button.
            @__ctrl.Click += new System.EventHandler(this.ButtonBack_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the status display shown at the top of the main panel. Only the ID is set here,
        /// so whatever it shows comes from the status control's own code and from page code that
        /// reaches it through TimeStatus.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private mobile_usercontrols_timeswitchstatus_ascx @__BuildControlTimeStatus() {
            mobile_usercontrols_timeswitchstatus_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((mobile_usercontrols_timeswitchstatus_ascx)(webObjectActivator.GetService(typeof(mobile_usercontrols_timeswitchstatus_ascx))));
            }
            else {
                @__ctrl = new mobile_usercontrols_timeswitchstatus_ascx();
            }
            this.TimeStatus = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "TimeStatus";
            return @__ctrl;
        }
        
        /// <summary>
        /// Heading label for the description row. It has no ID and is not stored in a page member,
        /// so page code cannot reach it by name; only its text, from the resource key
        /// CONFIG_DESCRIPTION, distinguishes it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The theme's stylesheet skin is applied before Text is set, so any value set after
            // this line overrides what the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 133 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             // Reads the global resource "Resource" under the key for the current UI culture. If
             // the lookup yields null, Convert.ToString returns an empty string and the label
             // renders empty rather than throwing.
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the description input. No initial text is set here, so on first load the box is
        /// empty until page code fills it; on a postback its Text comes from the posted form value
        /// for this control's name.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxDescription = @__ctrl;
            // Skin first, then CssClass and ID, so the class given here is not replaced by the
            // skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "textbox text-center";
            @__ctrl.ID = "TextBoxDescription";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the description row as a div. The div is created with new, not through the
        /// activator, and its children are appended in this order: opening markup, heading label,
        /// markup, text box, closing markup. Render order equals add order, so moving a call here
        /// moves the output.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlConfigRowDescription() {
            // The tag name "div" passed to the constructor is the element that renders; attributes
            // set below are written onto it as given.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ConfigRowDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ConfigRowDescription";
            // The same four classes are used on the weekday, date and entries rows, which gives
            // all four rows one look.
            @__ctrl.Attributes["class"] = "w-100 pb-3 mt-2 b-bot-1-gray";
            // Children are added through IParserAccessor.AddParsedSubObject, which appends each to
            // the div's Controls collection.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    <div class=\"col-xs-12 text-center mb-3\">\r\n        "));
            
            #line 131 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            // The label is built by its own method and appended right after the opening markup, so
            // it renders inside the centred column div.
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"col-xs-12\">\r\n        "));
            
            #line 136 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.TextBox @__ctrl2;
            // The text box goes into the second column div opened by the literal just before it.
            @__ctrl2 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the column and adds a spacer; the row div itself is closed when the control
            // renders.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"clearsmallSpace\"></div>\r\n\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Heading label for the weekday row, text from CONFIG_TIMESWITCH_ACTIVE_DAYS; like the
        /// other heading labels it has no ID and no member.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control4() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 149 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_ACTIVE_DAYS"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the week selector user control and stores it in Week. MarginTop is set to 5 after
        /// initialisation; how that number is used is up to the week control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private panels_computer_assistants_timeswitch_weekcontrol_ascx @__BuildControlWeek() {
            panels_computer_assistants_timeswitch_weekcontrol_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((panels_computer_assistants_timeswitch_weekcontrol_ascx)(webObjectActivator.GetService(typeof(panels_computer_assistants_timeswitch_weekcontrol_ascx))));
            }
            else {
                @__ctrl = new panels_computer_assistants_timeswitch_weekcontrol_ascx();
            }
            this.Week = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Week";
            // Set after InitializeAsUserControl, so the control's own setup cannot overwrite it.
            @__ctrl.MarginTop = 5;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the weekday row: heading label, then the Week control inside a centred column.
        /// The literal strings open and close nested divs around the control, so they must stay
        /// paired when edited.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlConfigRowWeekdays() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ConfigRowWeekdays = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ConfigRowWeekdays";
            @__ctrl.Attributes["class"] = "w-100 pb-3 mt-2 b-bot-1-gray";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"col-xs-12 text-center mb-3\">\r\n        "));
            
            #line 139 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Opens two divs around the week control; the literal after it closes both, plus the
            // column.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"col-xs-12 inline-center\">\r\n        <div>\r\n            "));
            
            #line 152 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            panels_computer_assistants_timeswitch_weekcontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlWeek();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        </div>\r\n    </div>\r\n    <div class=\"clearsmallSpace\"></div>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Heading label for the date row, text from CONFIG_TIMESWITCH_ACTIVE_DATES.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control5() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 173 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_ACTIVE_DATES"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Label placed before the "from" month list inside the date UpdatePanel template.
        /// TemplateControl is set to this page so the label resolves its owning template to the
        /// page even though it lives inside a template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control8() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 181 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             // Text from CONFIG_TIMESWITCH_DATE_FROM.
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_DATE_FROM"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// First entry of the MonthFrom list. Value and text differ: the value "01" is what
        /// MonthFrom.SelectedValue returns, while the visible text is the localised short month
        /// name. Two-digit values keep string order equal to month order, for example "09" before
        /// "10".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control10() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "01";
            
            #line 188 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   // A missing resource yields empty text but the entry keeps its value, so
                   // selection still works.
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_JANUAR"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Second month entry: value "02", index 1 in the list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control11() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "02";
            
            #line 189 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_FEBRUAR"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Third month entry: value "03", index 2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control12() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "03";
            
            #line 190 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_MARCH"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fourth month entry: value "04", index 3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control13() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "04";
            
            #line 191 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_APRIL"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fifth month entry: value "05", index 4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control14() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "05";
            
            #line 192 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_MAY"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Sixth month entry: value "06", index 5.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control15() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "06";
            
            #line 193 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_JUNE"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Seventh month entry: value "07", index 6.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control16() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "07";
            
            #line 194 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_JULY"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Eighth month entry: value "08", index 7.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control17() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "08";
            
            #line 195 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_AUGUST"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Ninth month entry: value "09", index 8.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control18() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "09";
            
            #line 196 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_SEPTEMBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Tenth month entry: value "10", index 9.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control19() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "10";
            
            #line 197 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_OCTOBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Eleventh month entry: value "11", index 10.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control20() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "11";
            
            #line 198 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_NOVEMBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Last month entry: value "12", index 11.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control21() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "12";
            
            #line 199 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_DECEMBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills MonthFrom's item collection with twelve entries in call order, so the index of
        /// each item is its month number minus one: index 0 holds "01" and index 11 holds "12". No
        /// entry is marked selected, so on first load the list shows "01" unless page code selects
        /// another.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control9(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            // Each item is built by its own method and added at once; inserting a call in the
            // middle shifts the index of every later month.
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control10();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control11();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control12();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control13();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control14();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control15();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control16();
            @__ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control17();
            @__ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control18();
            @__ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.@__BuildControl__control19();
            @__ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.@__BuildControl__control20();
            @__ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.@__BuildControl__control21();
            @__ctrl.Add(@__ctrl12);
        }
        
        /// <summary>
        /// Builds the "from" month list, stored in MonthFrom. AutoPostBack makes a change in the
        /// browser post the form, and on the server the SelectedIndexChanged event then calls
        /// ChangedMonthFrom.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlMonthFrom() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.MonthFrom = @__ctrl;
            // The list lives inside an UpdatePanel template, so TemplateControl points it back at
            // this page.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "MonthFrom";
            // With AutoPostBack the list posts as soon as its value changes; because it sits
            // inside an UpdatePanel, that post can be handled as a partial update of the panel
            // when partial rendering is enabled on the page.
            @__ctrl.AutoPostBack = true;
            @__ctrl.CssClass = "textbox";
            // The width is written as an inline style attribute, not through the Width property,
            // so it reaches the select tag exactly as given.
            @__ctrl.Attributes["style"] = "width: 60px;";
            // Items are added before any posted data is loaded, so a posted value can be matched
            // to one of "01" to "12"; a value that matches no item selects nothing.
            this.@__BuildControl__control9(@__ctrl.Items);
            // The handler is attached after the items are added; adding items does not raise
            // SelectedIndexChanged.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ChangedMonthFrom);
            return @__ctrl;
        }
        
        /// <summary>
        /// First day entry for DayFrom. Text and value are the same two-digit string, so
        /// SelectedValue and the visible text agree, for example "01".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control23() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "01";
            @__ctrl.Value = "01";
            return @__ctrl;
        }
        
        /// <summary>
        /// Day "02", index 1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control24() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "02";
            @__ctrl.Value = "02";
            return @__ctrl;
        }
        
        /// <summary>
        /// Day "03", index 2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control25() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "03";
            @__ctrl.Value = "03";
            return @__ctrl;
        }
        
        /// <summary>
        /// Day "04", index 3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control26() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "04";
            @__ctrl.Value = "04";
            return @__ctrl;
        }
        
        /// <summary>
        /// Day "05", index 4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control27() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "05";
            @__ctrl.Value = "05";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control28() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "06";
            @__ctrl.Value = "06";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control29() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "07";
            @__ctrl.Value = "07";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control30() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "08";
            @__ctrl.Value = "08";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control31() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "09";
            @__ctrl.Value = "09";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control32() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "10";
            @__ctrl.Value = "10";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control33() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "11";
            @__ctrl.Value = "11";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control34() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "12";
            @__ctrl.Value = "12";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control35() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "13";
            @__ctrl.Value = "13";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control36() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "14";
            @__ctrl.Value = "14";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control37() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "15";
            @__ctrl.Value = "15";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control38() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "16";
            @__ctrl.Value = "16";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control39() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "17";
            @__ctrl.Value = "17";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control40() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "18";
            @__ctrl.Value = "18";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control41() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "19";
            @__ctrl.Value = "19";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control42() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "20";
            @__ctrl.Value = "20";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control43() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "21";
            @__ctrl.Value = "21";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control44() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "22";
            @__ctrl.Value = "22";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control45() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "23";
            @__ctrl.Value = "23";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control46() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "24";
            @__ctrl.Value = "24";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control47() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "25";
            @__ctrl.Value = "25";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control48() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "26";
            @__ctrl.Value = "26";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control49() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "27";
            @__ctrl.Value = "27";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control50() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "28";
            @__ctrl.Value = "28";
            return @__ctrl;
        }
        
        /// <summary>
        /// Day "29", index 28; present whatever month is chosen in MonthFrom.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control51() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "29";
            @__ctrl.Value = "29";
            return @__ctrl;
        }
        
        /// <summary>
        /// Day "30", index 29.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control52() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "30";
            @__ctrl.Value = "30";
            return @__ctrl;
        }
        
        /// <summary>
        /// Last day entry, "31" at index 30. It is always present, whatever month MonthFrom shows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control53() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "31";
            @__ctrl.Value = "31";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills DayFrom with 31 entries from "01" to "31" in order, so a day's index is its number
        /// minus one. The list does not depend on the selected month; with month "02" the day "31"
        /// can still be chosen and reaches DayFrom_OnSelectedIndexChanged as "31".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control22(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control23();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control24();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control25();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control26();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control27();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control28();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control29();
            @__ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control30();
            @__ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control31();
            @__ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.@__BuildControl__control32();
            @__ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.@__BuildControl__control33();
            @__ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.@__BuildControl__control34();
            @__ctrl.Add(@__ctrl12);
            System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.@__BuildControl__control35();
            @__ctrl.Add(@__ctrl13);
            System.Web.UI.WebControls.ListItem @__ctrl14;
            @__ctrl14 = this.@__BuildControl__control36();
            @__ctrl.Add(@__ctrl14);
            System.Web.UI.WebControls.ListItem @__ctrl15;
            @__ctrl15 = this.@__BuildControl__control37();
            @__ctrl.Add(@__ctrl15);
            System.Web.UI.WebControls.ListItem @__ctrl16;
            @__ctrl16 = this.@__BuildControl__control38();
            @__ctrl.Add(@__ctrl16);
            System.Web.UI.WebControls.ListItem @__ctrl17;
            @__ctrl17 = this.@__BuildControl__control39();
            @__ctrl.Add(@__ctrl17);
            System.Web.UI.WebControls.ListItem @__ctrl18;
            @__ctrl18 = this.@__BuildControl__control40();
            @__ctrl.Add(@__ctrl18);
            System.Web.UI.WebControls.ListItem @__ctrl19;
            @__ctrl19 = this.@__BuildControl__control41();
            @__ctrl.Add(@__ctrl19);
            System.Web.UI.WebControls.ListItem @__ctrl20;
            @__ctrl20 = this.@__BuildControl__control42();
            @__ctrl.Add(@__ctrl20);
            System.Web.UI.WebControls.ListItem @__ctrl21;
            @__ctrl21 = this.@__BuildControl__control43();
            @__ctrl.Add(@__ctrl21);
            System.Web.UI.WebControls.ListItem @__ctrl22;
            @__ctrl22 = this.@__BuildControl__control44();
            @__ctrl.Add(@__ctrl22);
            System.Web.UI.WebControls.ListItem @__ctrl23;
            @__ctrl23 = this.@__BuildControl__control45();
            @__ctrl.Add(@__ctrl23);
            System.Web.UI.WebControls.ListItem @__ctrl24;
            @__ctrl24 = this.@__BuildControl__control46();
            @__ctrl.Add(@__ctrl24);
            System.Web.UI.WebControls.ListItem @__ctrl25;
            @__ctrl25 = this.@__BuildControl__control47();
            @__ctrl.Add(@__ctrl25);
            System.Web.UI.WebControls.ListItem @__ctrl26;
            @__ctrl26 = this.@__BuildControl__control48();
            @__ctrl.Add(@__ctrl26);
            System.Web.UI.WebControls.ListItem @__ctrl27;
            @__ctrl27 = this.@__BuildControl__control49();
            @__ctrl.Add(@__ctrl27);
            System.Web.UI.WebControls.ListItem @__ctrl28;
            @__ctrl28 = this.@__BuildControl__control50();
            @__ctrl.Add(@__ctrl28);
            System.Web.UI.WebControls.ListItem @__ctrl29;
            @__ctrl29 = this.@__BuildControl__control51();
            @__ctrl.Add(@__ctrl29);
            System.Web.UI.WebControls.ListItem @__ctrl30;
            @__ctrl30 = this.@__BuildControl__control52();
            @__ctrl.Add(@__ctrl30);
            System.Web.UI.WebControls.ListItem @__ctrl31;
            @__ctrl31 = this.@__BuildControl__control53();
            @__ctrl.Add(@__ctrl31);
        }
        
        /// <summary>
        /// Builds the "from" day list, stored in DayFrom. Like MonthFrom it posts back on change,
        /// here to DayFrom_OnSelectedIndexChanged, and the inline width is 54px against 60px for
        /// the month list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlDayFrom() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.DayFrom = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DayFrom";
            @__ctrl.Attributes["style"] = "width: 54px";
            @__ctrl.CssClass = "textbox";
            // The property order here differs from MonthFrom but has no effect: style, class and
            // AutoPostBack are independent of each other.
            @__ctrl.AutoPostBack = true;
            // Items are filled before the handler is attached, as for the month list.
            this.@__BuildControl__control22(@__ctrl.Items);
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.DayFrom_OnSelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label before the "to" month list inside the date template; text from
        /// CONFIG_TIMESWITCH_DATE_TO.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control54() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 214 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_DATE_TO"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// First entry of the MonthTo list; value "01" with the localised January text. MonthTo
        /// gets newly built items, so changing one month list's items leaves the other unchanged.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control56() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "01";
            
            #line 221 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_JANUAR"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "02", index 1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control57() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "02";
            
            #line 222 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_FEBRUAR"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "03", index 2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control58() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "03";
            
            #line 223 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_MARCH"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "04", index 3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control59() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "04";
            
            #line 224 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_APRIL"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "05", index 4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control60() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "05";
            
            #line 225 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_MAY"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "06", index 5.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control61() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "06";
            
            #line 226 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_JUNE"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "07", index 6.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control62() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "07";
            
            #line 227 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_JULY"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "08", index 7.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control63() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "08";
            
            #line 228 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_AUGUST"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "09", index 8.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control64() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "09";
            
            #line 229 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_SEPTEMBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "10", index 9.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control65() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "10";
            
            #line 230 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_OCTOBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// MonthTo entry "11", index 10.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control66() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "11";
            
            #line 231 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_NOVEMBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Last MonthTo entry, "12" at index 11.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control67() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "12";
            
            #line 232 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                   @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_DATE_SHORT_DECEMBER"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills MonthTo with the same twelve values and resource keys as MonthFrom, in the same
        /// order, so a given index means the same month in both lists; for example index 5 is "06"
        /// in each.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control55(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control56();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control57();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control58();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control59();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control60();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control61();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control62();
            @__ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control63();
            @__ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control64();
            @__ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.@__BuildControl__control65();
            @__ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.@__BuildControl__control66();
            @__ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.@__BuildControl__control67();
            @__ctrl.Add(@__ctrl12);
        }
        
        /// <summary>
        /// Builds the "to" month list, stored in MonthTo; it posts back on change to ChangedMonthTo
        /// and otherwise mirrors MonthFrom, including the 60px inline width.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlMonthTo() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.MonthTo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "MonthTo";
            @__ctrl.AutoPostBack = true;
            @__ctrl.CssClass = "textbox";
            @__ctrl.Attributes["style"] = "width: 60px;";
            // As with MonthFrom, the items exist before posted data is matched against them.
            this.@__BuildControl__control55(@__ctrl.Items);
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ChangedMonthTo);
            return @__ctrl;
        }
        
        /// <summary>
        /// First day entry for DayTo, "01"; built separately from DayFrom's items.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control69() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "01";
            @__ctrl.Value = "01";
            return @__ctrl;
        }
        
        /// <summary>
        /// DayTo "02", index 1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control70() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "02";
            @__ctrl.Value = "02";
            return @__ctrl;
        }
        
        /// <summary>
        /// DayTo "03", index 2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control71() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "03";
            @__ctrl.Value = "03";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control72() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "04";
            @__ctrl.Value = "04";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control73() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "05";
            @__ctrl.Value = "05";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control74() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "06";
            @__ctrl.Value = "06";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control75() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "07";
            @__ctrl.Value = "07";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control76() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "08";
            @__ctrl.Value = "08";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control77() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "09";
            @__ctrl.Value = "09";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control78() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "10";
            @__ctrl.Value = "10";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control79() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "11";
            @__ctrl.Value = "11";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control80() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "12";
            @__ctrl.Value = "12";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control81() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "13";
            @__ctrl.Value = "13";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control82() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "14";
            @__ctrl.Value = "14";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control83() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "15";
            @__ctrl.Value = "15";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control84() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "16";
            @__ctrl.Value = "16";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control85() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "17";
            @__ctrl.Value = "17";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control86() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "18";
            @__ctrl.Value = "18";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control87() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "19";
            @__ctrl.Value = "19";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control88() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "20";
            @__ctrl.Value = "20";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control89() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "21";
            @__ctrl.Value = "21";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control90() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "22";
            @__ctrl.Value = "22";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control91() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "23";
            @__ctrl.Value = "23";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control92() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "24";
            @__ctrl.Value = "24";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control93() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "25";
            @__ctrl.Value = "25";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control94() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "26";
            @__ctrl.Value = "26";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control95() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "27";
            @__ctrl.Value = "27";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control96() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "28";
            @__ctrl.Value = "28";
            return @__ctrl;
        }
        
        /// <summary>
        /// DayTo "29", index 28.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control97() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "29";
            @__ctrl.Value = "29";
            return @__ctrl;
        }
        
        /// <summary>
        /// DayTo "30", index 29.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control98() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "30";
            @__ctrl.Value = "30";
            return @__ctrl;
        }
        
        /// <summary>
        /// Last DayTo entry, "31" at index 30.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control99() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "31";
            @__ctrl.Value = "31";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills DayTo with "01" to "31", independent of MonthTo, in the same order as DayFrom, so
        /// equal indexes mean equal days in both lists.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control68(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control69();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control70();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control71();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control72();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control73();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control74();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control75();
            @__ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control76();
            @__ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control77();
            @__ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.@__BuildControl__control78();
            @__ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.@__BuildControl__control79();
            @__ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.@__BuildControl__control80();
            @__ctrl.Add(@__ctrl12);
            System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.@__BuildControl__control81();
            @__ctrl.Add(@__ctrl13);
            System.Web.UI.WebControls.ListItem @__ctrl14;
            @__ctrl14 = this.@__BuildControl__control82();
            @__ctrl.Add(@__ctrl14);
            System.Web.UI.WebControls.ListItem @__ctrl15;
            @__ctrl15 = this.@__BuildControl__control83();
            @__ctrl.Add(@__ctrl15);
            System.Web.UI.WebControls.ListItem @__ctrl16;
            @__ctrl16 = this.@__BuildControl__control84();
            @__ctrl.Add(@__ctrl16);
            System.Web.UI.WebControls.ListItem @__ctrl17;
            @__ctrl17 = this.@__BuildControl__control85();
            @__ctrl.Add(@__ctrl17);
            System.Web.UI.WebControls.ListItem @__ctrl18;
            @__ctrl18 = this.@__BuildControl__control86();
            @__ctrl.Add(@__ctrl18);
            System.Web.UI.WebControls.ListItem @__ctrl19;
            @__ctrl19 = this.@__BuildControl__control87();
            @__ctrl.Add(@__ctrl19);
            System.Web.UI.WebControls.ListItem @__ctrl20;
            @__ctrl20 = this.@__BuildControl__control88();
            @__ctrl.Add(@__ctrl20);
            System.Web.UI.WebControls.ListItem @__ctrl21;
            @__ctrl21 = this.@__BuildControl__control89();
            @__ctrl.Add(@__ctrl21);
            System.Web.UI.WebControls.ListItem @__ctrl22;
            @__ctrl22 = this.@__BuildControl__control90();
            @__ctrl.Add(@__ctrl22);
            System.Web.UI.WebControls.ListItem @__ctrl23;
            @__ctrl23 = this.@__BuildControl__control91();
            @__ctrl.Add(@__ctrl23);
            System.Web.UI.WebControls.ListItem @__ctrl24;
            @__ctrl24 = this.@__BuildControl__control92();
            @__ctrl.Add(@__ctrl24);
            System.Web.UI.WebControls.ListItem @__ctrl25;
            @__ctrl25 = this.@__BuildControl__control93();
            @__ctrl.Add(@__ctrl25);
            System.Web.UI.WebControls.ListItem @__ctrl26;
            @__ctrl26 = this.@__BuildControl__control94();
            @__ctrl.Add(@__ctrl26);
            System.Web.UI.WebControls.ListItem @__ctrl27;
            @__ctrl27 = this.@__BuildControl__control95();
            @__ctrl.Add(@__ctrl27);
            System.Web.UI.WebControls.ListItem @__ctrl28;
            @__ctrl28 = this.@__BuildControl__control96();
            @__ctrl.Add(@__ctrl28);
            System.Web.UI.WebControls.ListItem @__ctrl29;
            @__ctrl29 = this.@__BuildControl__control97();
            @__ctrl.Add(@__ctrl29);
            System.Web.UI.WebControls.ListItem @__ctrl30;
            @__ctrl30 = this.@__BuildControl__control98();
            @__ctrl.Add(@__ctrl30);
            System.Web.UI.WebControls.ListItem @__ctrl31;
            @__ctrl31 = this.@__BuildControl__control99();
            @__ctrl.Add(@__ctrl31);
        }
        
        /// <summary>
        /// Builds the "to" day list, stored in DayTo, posting back on change to
        /// DayTo_OnSelectedIndexChanged; it mirrors DayFrom, including the 54px width.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlDayTo() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.DayTo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DayTo";
            @__ctrl.Attributes["style"] = "width: 54px";
            @__ctrl.CssClass = "textbox";
            @__ctrl.AutoPostBack = true;
            this.@__BuildControl__control68(@__ctrl.Items);
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.DayTo_OnSelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the date UpdatePanel. It appends, in order: the from label, a markup slice
        /// from the string resource, MonthFrom, markup, DayFrom, markup, the to label, a second
        /// resource slice, MonthTo, markup, DayTo and closing markup. The four lists are created
        /// only when the panel builds this template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control7(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the centred wrapper and the first column; these divs are closed by literals
            // further down, so the pieces only form valid HTML together.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                <div class=\"text-center\">\r\n\r\n                    <div class=\"col-xs-5 col-sm-12 mt-3\">\r\n                        <div class=\"\">\r\n                            "));
            
            #line 176 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Takes 262 characters of markup from the shared string resource, starting at offset
            // 0; the last argument marks the slice as ASCII only. The next slice starts at 262 and
            // the one after at 526, which is 262 plus 264, so the three slices sit back to back in
            // the resource.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 262, true));
            
            #line 177 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                           
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl2;
            // MonthFrom follows the first slice directly, so that slice ends with whatever markup
            // must precede the month list.
            @__ctrl2 = this.@__BuildControlMonthFrom();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n\r\n                            "));
            
            #line 180 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl3;
            // The day list follows the markup that closes the month's inner div.
            @__ctrl3 = this.@__BuildControlDayFrom();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Closes the from column, clears the floats and opens the column for the "to" half.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        </div>\r\n                    </div>\r\n\r\n                    <div class=\"clearNoSpace\"></div>\r\n\r\n                    <div class=\"col-xs-5 col-sm-12 mt-3\">\r\n                        <div class=\"\">\r\n                            "));
            
            #line 194 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control54();
            @__parser.AddParsedSubObject(@__ctrl4);
            // Second slice: 264 characters starting at offset 262, right where the first one
            // ended.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(262, 264, true));
            
            #line 195 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                           
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl5;
            @__ctrl5 = this.@__BuildControlMonthTo();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n\r\n                            <div class=\"\">\r\n                                "));
            
            #line 198 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                           
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl6;
            @__ctrl6 = this.@__BuildControlDayTo();
            @__parser.AddParsedSubObject(@__ctrl6);
            // Closes the to column and the centred wrapper opened at the start of this template.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n\r\n                        </div>\r\n                    </div>\r\n\r\n                    <div class=\"clearsmallSpace\"></div>\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Builds the UpdatePanel around the date drop-downs. It gets no ID and is not stored in a
        /// member. Its content comes from a compiled template, so the lists inside are built when
        /// the panel instantiates the template, not when this method returns.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControl__control6() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(webObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            // CompiledTemplateBuilder wraps __BuildControl__control7; the panel calls it once with
            // its content container, and that call assigns MonthFrom, DayFrom, MonthTo and DayTo.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "always" button in the date row, stored in ButtonAlways. Color and PressColor
        /// are six-digit hex strings passed to the button control as given; the click runs
        /// ButtonAlways_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonAlways() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonAlways = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonAlways";
            @__ctrl.Width = 75;
            @__ctrl.Height = 40;
            // Colours are given without a leading '#'; how they are turned into CSS is up to the
            // button control.
            @__ctrl.Color = "444444";
            @__ctrl.PressColor = "64D22D";
            
            #line 218 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            // Text from the ALWAYS resource key, set after initialisation so the control's own
            // setup cannot overwrite it.
            @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","ALWAYS"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            
            #line 219 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonAlways_OnClick);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the div holding the always button, stored in PanelAlways. Visible starts as true;
        /// if page code sets it to false, the div and the button inside are not written to the
        /// response at all, unlike a display:none style that leaves them in the HTML.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPanelAlways() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.PanelAlways = @__ctrl;
            @__ctrl.ID = "PanelAlways";
            // Class and inline width are written onto the div as given; the inline width of 80px
            // leaves room around the 75px button.
            @__ctrl.Attributes["class"] = "col-12 m-3 mb-0 p-0";
            @__ctrl.Attributes["style"] = "width: 80px";
            
            #line 217 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            @__ctrl.Visible = true;

#line default
#line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line 218 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                  
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonAlways();
            // The button is the div's only control, surrounded by whitespace literals.
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the date row: heading label, then the date UpdatePanel, then the always button in
        /// a centred div. Both the panel and PanelAlways sit inside the same column div opened by
        /// the literal before the panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlConfigRowDate() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ConfigRowDate = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ConfigRowDate";
            @__ctrl.Attributes["class"] = "w-100 pb-3 mt-2 b-bot-1-gray";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    <div class=\"col-xs-12 text-center mb-3\">\r\n        "));
            
            #line 171 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"col-xs-12\">\r\n\r\n        "));
            
            #line 175 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            System.Web.UI.UpdatePanel @__ctrl2;
            // The nested UpdatePanel is added here; its own template runs later, when it is
            // instantiated.
            @__ctrl2 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"inline-center\">\r\n            "));
            
            #line 216 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControlPanelAlways();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Closes the centred div, the column and adds a spacer after the always button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n    </div>\r\n\r\n    <div class=\"clearsmallSpace\"></div>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Heading label for the time entries row, text from CONFIG_TIMESWITCH_TIMES.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control100() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 240 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_TIMES"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Label shown inside DivEntriesNone, text from CONFIG_CALENDAR_NO_ENTRIES.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control102() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 249 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text =  Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_CALENDAR_NO_ENTRIES"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the div meant for an empty entries list, stored in DivEntriesNone. It is written
        /// to the response with display:none, so it is hidden until its style is changed, by page
        /// code through the member or by client script.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivEntriesNone() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivEntriesNone = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivEntriesNone";
            // An inline style, not Visible=false: the element and its label stay in the HTML.
            @__ctrl.Attributes["style"] = "display: none";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line 248 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                 
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control102();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the empty placeholder stored in PlaceHolderEntries. It has no markup of its own
        /// and renders only controls that page code adds to its Controls collection at run time.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderEntries() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderEntries = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderEntries";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the add-entry button, stored in ButtonNewEntry; 250 wide and 30 high with the
        /// "tmi-plus" symbol, its click runs NewEntryClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonNewEntry() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonNewEntry = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonNewEntry";
            @__ctrl.Symbol = "tmi-plus";
            @__ctrl.Width = 250;
            @__ctrl.Height = 30;
            @__ctrl.Click += new System.EventHandler(this.NewEntryClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the div around the add-entry button, stored in DivNewEntry, so page code can show
        /// or hide the button row through this member.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivNewEntry() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivNewEntry = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivNewEntry";
            @__ctrl.Attributes["class"] = "col-xs-10 p-0 mt-2 inline-center";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line 255 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                  
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonNewEntry();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the error label for the entries, stored in LabelErrorEntries. It has no text
        /// here, so it renders as an empty element until page code sets Text; the inline style
        /// makes any text red.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelErrorEntries() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelErrorEntries = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelErrorEntries";
            @__ctrl.Attributes["style"] = "color: red";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the entries UpdatePanel: the empty-state div, the entries placeholder, the
        /// add-entry div and the error label, in that order. Entries added to the placeholder
        /// therefore appear above the add button and the error text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control101(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            
            #line 246 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
               
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlDivEntriesNone();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line 251 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
               
            
            #line default
            #line hidden
            System.Web.UI.WebControls.PlaceHolder @__ctrl2;
            @__ctrl2 = this.@__BuildControlPlaceHolderEntries();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n                    "));
            
            #line 253 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
               
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControlDivNewEntry();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The error label sits in its own padded div after the add button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    <div style=\"padding: 5px\">\r\n                        "));
            
            #line 260 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                     
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.@__BuildControlLabelErrorEntries();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Builds the entries UpdatePanel, stored in UpdatePanelEntries. ClientIDMode.Static makes
        /// its rendered id exactly "UpdatePanelEntries", whatever naming containers it sits in, so
        /// client script can find it by that id; no other element on the page may use the same id.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelEntries() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(webObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelEntries = @__ctrl;
            // The template is assigned before the ID; the panel only instantiates it later, so
            // this order does not matter.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control101));
            @__ctrl.ID = "UpdatePanelEntries";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the time entries row: heading label, then UpdatePanelEntries inside nested column
        /// divs.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlConfigRowEntries() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ConfigRowEntries = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ConfigRowEntries";
            @__ctrl.Attributes["class"] = "w-100 pb-3 mt-2 b-bot-1-gray";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"col-xs-12 mb-4 text-center\">\r\n        "));
            
            #line 238 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control100();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"col-xs-12\">\r\n        <div>\r\n            "));
            
            #line 244 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
         
            
            #line default
            #line hidden
            System.Web.UI.UpdatePanel @__ctrl2;
            @__ctrl2 = this.@__BuildControlUpdatePanelEntries();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the nested divs around the entries panel and adds a small spacer.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"clearXSmallSpace\"></div>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an empty placeholder stored in AssistantPlaceHolder; like PlaceHolderEntries it
        /// renders only controls added to it at run time.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlAssistantPlaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.AssistantPlaceHolder = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "AssistantPlaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Label above the delete button, text from the DELETE resource key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control103() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 279 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the delete button, stored in ButtonDelete; its click runs ButtonDeleteClicked.
        /// Color "Red" is a colour name and TextSize "13" a string, both passed to the button
        /// control as given.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonDelete() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonDelete = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            @__ctrl.Color = "Red";
            @__ctrl.Width = 120;
            @__ctrl.Height = 30;
            @__ctrl.TextSize = "13";
            
            #line 284 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            // The button text uses the same DELETE key as the label above it, so both show the
            // same word.
            @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            
            #line 285 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteClicked);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Label above the bottom back button, text from BUTTON_BACK.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control104() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 289 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","BUTTON_BACK"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the larger back button at the bottom, stored in ButtonBackBot, with the same
        /// handler and symbol as ButtonBackTop.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonBackBot() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonBackBot = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonBackBot";
            @__ctrl.Width = 120;
            @__ctrl.Height = 30;
            @__ctrl.Symbol = "tmi-arrow-left";
            @__ctrl.Click += new System.EventHandler(this.ButtonBack_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the switch-on time in the pop-up, text from CONFIG_TIMESWITCH_TIME_ON.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control107() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 305 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_TIME_ON"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the hour list for the on time, stored in ListBoxHourFrom. No items are added
        /// here, so the list is empty until page code fills it. It has no AutoPostBack and no
        /// handler, so a change in the browser does not post back by itself.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlListBoxHourFrom() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.ListBoxHourFrom = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxHourFrom";
            // The CSS class equals the ID, which gives client script a class name that does not
            // change with the rendered id.
            @__ctrl.CssClass = "ListBoxHourFrom";
            @__ctrl.BackColor = System.Drawing.Color.White;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.Attributes["style"] = "border-radius: 5px;";
            // Width uses the Unit property, 54 pixels, unlike the date lists that set width
            // through an inline style.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(54, System.Web.UI.WebControls.UnitType.Pixel);
            // Rows and SelectionMode are added as plain HTML attributes, not as control
            // properties, so they are written into the select tag exactly as given.
            @__ctrl.Attributes["Rows"] = "1";
            @__ctrl.Attributes["SelectionMode"] = "Single";
            return @__ctrl;
        }
        
        /// <summary>
        /// Colon label between the hour and minute lists of the on time, stored in DotTimeOn so
        /// page code can change or hide it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlDotTimeOn() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.DotTimeOn = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DotTimeOn";
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Minute list for the on time, stored in ListBoxMinuteFrom; like the hour list it starts
        /// with no items, no postback and no handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlListBoxMinuteFrom() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.ListBoxMinuteFrom = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMinuteFrom";
            @__ctrl.CssClass = "ListBoxMinuteFrom";
            @__ctrl.BackColor = System.Drawing.Color.White;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.Attributes["style"] = "border-radius: 5px;";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(54, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes["Rows"] = "1";
            @__ctrl.Attributes["SelectionMode"] = "Single";
            return @__ctrl;
        }
        
        /// <summary>
        /// First mode entry for the on-time replacement list: value "1", text from
        /// CONFIG_TIMESWITCH_TIME_MODE_ON_OFF.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control109() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1";
            
            #line 307 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_TIME_MODE_ON_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Second mode entry: value "-1", text from CONFIG_TIMESWITCH_TIME_MODE_OFF.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control110() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "-1";
            
            #line 308 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_TIME_MODE_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills DropDownList1 with two entries: index 0 has value "1" and index 1 value "-1".
        /// Nothing is marked selected, so the browser shows the first entry by default.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control108(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control109();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control110();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Builds the list stored in DropDownList1. It sits in the "fromInactive" div that starts
        /// with display:none, so it is not seen until that div's style changes. Width is 120
        /// pixels, wider than the 54-pixel time lists, to fit the mode text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlDropDownList1() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.DropDownList1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DropDownList1";
            @__ctrl.CssClass = "fromInactiveDropDown";
            @__ctrl.BackColor = System.Drawing.Color.White;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.Attributes["style"] = "border-radius: 5px;";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes["Rows"] = "1";
            @__ctrl.Attributes["SelectionMode"] = "Single";
            // Items are added last, after the attributes; the order of these calls does not affect
            // the items.
            this.@__BuildControl__control108(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the switch-off time, text from CONFIG_TIMESWITCH_TIMES_OFF.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control111() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 322 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_TIMES_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Hour list for the off time, stored in ListBoxHourTo; configured the same way as
        /// ListBoxHourFrom and likewise empty here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlListBoxHourTo() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.ListBoxHourTo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxHourTo";
            @__ctrl.CssClass = "ListBoxHourTo";
            @__ctrl.BackColor = System.Drawing.Color.White;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.Attributes["style"] = "border-radius: 5px;";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(54, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes["Rows"] = "1";
            @__ctrl.Attributes["SelectionMode"] = "Single";
            return @__ctrl;
        }
        
        /// <summary>
        /// Colon label between the off-time lists, stored in DotTimeOff.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlDotTimeOff() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.DotTimeOff = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DotTimeOff";
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Minute list for the off time, stored in ListBoxMinuteTo; empty here, with no postback
        /// and no handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlListBoxMinuteTo() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.ListBoxMinuteTo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMinuteTo";
            @__ctrl.CssClass = "ListBoxMinuteTo";
            @__ctrl.BackColor = System.Drawing.Color.White;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.Attributes["style"] = "border-radius: 5px;";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(54, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes["Rows"] = "1";
            @__ctrl.Attributes["SelectionMode"] = "Single";
            return @__ctrl;
        }
        
        /// <summary>
        /// First mode entry for the off-time replacement list: value "1", text from
        /// CONFIG_TIMESWITCH_TIME_MODE_ON_OFF, the same as the on-time list's first entry.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control113() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1";
            
            #line 324 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_TIME_MODE_ON_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Second entry: value "-1" as in the on-time list, but with text from
        /// CONFIG_TIMESWITCH_TIME_MODE_ON, so "-1" carries a different label in each list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control114() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "-1";
            
            #line 325 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
            @__ctrl.Text = Convert.ToString(base.GetGlobalResourceObject("Resource","CONFIG_TIMESWITCH_TIME_MODE_ON"), global::System.Globalization.CultureInfo.CurrentCulture);

#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills DropDownList2 with "1" at index 0 and "-1" at index 1; as with DropDownList1 no
        /// entry is marked selected.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control112(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control113();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control114();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Builds the list stored in DropDownList2, placed in the "toInactive" div that starts
        /// hidden; its class "toInactiveDropDown" pairs with the "fromInactiveDropDown" class of
        /// DropDownList1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlDropDownList2() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.DropDownList2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DropDownList2";
            @__ctrl.CssClass = "toInactiveDropDown";
            @__ctrl.BackColor = System.Drawing.Color.White;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.Attributes["style"] = "border-radius: 5px;";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes["Rows"] = "1";
            @__ctrl.Attributes["SelectionMode"] = "Single";
            this.@__BuildControl__control112(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the pop-up close button, stored in ButtoClosePopUp. It works only in the browser:
        /// no server Click handler is attached.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtoClosePopUp() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtoClosePopUp = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtoClosePopUp";
            @__ctrl.Width = 50;
            @__ctrl.Height = 30;
            @__ctrl.Symbol = "tmi-cancel";
            @__ctrl.Color = "red";
            @__ctrl.SymbolSize = 12;
            // The script hides every element with class "faded" and every element with class
            // "timeswitch-Popup", which includes the PopUpTime panel and the overlay div;
            // returning false stops the form from posting, so the server never sees this click.
            @__ctrl.OnClientClick = "$(\'.faded\').hide();$(\'.timeswitch-Popup\').hide();return false;";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the pop-up confirm button, stored in ButtonSavePopUpTime; like the close button
        /// it has no server Click handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonSavePopUpTime() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonSavePopUpTime = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSavePopUpTime";
            @__ctrl.Width = 50;
            @__ctrl.Height = 30;
            @__ctrl.Symbol = "tmi-ok";
            @__ctrl.Color = "green";
            // The button is passed to the client function SavePopUpTime wrapped as a jQuery
            // object; returning false stops the postback, so whatever saving happens is up to that
            // function.
            @__ctrl.OnClientClick = "SavePopUpTime($(this));return false;";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a button with no ID, no member and no handler. It gets an automatic ID from the
        /// page and sits in a div with classes "initial-hidden hiddenClick".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control115() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(webObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the pop-up's UpdatePanel: on-time label, hour list, colon, minute list, the
        /// hidden mode list DropDownList1, off-time label, hour, colon and minute lists, the hidden
        /// DropDownList2, then close and confirm buttons and the hidden extra button. The
        /// "fromActive/fromInactive" and "toActive/toInactive" divs pair each time with its
        /// replacement list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control106(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            <div class=\"inline-center p-3\">\r\n                <div class=\"text-center\">\r\n                    "));
            
            #line 303 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                 
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control107();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n                <div class=\"col-xs-12\">\r\n                    <div class=\"inline-center mt-2\" style=\"height: 26px; min-width: 125px;\">\r\n                        <div class=\"fromActive\">\r\n                            "));
            
            #line 306 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                             
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl2;
            @__ctrl2 = this.@__BuildControlListBoxHourFrom();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            
            #line 309 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                             
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.@__BuildControlDotTimeOn();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            
            #line 312 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                             
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl4;
            @__ctrl4 = this.@__BuildControlListBoxMinuteFrom();
            @__parser.AddParsedSubObject(@__ctrl4);
            // Closes the "fromActive" div and opens "fromInactive", which starts with display:none
            // and the class "initial-hidden".
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                        <div class=\"fromInactive initial-hidden\" style=\"display: none\">\r\n                            "));
            
            #line 320 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                             
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl5;
            @__ctrl5 = this.@__BuildControlDropDownList1();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n                </div>\r\n\r\n                <div class=\"clearsmallSpace\"></div>\r\n\r\n                <div>\r\n                    "));
            
            #line 327 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                 
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control111();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n                <div class=\"inline-center mt-2\" style=\"height: 26px; min-width: 125px\">\r\n\r\n                    <div class=\"toActive\">\r\n                        "));
            
            #line 331 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl7;
            @__ctrl7 = this.@__BuildControlListBoxHourTo();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line 334 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl8;
            @__ctrl8 = this.@__BuildControlDotTimeOff();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line 337 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl9;
            @__ctrl9 = this.@__BuildControlListBoxMinuteTo();
            @__parser.AddParsedSubObject(@__ctrl9);
            // The "toInactive" div starts with display:none but, unlike "fromInactive", without
            // the "initial-hidden" class.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div class=\"toInactive\" style=\"display: none\">\r\n                        "));
            
            #line 345 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                         
            
            #line default
            #line hidden
            System.Web.UI.WebControls.DropDownList @__ctrl10;
            @__ctrl10 = this.@__BuildControlDropDownList2();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n\r\n\r\n                <div class=\"clearsmallSpace\"></div>\r\n\r\n\r\n                <div class=\"p-3 pb-0\">\r\n                    "));
            
            #line 354 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                 
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl11;
            @__ctrl11 = this.@__BuildControlButtoClosePopUp();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line 356 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                 
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl12;
            @__ctrl12 = this.@__BuildControlButtonSavePopUpTime();
            @__parser.AddParsedSubObject(@__ctrl12);
            // After the two buttons, the literal closes the pop-up body and opens the hidden div
            // that holds the extra button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n            </div>\r\n\r\n            <div class=\"initial-hidden hiddenClick\">\r\n                "));
            
            #line 364 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl13;
            @__ctrl13 = this.@__BuildControl__control115();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n        "));
        }
        
        /// <summary>
        /// Builds the UpdatePanel inside the pop-up, with no ID and no member; the lists and
        /// buttons inside exist only after it instantiates its template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControl__control105() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(webObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control106));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the pop-up panel, stored in PopUpTime. Its class includes "timeswitch-Popup", the
        /// class the close button's script hides, and "initial-hidden"; the inline style fixes the
        /// height at 210px and sets left to 0.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Panel @__BuildControlPopUpTime() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(webObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.PopUpTime = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PopUpTime";
            @__ctrl.CssClass = "timeswitch-Popup initial-hidden col-xs-8 col-xs-offset-2";
            @__ctrl.Attributes["style"] = "height: 210px; left: 0";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            
            #line 301 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
     
            
            #line default
            #line hidden
            System.Web.UI.UpdatePanel @__ctrl1;
            // The panel's only control is the UpdatePanel holding the time pickers.
            @__ctrl1 = this.@__BuildControl__control105();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the main UpdatePanel, built in this order: status control, description row,
        /// weekday row, date row, entries row, assistant placeholder, delete label and button, back
        /// label and button, a full-screen overlay div, then the pop-up panel. Render order follows
        /// add order, so the overlay comes before the pop-up in the HTML.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"clearNoSpace\"></div>\r\n\r\n"));
            
            #line 129 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
 
            
            #line default
            #line hidden
            mobile_usercontrols_timeswitchstatus_ascx @__ctrl1;
            // The status control comes first, directly after a clearing div.
            @__ctrl1 = this.@__BuildControlTimeStatus();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"clearsmallSpace\"></div>\r\n\r\n\r\n\r\n"));
            
            #line 169 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
 
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigRowDescription();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"clearsmallSpace\"></div>\r\n\r\n\r\n"));
            
            #line 147 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
 
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControlConfigRowWeekdays();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<div class=\"clearsmallSpace\"></div>\r\n\r\n\r\n\r\n"));
            
            #line 169 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
 
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            @__ctrl4 = this.@__BuildControlConfigRowDate();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n<div class=\"clearsmallSpace\"></div>\r\n\r\n\r\n\r\n"));
            
            #line 235 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
 
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
            @__ctrl5 = this.@__BuildControlConfigRowEntries();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<div class=\"clearsmallSpace\"></div>\r\n    \r\n    \r\n    \r\n    \r\n    "));
            
            #line 373 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
     
            
            #line default
            #line hidden
            System.Web.UI.WebControls.PlaceHolder @__ctrl6;
            @__ctrl6 = this.@__BuildControlAssistantPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl6);
            // After the assistant placeholder, the literal opens the block that holds the delete
            // label and button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n  \r\n    \r\n    <div class=\"clearMediumSpace\"></div>\r\n\r\n\r\n\r\n<div class=\"inline-center\">\r\n    <div class=\"mt-5 mb-5\">\r\n    </div>\r\n    <div class=\"mb-5\">\r\n        <div class=\"col-xs-12 text-center pt-3 mb-3\">\r\n            "));
            
            #line 382 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                 
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control103();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        <div class=\"inline-center\">\r\n            "));
            
            #line 385 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl8;
            @__ctrl8 = this.@__BuildControlButtonDelete();
            @__parser.AddParsedSubObject(@__ctrl8);
            // Closes the delete block and opens the block for the bottom back button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n\r\n    </div>\r\n\r\n</div>\r\n    \r\n    \r\n\r\n<div class=\"inline-center pt-3 pb-3\">\r\n\r\n    <div class=\"mb-5\">\r\n        <div class=\"col-xs-12 text-center pt-3 mb-3\">\r\n            "));
            
            #line 376 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
                 
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control104();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n        <div class=\"inline-center\">\r\n            "));
            
            #line 379 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl10;
            @__ctrl10 = this.@__BuildControlButtonBackBot();
            @__parser.AddParsedSubObject(@__ctrl10);
            // Adds the overlay: a fixed div covering the whole viewport with a translucent
            // background and z-index 40000, starting with class "initial-hidden". The close
            // button's script hides it through its "faded" class.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n</div>\r\n\r\n\r\n<div class=\"initial-hidden faded\" style=\"left: 0; right: 0; top: 0; bottom: 0; position: fixed; background-color: rgba(10, 10, 10, 0.3); z-index: 40000;\"></div>" +
                    "\r\n\r\n\r\n"));
            
            #line 295 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
             
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Panel @__ctrl11;
            // The pop-up panel is added last, after the overlay.
            @__ctrl11 = this.@__BuildControlPopUpTime();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Builds the main UpdatePanel, stored in UpdatePanel; everything from the status control
        /// to the pop-up lives in its template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider webObjectActivator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((webObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(webObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The template is built when the panel instantiates it, so the rows and their members
            // are assigned then, not during __BuildControlTree.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.ID = "UpdatePanel";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the "ContentPlaceHolder" content: opening markup, the top back button, the main
        /// UpdatePanel, and a long markup slice from the string resource that follows the panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"container\">\r\n\r\n<div class=\"align-left pt-3 pb-3\">\r\n    "));
            
            #line 123 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
 
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl1;
            // The top back button sits outside the main UpdatePanel, so partial updates of that
            // panel do not re-render it.
            @__ctrl1 = this.@__BuildControlButtonBackTop();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</div>\r\n\r\n"));
            
            #line 124 "~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx"
 
            
            #line default
            #line hidden
            System.Web.UI.UpdatePanel @__ctrl2;
            @__ctrl2 = this.@__BuildControlUpdatePanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Third slice of the string resource: 9107 characters starting at offset 526, which is
            // 262 plus 264, directly after the two slices used in the date template; it ends at
            // offset 9633.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(526, 9107, true));
        }

        /// <summary>
        /// Builds the page-level tree: sets the master page, calls InitializeCulture, registers the
        /// two content templates and adds one whitespace literal. The templates are only stored
        /// here; their builders run when the master page instantiates them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.mobile_assistants_timeswitch_timeswitchconfig_aspx @__ctrl) {
            // The master page must be set here, before the page's controls are created; changing
            // MasterPageFile later in the page's life throws.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            // InitializeCulture runs before any content template is instantiated, so every
            // resource lookup inside the templates happens after it.
            this.InitializeCulture();
            // The key "head" must match a ContentPlaceHolder ID in the master page; a content
            // template whose key matches no placeholder makes the page fail when the master page
            // is applied.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            // "ContentPlaceHolder" is the placeholder ID the body goes into; the same matching
            // rule applies as for "head".
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // With a master page, only the two content templates are placed into the master's
            // placeholders; this whitespace literal is the one direct child added here.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Prepares each instance: base initialisation, string resource pointer, control tree, file
        /// dependencies, then input validation. The resource pointer must be set before any
        /// template calls CreateResourceBasedLiteralControl, and the tree is built in this method,
        /// before request processing starts.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Passes the shared resource with offset 0, so the offsets used by the three resource
            // slices count from its start.
            this.SetStringResourcePointer(global::ASP.mobile_assistants_timeswitch_timeswitchconfig_aspx.@__stringResource, 0);
            // Builds the tree on this same instance; the parameter lets the builder set page
            // properties such as MasterPageFile.
            this.@__BuildControlTree(this);
            // Adds the dependency list built once in the constructor to this instance.
            this.AddWrappedFileDependencies(global::ASP.mobile_assistants_timeswitch_timeswitchconfig_aspx.@__fileDependencies);
            // Turns on request validation, so the form, query string and cookie collections are
            // checked for potentially dangerous content when they are next read; a request that
            // fails the check raises an HttpRequestValidationException at that point.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed constant; no value is computed at run time.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -107635754;
        }
        
        /// <summary>
        /// Passes the request straight to the base Page implementation, which runs the page life
        /// cycle for this instance.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}

#pragma warning restore 1591
