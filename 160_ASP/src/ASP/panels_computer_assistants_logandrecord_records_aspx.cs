/*
 * Builds the control tree of the Records page at ~/Panels/Computer/Assistants/LogAndRecord inside
 * the Bootstrap master page, and serves that page as an HTTP handler. While __initialized is
 * false, the constructor reads the string resource and the dependency list into static fields, and
 * FrameworkInitialize then hands both to each instance before and after building the tree.
 * __BuildControlTree fills the master's "head" region with a render delegate that writes a
 * stylesheet link and a script tag. It fills the "ContentPlaceHolder" region with a heading label
 * and an UpdatePanel, whose template creates hidden fields, hidden postback buttons, a day
 * calendar, a Today button, a configuration panel, instance panels, a scrolling table and a
 * pop-up. Most __BuildControlX methods create one control, store it in the inherited field of the
 * same name, set its properties, wire any events to inherited handlers and return it, and the
 * caller adds it to its parent in markup order.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    #line 1 "/COntrolScreenExtend/Panels/Computer/Assistants/LogAndRecord/Records.aspx"
    // The class derives from the Records page class, which supplies the fields assigned below
    // (SelectedInstance, buttontxt, SelectDayCalendar and the rest) and every event handler wired
    // here. Implementing IHttpHandler lets ASP.NET hand requests for Records.aspx straight to an
    // instance of this type.
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    
    #line default
    #line hidden
    public class panels_computer_assistants_logandrecord_records_aspx : Panels_Computer_Assistants_LogAndRecord_Records, System.Web.IHttpHandler {
        
        /// <summary>
        /// Flips to true at the end of the guarded block in the constructor. While it is false,
        /// each new instance reads the string resource and rebuilds the dependency list. Once it is
        /// true, all later instances skip that work and reuse the static values.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the page's string resource block from ReadStringResource. FrameworkInitialize
        /// passes it to SetStringResourcePointer, and each CreateResourceBasedLiteralControl call
        /// takes its text from it by offset and length.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Holds the wrapped form of the ten dependency paths. It is shared by every instance and
        /// attached to each one in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_logandrecord_records_aspx() {
            string[] dependencies;
            // Sits outside the guard because it is an instance property. Every new page object
            // needs its own value, not only the first one created.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/LogAndRecord/Records.aspx";
            if ((ASP.panels_computer_assistants_logandrecord_records_aspx.@__initialized == false)) {
                // Read here rather than per request; the resulting object is reused by every later
                // instance through FrameworkInitialize.
                ASP.panels_computer_assistants_logandrecord_records_aspx.@__stringResource = this.ReadStringResource();
                // Holds ten entries, indices 0 to 9: the markup and code file of the master page,
                // the Button control, the CameraPicture control, the PopUpRecord control and this
                // page. Adding a path means growing this size to match the highest index plus one.
                dependencies = new string[10];
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[1] = "~/UserControls/Button.ascx.cs";
                dependencies[2] = "~/Panels/Computer/Assistants/LogAndRecord/Records.aspx.cs";
                dependencies[3] = "~/UserControls/Button.ascx";
                dependencies[4] = "~/MasterPages/Bootstrap.master";
                dependencies[5] = "~/UserControls/CameraPicture.ascx.cs";
                dependencies[6] = "~/Panels/Computer/Assistants/LogAndRecord/Records.aspx";
                dependencies[7] = "~/Panels/Computer/Assistants/LogAndRecord/PopUpRecord.ascx";
                dependencies[8] = "~/Panels/Computer/Assistants/LogAndRecord/PopUpRecord.ascx.cs";
                dependencies[9] = "~/UserControls/CameraPicture.ascx";
                // Converts the plain path array into the wrapped form that
                // AddWrappedFileDependencies accepts in FrameworkInitialize.
                ASP.panels_computer_assistants_logandrecord_records_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set only after both static fields are assigned, so a reader in the same thread
                // that sees true also finds the resource and dependencies in place.
                ASP.panels_computer_assistants_logandrecord_records_aspx.@__initialized = true;
            }
        }
        
        #line 1 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Builds the master's "head" region. Instead of adding child controls it installs a render
        /// delegate, so at render time the container's output is exactly what __RenderContent1
        /// writes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            
            #line default
            #line hidden
            // From here on the container renders by calling __RenderContent1 with its writer
            // rather than by rendering a child collection.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        #line 1 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Writes the head content as raw text in three pieces. The stylesheet URL goes through
        /// ResolveUrl, while the script tag's src is written as a fixed path relative to the page
        /// URL.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            
            #line 5 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            
            #line default
            #line hidden
            
            #line 6 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // ResolveUrl turns the leading "~/" into the application's root path. For an
            // application at "/app", for example, the href becomes "/app/css/..." with the query
            // string kept as written.
            @__w.Write(this.ResolveUrl("~/css/altavio-recordings.css?rev16382"));
            
            #line default
            #line hidden
            
            #line 6 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The browser resolves this src from the page's folder, LogAndRecord. The four "../"
            // steps climb through Assistants, Computer and Panels to the application root, so the
            // path only reaches scripts/jquery while the page stays at this depth.
            @__w.Write("\"/>\r\n    <script src=\"./../../../../scripts/jquery/jquery-2.1.4.min.js\"></script>\r" +
                    "\n");
            
            #line default
            #line hidden
        }
        
        #line 1 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Builds the heading label. It is not stored in any field, so code elsewhere cannot reach
        /// it through a member and only __BuildControlContent2 holds it, to add it to the tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            
            #line 18 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Applied before the properties below so that Text and the class attribute, set
            // afterwards, override whatever the stylesheet skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 18 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Looks up CONFIG_RECORDINGS in the global "Resource" resources under the current
            // culture. Convert.ToString turns a null lookup result into an empty string instead of
            // throwing.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_RECORDINGS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 18 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            
            #line default
            #line hidden
            // The caller, __BuildControlContent2, places the label between the opening literal and
            // the gradient line.
            return @__ctrl;
        }
        
        #line 21 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the SelectedInstance hidden field. The inherited field is assigned right after
        /// construction, so the code-behind and the control tree share this one object.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlSelectedInstance() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            // Stores the new control in the inherited field; from here on the code-behind sees the
            // same object that goes into the tree.
            this.SelectedInstance = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 21 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The posted value is matched back to this control through the name derived from its
            // ID. Renaming the ID stops earlier values from round-tripping into SelectedInstance.
            @__ctrl.ID = "SelectedInstance";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 22 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the SelectedInstanceDaysContent hidden field in the same way, stored in the
        /// inherited field of that name before its ID is set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlSelectedInstanceDaysContent() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.SelectedInstanceDaysContent = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 22 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "SelectedInstanceDaysContent";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 23 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the SelectedDate hidden field. The caller wraps nothing around it; it sits
        /// directly in the UpdatePanel template next to the other two selection fields.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlSelectedDate() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.SelectedDate = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 23 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "SelectedDate";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 27 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the ClickedFile hidden field. __BuildControl__control4 wraps it in a div with
        /// class HiddenFieldClickedFile.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlClickedFile() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.ClickedFile = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 27 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "ClickedFile";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 30 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the buttontxt postback button. The style attribute hides it while leaving it in
        /// the page layout and markup, so the element still exists for any script that clicks it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button @__BuildControlbuttontxt() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            this.buttontxt = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 30 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 30 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "buttontxt";
            
            #line default
            #line hidden
            
            #line 30 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The CSS class is set after the skin, so it replaces any CssClass the skin provides.
            @__ctrl.CssClass = "buttonTxt";
            
            #line default
            #line hidden
            
            #line 30 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "visibility: hidden");
            
            #line default
            #line hidden
            
            #line 30 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // A click posts back and runs the inherited buttontxt_OnClick. Because the button sits
            // inside the UpdatePanel template, the panel's default settings treat the postback as
            // a partial update of that panel.
            @__ctrl.Click += new System.EventHandler(this.buttontxt_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 31 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the buttonImage postback button, also rendered with visibility hidden, with its
        /// click routed to buttonImage_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button @__BuildControlbuttonImage() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            this.buttonImage = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 31 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 31 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "buttonImage";
            
            #line default
            #line hidden
            
            #line 31 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.CssClass = "buttonImage";
            
            #line default
            #line hidden
            
            #line 31 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "visibility: hidden");
            
            #line default
            #line hidden
            
            #line 31 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.Click += new System.EventHandler(this.buttonImage_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 32 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the buttonVideo postback button, the third of the hidden buttons, with its click
        /// routed to buttonVideo_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button @__BuildControlbuttonVideo() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            this.buttonVideo = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 32 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 32 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "buttonVideo";
            
            #line default
            #line hidden
            
            #line 32 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.CssClass = "buttonVideo";
            
            #line default
            #line hidden
            
            #line 32 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "visibility: hidden");
            
            #line default
            #line hidden
            
            #line 32 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.Click += new System.EventHandler(this.buttonVideo_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 35 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the topIsVisible hidden field, which __BuildControl__control4 wraps in a div
        /// with class hiddenTopVisible.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControltopIsVisible() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.topIsVisible = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 35 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "topIsVisible";
            
            #line default
            #line hidden
            
            #line 35 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Static mode renders the element id as exactly "topIsVisible", with no
            // naming-container prefix, so client code can find it by that fixed id.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            
            #line default
            #line hidden
            
            #line 35 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // View state is switched on explicitly for this field, independent of whatever default
            // the containers set.
            @__ctrl.EnableViewState = true;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the day calendar, sized to 300 by 200 pixels with the calendarMain class. All
        /// three of its events go to inherited handlers.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Calendar @__BuildControlSelectDayCalendar() {
            System.Web.UI.WebControls.Calendar @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Calendar();
            this.SelectDayCalendar = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "SelectDayCalendar";
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Day mode lets the user pick only a single day and renders no week or month selector
            // links.
            @__ctrl.SelectionMode = System.Web.UI.WebControls.CalendarSelectionMode.Day;
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.CssClass = "calendarMain";
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Raised on postback when the user picks a day; the handler reads the new date from
            // the calendar.
            @__ctrl.SelectionChanged += new System.EventHandler(this.SelectDayCalendar_OnSelectionChanged);
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Raised when the user moves to another month through the calendar's navigation links,
            // before any day is selected.
            @__ctrl.VisibleMonthChanged += new System.Web.UI.WebControls.MonthChangedEventHandler(this.SelectDayCalendar_OnVisibleMonthChanged);
            
            #line default
            #line hidden
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Raised once for each day cell as the grid renders, including the trailing and
            // leading days of the neighbouring months. With the usual six-week grid that is 42
            // calls per render.
            @__ctrl.DayRender += new System.Web.UI.WebControls.DayRenderEventHandler(this.SelectDayCalendar_OnDayRender);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the Today button as an instance of the Button user control. That is why it calls
        /// InitializeAsUserControl with the page instead of setting TemplateControl.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlbuttonNow() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.buttonNow = @__ctrl;
            // Sets the control up as a user control of this page before its properties are
            // assigned.
            @__ctrl.InitializeAsUserControl(Page);
            
            #line default
            #line hidden
            
            #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "buttonNow";
            
            #line default
            #line hidden
            
            #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Width and Height are plain numbers here because they are properties of the user
            // control type, not Unit values as on the built-in web controls.
            @__ctrl.Width = 150;
            
            #line default
            #line hidden
            
            #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.Height = 35;
            
            #line default
            #line hidden
            
            #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.Color = "444444";
            
            #line default
            #line hidden
            
            #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Caption from the global resource key BUTTON_TODAY, converted with the current
            // culture; a null result becomes an empty string.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_TODAY"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The user control's Click event is routed to the inherited buttonNow_OnClick.
            @__ctrl.Click += new System.EventHandler(this.buttonNow_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 92 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the configuration button. It is rendered with display none, so it takes up no
        /// space, and the visible div written by __RenderConfigRecordContainer clicks it in its
        /// place.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button @__BuildControlnewEditButtonClick() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            this.newEditButtonClick = @__ctrl;
            
            #line default
            #line hidden
            
            #line 92 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 92 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "newEditButtonClick";
            
            #line default
            #line hidden
            
            #line 92 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            
            #line default
            #line hidden
            
            #line 92 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The click goes to ConfigButton_OnClick, a handler whose name does not follow the
            // control's ID, so searching for newEditButtonClick alone won't find it.
            @__ctrl.Click += new System.EventHandler(this.ConfigButton_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Builds the configuration panel. Its only child is the hidden configuration button, and
        /// its inner content is written by a render delegate rather than by the child list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlConfigRecordContainer() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            this.ConfigRecordContainer = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "ConfigRecordContainer";
            
            #line default
            #line hidden
            
            #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.CssClass = "configConainer";
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Button @__control3;
            
            #line 102 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The button is built before being added, so it becomes the panel's first and only
            // child, the one __RenderConfigRecordContainer reads as Controls[0].
            @__control3 = this.@__BuildControlnewEditButtonClick();
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__control3);
            
            #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The panel renders as a div, and this text from
            // CONFIG_LOGANDRECORD_CONFIGURE_LOG_INSTANCES becomes that div's title attribute.
            @__ctrl.ToolTip = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_LOGANDRECORD_CONFIGURE_LOG_INSTANCES"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The panel still writes its own div with class and title. The delegate replaces only
            // the rendering of its children, so the button appears only because the delegate
            // renders it.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderConfigRecordContainer));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Writes the panel's inner content: the hidden button, followed by a visible div whose
        /// onclick script clicks that button in the browser.
        /// </summary>
        private void @__RenderConfigRecordContainer(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n                                ");
            
            #line 103 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Controls[0] is the newEditButtonClick button only because it is the sole child added
            // in __BuildControlConfigRecordContainer. Adding any child before it would make this
            // line render a different control.
            parameterContainer.Controls[0].RenderControl(@__w);
            
            #line default
            #line hidden
            
            #line 106 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__w.Write("\r\n                                <div class=\"NewEditButton recordingConfigButton\" " +
                    "onclick=\"document.getElementById(\'");
            
            #line default
            #line hidden
            
            #line 106 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Uses ClientID rather than the literal "newEditButtonClick". The button keeps the
            // default ClientIDMode, so its rendered id carries the prefixes of its naming
            // containers, and only ClientID matches it.
            @__w.Write(this.newEditButtonClick.ClientID);
            
            #line default
            #line hidden
            
            #line 106 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Closes the quoted id, the getElementById call, the onclick attribute and the div
            // opened two writes earlier.
            @__w.Write("\').click()\"></div>\r\n                            ");
            
            #line default
            #line hidden
        }
        
        #line 111 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the left instance panel. It gets no TemplateControl assignment, unlike most
        /// panels here, and no CSS class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlLeftInstancePanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            this.LeftInstancePanel = @__ctrl;
            
            #line default
            #line hidden
            
            #line 111 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 111 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "LeftInstancePanel";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 119 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// A PlaceHolder renders no tag of its own. Whatever is added to it at run time appears
        /// directly between the left and right panels.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlInstancePlaceholder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            this.InstancePlaceholder = @__ctrl;
            
            #line default
            #line hidden
            
            #line 119 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "InstancePlaceholder";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 137 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the right instance panel, the last of the three children of the instance
        /// chooser.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlRightInstancePanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            this.RightInstancePanel = @__ctrl;
            
            #line default
            #line hidden
            
            #line 137 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 137 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "RightInstancePanel";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 109 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Builds the instance chooser with class InstancesDiv. It holds the left panel, the
        /// placeholder and the right panel, in that order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlInctanceChooserPanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            this.InctanceChooserPanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 109 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 109 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "InctanceChooserPanel";
            
            #line default
            #line hidden
            
            #line 109 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.CssClass = "InstancesDiv";
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Panel @__control11;
            
            #line 117 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The three children are built first and only added afterwards. The order of the
            // AddParsedSubObject calls below, not the build order, decides the render order.
            @__control11 = this.@__BuildControlLeftInstancePanel();
            
            #line default
            #line hidden
            System.Web.UI.WebControls.PlaceHolder @__control12;
            
            #line 124 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control12 = this.@__BuildControlInstancePlaceholder();
            
            #line default
            #line hidden
            System.Web.UI.WebControls.Panel @__control18;
            
            #line 135 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control18 = this.@__BuildControlRightInstancePanel();
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace literals between the children reproduce the markup's indentation. They
            // affect only the output text, not layout logic.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            @__parser.AddParsedSubObject(@__control11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            @__parser.AddParsedSubObject(@__control12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            @__parser.AddParsedSubObject(@__control18);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        #line 151 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the hidScroll hidden field, which __BuildControl__control4 places inside the div
        /// with class hiddenContainer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlhidScroll() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.hidScroll = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 151 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "hidScroll";
            
            #line default
            #line hidden
            
            #line 151 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.EnableViewState = true;
            
            #line default
            #line hidden
            
            #line 151 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Static mode makes the rendered id exactly "hidScroll", like topIsVisible and
            // tableDiv, so client code can address it by that fixed name.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 158 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the placeholder that __BuildControltableDiv puts inside the table's thead.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlHeaderPlaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            this.HeaderPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            
            #line 158 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "HeaderPlaceHolder";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 170 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the placeholder that __BuildControltableDiv puts inside the table's tbody.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlBodyPlaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            this.BodyPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            
            #line 170 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "BodyPlaceHolder";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 153 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Builds the scrolling div with the static id "tableDiv". Its onscroll attribute calls the
        /// client function fScroll with the div itself as argument.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControltableDiv() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            this.tableDiv = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 153 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 153 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "tableDiv";
            
            #line default
            #line hidden
            
            #line 153 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.CssClass = "tableDiv";
            
            #line default
            #line hidden
            
            #line 153 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            
            #line default
            #line hidden
            
            #line 153 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onscroll", "fScroll(this);");
            
            #line default
            #line hidden
            
            #line 156 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            System.Web.UI.WebControls.PlaceHolder @__control20;
            
            #line 158 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Both placeholders are built before any literal is added, then interleaved with the
            // table markup below.
            @__control20 = this.@__BuildControlHeaderPlaceHolder();
            
            #line default
            #line hidden
            
            #line 164 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            System.Web.UI.WebControls.PlaceHolder @__control21;
            
            #line 170 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control21 = this.@__BuildControlBodyPlaceHolder();
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The table markup is split into literals around the two placeholders.
            // HeaderPlaceHolder lands in thead, the tfoot stays empty, and BodyPlaceHolder lands
            // in tbody, so controls added to them at run time render inside those sections.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    <table class=\"persist-area\" style=\"wid" +
                        "th: 100%\">\r\n                        <thead>\r\n                        "));
            @__parser.AddParsedSubObject(@__control20);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </thead>\r\n\r\n                        <tfoot>\r\n                      " +
                        "  \r\n                        </tfoot>\r\n                        <tbody>\r\n       " +
                        "                 "));
            @__parser.AddParsedSubObject(@__control21);
            // Closes the tbody and table opened by the earlier literals. The tags must stay
            // balanced across the separate literals or the table breaks.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </tbody>\r\n                    </table>\r\n                "));
            return @__ctrl;
        }
        
        #line 176 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the PopUpRecord user control with its pop-up closed. Its PopUpClose event is
        /// routed to the inherited handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private panels_computer_assistants_logandrecord_popuprecord_ascx @__BuildControlPopUpRecord() {
            panels_computer_assistants_logandrecord_popuprecord_ascx @__ctrl;
            @__ctrl = new panels_computer_assistants_logandrecord_popuprecord_ascx();
            this.PopUpRecord = @__ctrl;
            @__ctrl.InitializeAsUserControl(Page);
            
            #line default
            #line hidden
            
            #line 176 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.ID = "PopUpRecord";
            
            #line default
            #line hidden
            
            #line 176 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Starts with the pop-up hidden; the code-behind has to change PopUpVisible to show
            // it.
            @__ctrl.PopUpVisible = false;
            
            #line default
            #line hidden
            
            #line 176 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__ctrl.PopUpClose += new System.EventHandler(this.PopUpRecord_OnPopUpClose);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 22 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Body of the UpdatePanel's content template. It runs each time the panel instantiates its
        /// template and adds every control in markup order, so the inherited fields point at the
        /// controls of the latest run. Locals such as __control11 here are unrelated to same-named
        /// locals in other builders.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            System.Web.UI.WebControls.HiddenField @__control5;
            
            #line 21 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control5 = this.@__BuildControlSelectedInstance();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__control6;
            
            #line 22 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control6 = this.@__BuildControlSelectedInstanceDaysContent();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__control7;
            
            #line 23 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control7 = this.@__BuildControlSelectedDate();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control7);
            // Opens the div with class HiddenFieldClickedFile around ClickedFile; the literal
            // after that field closes it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                <div class=\"HiddenFieldClickedFile\">\r\n                    "));
            System.Web.UI.WebControls.HiddenField @__control8;
            
            #line 27 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control8 = this.@__BuildControlClickedFile();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n                "));
            System.Web.UI.WebControls.Button @__control9;
            
            #line 30 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control9 = this.@__BuildControlbuttontxt();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.Button @__control10;
            
            #line 31 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control10 = this.@__BuildControlbuttonImage();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.Button @__control11;
            
            #line 32 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control11 = this.@__BuildControlbuttonVideo();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control11);
            // Opens the div with class hiddenTopVisible that wraps topIsVisible.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                <div class=\"hiddenTopVisible\">\r\n                    "));
            System.Web.UI.WebControls.HiddenField @__control12;
            
            #line 35 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control12 = this.@__BuildControltopIsVisible();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control12);
            // Adds a literal whose text is 376 characters from offset 0 of the string resource;
            // the flag marks that text as ASCII-only. The next chunk starts at 376 with length 288
            // and ends at 664, where the chunk in __BuildControlContent2 begins, so together they
            // cover offsets 0 to 5792 without gaps.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 376, true));
            System.Web.UI.WebControls.Calendar @__control13;
            
            #line 75 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control13 = this.@__BuildControlSelectDayCalendar();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                            " +
                        "\r\n                            <div class=\"nowContainer\">\r\n                     " +
                        "           "));
            usercontrols_button_ascx @__control14;
            
            #line 83 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control14 = this.@__BuildControlbuttonNow();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control14);
            // Second resource chunk: 288 characters from offset 376, between the Today button and
            // the configuration panel.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(376, 288, true));
            System.Web.UI.WebControls.Panel @__control15;
            
            #line 101 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control15 = this.@__BuildControlConfigRecordContainer();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control15);
            // Closes a div and adds a clearing div so the chooser below starts on its own line.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                " +
                        "        </div>\r\n\r\n                        <div style=\"clear: both\"></div>" +
                        "\r\n\r\n                        "));
            System.Web.UI.WebControls.Panel @__control18;
            
            #line 109 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control18 = this.@__BuildControlInctanceChooserPanel();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control18);
            // Closes two divs and opens the div with class hiddenContainer, which the literal
            // after hidScroll closes.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>" +
                        "\r\n\r\n                </div>\r\n\r\n\r\n                <div class=\"hiddenContainer\"" +
                        ">\r\n                    "));
            System.Web.UI.WebControls.HiddenField @__control19;
            
            #line 151 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control19 = this.@__BuildControlhidScroll();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control19);
            // Writes a hidden div with class TopHidden whose onclick calls the client function
            // toogleTop, spelled as it stands here.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r" +
                        "\n                <div class=\"TopHidden tmi-double-chevron-down\" onclick=\"to" +
                        "ogleTop();\" style=\"text-align: center; cursor: pointer; border-top: 2px soli" +
                        "d #444444; display: none\"></div>\r\n\r\n                "));
            System.Web.UI.WebControls.Panel @__control21;
            
            #line 153 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control21 = this.@__BuildControltableDiv();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control21);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            panels_computer_assistants_logandrecord_popuprecord_ascx @__control22;
            
            #line 176 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The pop-up is added last in the template, after the table div.
            @__control22 = this.@__BuildControlPopUpRecord();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control22);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
        }
        
        #line 20 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Creates the UpdatePanel without an ID or inherited field. Its content is a template
        /// builder, so the child controls are made when the panel instantiates the template, not
        /// when this method runs.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel @__BuildControl__control3() {
            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 20 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // Wraps __BuildControl__control4 as the panel's ContentTemplate; the panel calls it
            // with its own template container.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 11 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
        /// <summary>
        /// Builds the master's "ContentPlaceHolder" region: opening markup, the heading label, a
        /// gradient line, the UpdatePanel, then the final resource chunk.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    <div class=\"container-fluid mainContainer\">\r\n\r\n       " +
                        " <div class=\"clearMediumSpace\"></div>\r\n        \r\n        <div class=\"w-100" +
                        " inline-center\">\r\n            "));
            System.Web.UI.WebControls.Label @__control2;
            
            #line 18 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control2 = this.@__BuildControl__control2();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div class=\"w-100 m-3 gradientLine-long\"></div>\r\n    " +
                        "    </div>\r\n        <div class=\"clearMediumSpace\"></div>\r\n\r\n        "));
            System.Web.UI.UpdatePanel @__control3;
            
            #line 20 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            @__control3 = this.@__BuildControl__control3();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__control3);
            // Third resource chunk: 5128 characters from offset 664, directly after the two chunks
            // used inside the UpdatePanel template.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(664, 5128, true));
        }
        
        #line 1 "/COntrolScreenExtend/Panels/Computer/Assistants/LogAndRecord/Records.aspx"
        /// <summary>
        /// Sets up the page's top level. It names the master page, runs culture setup, then
        /// registers one template builder per master region and adds a whitespace literal.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_logandrecord_records_aspx @__ctrl) {
            
            #line 1 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The master page file has to be known before the master is loaded. Assigning it while
            // the tree is first being built meets that requirement.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            
            #line default
            #line hidden
            
            #line 4 "/COntrolScreenExtend/Panels/Computer/Assistants/LogAndRecord/Records.aspx"
            // Runs before any content is built, so the global resource lookups inside the builders
            // use the culture it sets.
            this.InitializeCulture();
            
            #line default
            #line hidden
            
            #line 1 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // The region name must match a ContentPlaceHolder ID in the master. "head" receives
            // __BuildControlContent1.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            
            #line default
            #line hidden
            
            #line 11 "/COntrolScreenExtend/MasterPages/Bootstrap.master"
            // "ContentPlaceHolder" receives __BuildControlContent2. A name with no matching
            // placeholder in the master makes the page fail when the master is applied.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }
        
        #line 1 "/COntrolScreenExtend/Panels/Computer/Assistants/LogAndRecord/Records.aspx"
        /// <summary>
        /// Runs per instance in a fixed order: base setup, the string resource pointer, the control
        /// tree, the file dependencies, then request validation.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Set before __BuildControlTree so that every resource-based literal created later
            // reads from this instance's copy of the shared resource.
            this.SetStringResourcePointer(ASP.panels_computer_assistants_logandrecord_records_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            // Attaches the dependency list the constructor prepared to this instance.
            this.AddWrappedFileDependencies(ASP.panels_computer_assistants_logandrecord_records_aspx.@__fileDependencies);
            // Marks the request's form, query string and cookie collections for validation. Later
            // reads that find markup-like input raise HttpRequestValidationException.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            // Returns the same constant for every instance and every call; it is tied to the type,
            // not to any page state.
            return -432960904;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Hands the whole request to the base page pipeline unchanged. The override only makes
            // the IHttpHandler entry point public on this type.
            base.ProcessRequest(context);
        }
    }
}
