/*
 * Lists the subfolders of a fixed directory under the house base path as HTML table rows. Each row
 * shows the folder name, a text value read from the entry, a status element whose attributes and
 * text depend on a boolean read from the entry, and an edit button. Page_Load checks a right,
 * removes the new button when a second right is missing, redirects when a certain query value is
 * present, and otherwise builds the rows into PlaceHolderTableContent. Each edit button carries
 * its entry name in its ID, and ButtonEditClicked recovers the name from an ID to build a
 * redirect. The nested page class builds the static control tree, wires both buttons to their
 * handlers, and fills its shared resources once behind a static flag.
 */
#pragma warning disable 1591

using App.Protection;

public class Panels_Computer_Media_Config_MediaMixers : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    
    /// <summary>
    /// Set by the nested page class while it builds the control tree; AddMixerRow appends one table
    /// row per entry folder to it.
    /// </summary>
    protected System.Web.UI.WebControls.PlaceHolder PlaceHolderTableContent;
    
    /// <summary>
    /// Page_Load removes this button from its parent when the caller lacks a right, so it is not
    /// rendered for that caller.
    /// </summary>
    protected ASP.usercontrols_button_ascx ButtonNew;
    
    protected ASP.usercontrols_button_ascx ButtonRefresh;
    
    protected System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected ASP.global_asax ApplicationInstance {
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    /// <summary>
    /// Hides base.Master with a typed view; the cast throws InvalidCastException if the page runs
    /// under a master of another type.
    /// </summary>
    public new ASP.masterpages_config_master Master {
        get {
            return ((ASP.masterpages_config_master)(base.Master));
        }
    }
    
    protected void Page_Init(object sender, System.EventArgs e) {
    }
    
    protected void Page_Load(object sender, System.EventArgs e) {
        // Called before the redirect and before any rows are built, so whatever it does for a
        // missing right happens first.
        SecurityHelper.CheckRight(RuntimeGuard.DecryptString(27574), (string)null);
        if (!SecurityHelper.HasRight(RuntimeGuard.DecryptString(27608), (string)null)) {
            // Runs in Load, after the control tree is built, so the button already exists in its
            // parent's Controls and can be removed.
            this.ButtonNew.Parent.Controls.Remove(this.ButtonNew);
        }
        // Response.Redirect(string) ends the response, so when this query value is non-empty
        // LoadMixers is never reached.
        if (!string.IsNullOrEmpty(this.Request.QueryString[RuntimeGuard.DecryptString(27640)])) {
            this.Response.Redirect(RuntimeGuard.DecryptString(27662) + this.Request.QueryString[RuntimeGuard.DecryptString(27730)] + RuntimeGuard.DecryptString(27752));
        }
        // Runs on every request, postbacks included. The rows and their edit buttons are therefore
        // recreated before postback events are raised, which lets a clicked edit button deliver
        // its Click.
        this.LoadMixers();
    }
    
    /// <summary>
    /// The directory is created when missing so GetDirectories does not throw
    /// DirectoryNotFoundException; an empty directory yields a table with no rows.
    /// </summary>
    private void LoadMixers() {
        string basePath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(27806), RuntimeGuard.DecryptString(27822));
        if (!System.IO.Directory.Exists(basePath)) {
            System.IO.Directory.CreateDirectory(basePath);
        }
        // Rows follow the order in which the file system returns the subfolders; no sorting is
        // done.
        foreach (string directory in System.IO.Directory.GetDirectories(basePath)) {
            this.AddMixerRow(directory);
        }
    }
    
    /// <summary>
    /// Builds one row of four cells in this order: entry name, a text value read with string.Empty
    /// as its second argument, a status element, and the edit button.
    /// </summary>
    private void AddMixerRow(string directory) {
        InterfacesAndClasses.HouseBaseAccess entry = new InterfacesAndClasses.HouseBaseAccess(directory);
        System.Web.UI.HtmlControls.HtmlTableRow row = new System.Web.UI.HtmlControls.HtmlTableRow();
        System.Web.UI.HtmlControls.HtmlTableCell cell = new System.Web.UI.HtmlControls.HtmlTableCell();
        cell.InnerHtml = entry.EntryName;
        row.Cells.Add(cell);
        cell = new System.Web.UI.HtmlControls.HtmlTableCell();
        cell.InnerHtml = entry.ReadText(RuntimeGuard.DecryptString(27848), string.Empty);
        row.Cells.Add(cell);
        cell = new System.Web.UI.HtmlControls.HtmlTableCell();
        // This boolean picks the status element's attribute suffix and its inner text below.
        bool isActive = entry.ReadBooleanText(RuntimeGuard.DecryptString(27874), RuntimeGuard.DecryptString(27894));
        System.Web.UI.HtmlControls.HtmlGenericControl status = new System.Web.UI.HtmlControls.HtmlGenericControl(RuntimeGuard.DecryptString(27908));
        status.Attributes[RuntimeGuard.DecryptString(27918)] = RuntimeGuard.DecryptString(27932);
        // The value is built by appending one of two fixed strings to an attribute value read from
        // the same element, so it depends on what the line above has already set.
        status.Attributes[RuntimeGuard.DecryptString(27982)] = status.Attributes[RuntimeGuard.DecryptString(27996)] + (isActive ? RuntimeGuard.DecryptString(28010) : RuntimeGuard.DecryptString(28020));
        status.InnerHtml = isActive ? RuntimeGuard.DecryptString(28034) : RuntimeGuard.DecryptString(28060);
        cell.Controls.Add(status);
        row.Cells.Add(cell);
        cell = new System.Web.UI.HtmlControls.HtmlTableCell();
        cell.Controls.Add(this.CreateEditButton(entry));
        row.Cells.Add(cell);
        // Appending to the placeholder puts the row between the literal markup around it in the
        // div built by __BuildControl__control1.
        this.PlaceHolderTableContent.Controls.Add(row);
    }
    
    /// <summary>
    /// The button is loaded through LoadControl so its own markup is initialized. Its ID is a fixed
    /// prefix plus the entry name, and the name is unique because folder names are unique within
    /// one directory. Unique IDs let postback event routing find the clicked button.
    /// </summary>
    private UserControls_Button CreateEditButton(InterfacesAndClasses.HouseBaseAccess entry) {
        UserControls_Button button = (UserControls_Button)this.LoadControl(RuntimeGuard.DecryptString(28074));
        button.ID = RuntimeGuard.DecryptString(28130) + entry.EntryName;
        button.Width = 50;
        button.Height = 25;
        button.Text = RuntimeGuard.DecryptString(28142);
        button.TextSize = RuntimeGuard.DecryptString(28154);
        button.Color = RuntimeGuard.DecryptString(28162);
        // The handler has to be attached again each time the button is recreated; otherwise a
        // click arriving on postback would not reach ButtonEditClicked.
        button.Click += new System.EventHandler(this.ButtonEditClicked);
        button.Tooltip = RuntimeGuard.DecryptString(28178);
        return button;
    }
    
    protected void ButtonEditClicked(object sender, System.EventArgs e) {
        // Reads the ID of the sender's parent and drops as many leading characters as a fixed
        // string has. For example, with a 4-character prefix, an ID of 10 characters yields its
        // last 6. Substring throws if the ID is shorter than that prefix.
        string name = ((System.Web.UI.Control)sender).Parent.ID.Substring(RuntimeGuard.DecryptString(28214).Length);
        // Both the entry name and the current raw URL are URL-encoded, so characters such as & or
        // ? in them stay inside their query values.
        this.Response.Redirect(RuntimeGuard.DecryptString(28226) + Visi2Helper.UrlEncode(name) + RuntimeGuard.DecryptString(28294) + Visi2Helper.UrlEncode(this.Request.RawUrl));
    }
    
    protected void ButtonNewClicked(object sender, System.EventArgs e) {
        // The right is checked again when the click is handled, separately from the HasRight check
        // that decides whether the button is rendered.
        SecurityHelper.CheckRight(RuntimeGuard.DecryptString(28316), (string)null);
        string script = RuntimeGuard.DecryptString(28348);
        // The script is registered through ScriptManager with an empty key and true for adding
        // script tags, so it runs on the client after this postback's response renders.
        System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.GetType(), string.Empty, script, true);
    }
    
    /// <summary>
    /// Nothing is done here; the postback itself reruns Page_Load, which rebuilds the list from the
    /// file system.
    /// </summary>
    protected void ButtonRefreshClicked(object sender, System.EventArgs e) {
    }
}

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_media_config_mediamixers_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class panels_computer_media_config_mediamixers_aspx : global::Panels_Computer_Media_Config_MediaMixers, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static, so it is shared by every instance of the page. It becomes true after the first
        /// constructor has filled stringResources and __fileDependencies120.
        /// </summary>
        private static bool @__initialized;
        
        private static object stringResources;
        
        private static object @__fileDependencies120;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_media_config_mediamixers_aspx() {
            this.AppRelativeVirtualPath = RuntimeGuard.DecryptString(28518);
            // Only the first instance reads the string resources and wraps the twelve dependency
            // paths; later instances reuse the static values.
            if (!@__initialized) {
                stringResources = this.ReadStringResource();
                string[] dependencies = new string[12];
                dependencies[0] = RuntimeGuard.DecryptString(28616);
                dependencies[1] = RuntimeGuard.DecryptString(28678);
                dependencies[2] = RuntimeGuard.DecryptString(28740);
                dependencies[3] = RuntimeGuard.DecryptString(28838);
                dependencies[4] = RuntimeGuard.DecryptString(28894);
                dependencies[5] = RuntimeGuard.DecryptString(28950);
                dependencies[6] = RuntimeGuard.DecryptString(29008);
                dependencies[7] = RuntimeGuard.DecryptString(29104);
                dependencies[8] = RuntimeGuard.DecryptString(29194);
                dependencies[9] = RuntimeGuard.DecryptString(29258);
                dependencies[10] = RuntimeGuard.DecryptString(29362);
                dependencies[11] = RuntimeGuard.DecryptString(29454);
                @__fileDependencies120 = this.GetWrappedFileDependencies(dependencies);
                // Set last, so an instance that skips the block always finds both statics filled.
                @__initialized = true;
            }
        }
        
        /// <summary>
        /// FrameworkInitialize method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must come before __BuildControlTree, because CreateResourceBasedLiteralControl(0,
            // 494, true) reads 494 characters from offset 0 of these resources.
            this.SetStringResourcePointer(stringResources, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(@__fileDependencies120);
            // Turns on request validation for values read from the request after this point.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// GetTypeHashCode method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 308799461;
        }
        
        /// <summary>
        /// ProcessRequest method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
        
        /// <summary>
        /// Build Control Tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_media_config_mediamixers_aspx @__ctrl) {
            // The master page file is set before the content template is added, because that
            // template is placed into the master's placeholder named by the first argument below.
            this.MasterPageFile = RuntimeGuard.DecryptString(30318);
            this.InitializeCulture();
            // The template builder defers __BuildControl__control5 until the master instantiates
            // the content, so the content controls are built inside the master's placeholder.
            this.AddContentTemplate(RuntimeGuard.DecryptString(30374), new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5)));
            @__ctrl.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(30414)));
        }
        
        /// <summary>
        /// Build Control Control2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(RuntimeGuard.DecryptString(29552));
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(RuntimeGuard.DecryptString(29562), RuntimeGuard.DecryptString(29576));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(29590)));
            return @__ctrl;
        }
        
        /// <summary>
        /// Build Control PlaceHolderTableContent.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderTableContent() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            // The field is assigned so code in the base class can add rows to this placeholder.
            this.PlaceHolderTableContent = @__ctrl;
            @__ctrl.ID = "PlaceHolderTableContent";
            return @__ctrl;
        }
        
        /// <summary>
        /// Build Control ButtonNew.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControl__control3() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            // The field is assigned before the properties are set, so Page_Load can later find and
            // remove this same instance.
            this.ButtonNew = @__ctrl;
            // Ties the user control to the page before any of its properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonNew";
            global::UserControls_Button @__ctrl1 = @__ctrl;
            @__ctrl1.Width = 150;
            global::UserControls_Button @__ctrl2 = @__ctrl;
            @__ctrl2.Height = 40;
            global::UserControls_Button @__ctrl3 = @__ctrl;
            @__ctrl3.Text = RuntimeGuard.DecryptString(29704);
            global::UserControls_Button @__ctrl4 = @__ctrl;
            @__ctrl4.Color = RuntimeGuard.DecryptString(29738);
            global::UserControls_Button @__ctrl5 = @__ctrl;
            @__ctrl5.TextColor = RuntimeGuard.DecryptString(29754);
            global::UserControls_Button @__ctrl6 = @__ctrl;
            @__ctrl6.TextSize = "12";
            global::UserControls_Button @__ctrl7 = @__ctrl;
            // The click is routed to ButtonNewClicked, which checks a right again before it
            // registers its script.
            @__ctrl7.Click += new System.EventHandler(this.ButtonNewClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Build Control ButtonRefresh.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControl__control4() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonRefresh = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRefresh";
            global::UserControls_Button @__ctrl8 = @__ctrl;
            @__ctrl8.Width = 70;
            global::UserControls_Button @__ctrl9 = @__ctrl;
            @__ctrl9.Height = 40;
            global::UserControls_Button @__ctrl10 = @__ctrl;
            @__ctrl10.Text = "Refresh";
            global::UserControls_Button @__ctrl11 = @__ctrl;
            @__ctrl11.Color = RuntimeGuard.DecryptString(29826);
            global::UserControls_Button @__ctrl12 = @__ctrl;
            @__ctrl12.TextColor = RuntimeGuard.DecryptString(29842);
            global::UserControls_Button @__ctrl13 = @__ctrl;
            @__ctrl13.TextSize = "12";
            global::UserControls_Button @__ctrl14 = @__ctrl;
            // Wired to an empty handler; clicking only causes a postback, and the postback reloads
            // the list.
            @__ctrl14.Click += new System.EventHandler(this.ButtonRefreshClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Build Control Control1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control1() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // The div's children are added in this order: the resource literal, the row
            // placeholder, literal text, ButtonNew, literal text, ButtonRefresh, and literal text.
            // So the rows render between the resource text and the buttons.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", RuntimeGuard.DecryptString(29890));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 494, true));
             System.Web.UI.WebControls.PlaceHolder @__tmp_control = this.@__BuildControlPlaceHolderTableContent(); 
            @__parser.AddParsedSubObject(@__tmp_control);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(29908)));
             global::ASP.usercontrols_button_ascx @__tmp_control1 = this.@__BuildControl__control3(); 
            @__parser.AddParsedSubObject(@__tmp_control1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(30088)));
             global::ASP.usercontrols_button_ascx @__tmp_control2 = this.@__BuildControl__control4(); 
            @__parser.AddParsedSubObject(@__tmp_control2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(30136)));
            return @__ctrl;
        }
        
        /// <summary>
        /// Build Control Control5.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            // Fills the master's content container with literal text, the element from
            // __BuildControl__control2, more literal text, the div from __BuildControl__control1,
            // and closing literal text, in that order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(30274)));
             System.Web.UI.HtmlControls.HtmlGenericControl @__tmp_control = this.@__BuildControl__control2(); 
            @__parser.AddParsedSubObject(@__tmp_control);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(30294)));
             System.Web.UI.HtmlControls.HtmlGenericControl @__tmp_control1 = this.@__BuildControl__control1(); 
            @__parser.AddParsedSubObject(@__tmp_control1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(RuntimeGuard.DecryptString(30310)));
        }
    }
}

#pragma warning restore 1591
