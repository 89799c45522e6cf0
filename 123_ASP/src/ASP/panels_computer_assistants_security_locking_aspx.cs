/// <summary>
/// Lock screen page: the user types a code on a keypad, and if it matches the stored password the
/// page writes an entry to a storage location and redirects the browser. Page_Load chooses the
/// redirect target, starting from a default and replacing it with a Base64 query-string value only
/// when IsLocalUrl accepts that value as an http or https URL on the request's own host. The
/// keypad's OkClick event is wired to KeyPadOkClicked; on a mismatch the handler puts error text
/// into div_error, which sits next to the keypad inside the UpdatePanel. The ASP subclass builds
/// the head (title, two stylesheet links and script markup with resolved URLs) and a body holding a
/// div, then a form containing the ScriptManager and the UpdatePanel.
/// </summary>
public class Panels_Computer_Assistants_Security_Locking : System.Web.UI.Page, System.Web.SessionState.IRequiresSessionState {
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    
    protected System.Web.UI.ScriptManager MainScriptManager;
    
    protected System.Web.UI.HtmlControls.HtmlGenericControl div_error;
    
    protected ASP.usercontrols_simplekeypad_ascx Keypad;
    
    protected System.Web.UI.UpdatePanel UpdatePanel;
    
    protected System.Web.UI.HtmlControls.HtmlForm MainForm;
    
    protected System.Web.UI.HtmlControls.HtmlGenericControl PageDiv;
    
    protected System.Web.UI.HtmlControls.HtmlGenericControl PageBody;
    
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
    /// Target of the redirect after a correct code; set anew in each Page_Load, and KeyPadOkClicked
    /// reads it.
    /// </summary>
    private string RedirectPage;
    
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, System.EventArgs e) {
        // The default is assigned first, so a missing, empty or rejected query value leaves this
        // page as the target.
        this.RedirectPage = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5842);
        if ((string.IsNullOrEmpty(this.Request.QueryString[Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5860)]) != true)) {
            // The value is only decoded here; it becomes the target only if IsLocalUrl accepts the
            // decoded text.
            string requestedPage = Visi2Helper.Base64Decode(this.Request.QueryString[Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5878)]);
            // A relative path decodes, resolves against the current URL and passes; an absolute
            // URL naming another host fails the host check and the default stays.
            if (this.IsLocalUrl(requestedPage)) {
                this.RedirectPage = requestedPage;
            }
        }
        // PageBody and PageDiv already exist here because FrameworkInitialize built the tree
        // before Page_Load.
        Visi2Helper visi2Helper = new Visi2Helper(this.Request);
        visi2Helper.InitBackgroundIfStandalone(this.Request, this.Page, this.Server, this.PageBody, this.PageDiv, true, Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5896), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5912));
    }
    
    /// <summary>
    /// Accepts a URL only if it is non-empty, has no control characters, resolves against the
    /// current request URL, uses http or https, and names the same host.
    /// </summary>
    private bool IsLocalUrl(string url) {
        if (string.IsNullOrEmpty(url)) {
            return false;
        }
        // Any control character, such as a carriage return, line feed or tab, rejects the value
        // before it is parsed.
        foreach (char c in url) {
            if (char.IsControl(c)) {
                return false;
            }
        }
        System.Uri target;
        // Uri.TryCreate resolves a relative value against the request URL, so it inherits this
        // host; an absolute value keeps its own host; anything that cannot be parsed returns
        // false.
        if (!System.Uri.TryCreate(this.Request.Url, url, out target)) {
            return false;
        }
        // Rejects every other scheme, for example javascript, file or ftp.
        if (target.Scheme != System.Uri.UriSchemeHttp && target.Scheme != System.Uri.UriSchemeHttps) {
            return false;
        }
        // Only the host is compared, ignoring case; the port and the path are not part of the
        // check.
        return string.Equals(target.Host, this.Request.Url.Host, System.StringComparison.OrdinalIgnoreCase);
    }
    
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void KeyPadOkClicked(object sender, System.EventArgs e) {
        InterfacesAndClasses.HouseBaseAccess houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5920), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5936), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5956)));
        if ((SecurityHelper.ComparePasswords(houseBaseAccess, this.Keypad.KeyPadText) == true)) {
            // The write comes before the redirect because Response.Redirect(string) ends the
            // response, so nothing after it in this method runs.
            houseBaseAccess.WriteText(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5976), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(5992));
            this.Response.Redirect(this.RedirectPage);
        }
        else {
            // On a mismatch no redirect happens; div_error lies inside the UpdatePanel, so a
            // partial postback from the keypad refreshes the message.
            this.div_error.InnerText = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6006);
        }
    }
    
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public Panels_Computer_Assistants_Security_Locking() {
        // Calls GqY31fixgnS2jHWVfb.aaESvYnDPfj4SwUAcY.gRCQ7xkznsCjQ before any other work of the
        // instance.
        GqY31fixgnS2jHWVfb.aaESvYnDPfj4SwUAcY.gRCQ7xkznsCjQ();
    }
}

namespace ASP {

    
    /// <summary>
    /// Builds the page's control tree from its markup and serves it as an HTTP handler; the base
    /// class holds the behaviour.
    /// </summary>
    public class panels_computer_assistants_security_locking_aspx : global::Panels_Computer_Assistants_Security_Locking, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static guard, so the dependency list below is built once per application domain.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Wrapped list of files this page depends on; built once and attached to each instance in
        /// FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_security_locking_aspx() {
            GqY31fixgnS2jHWVfb.aaESvYnDPfj4SwUAcY.gRCQ7xkznsCjQ();
            // Gives relative URLs on this page a base path to resolve against.
            this.AppRelativeVirtualPath = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6046);
            if ((global::ASP.panels_computer_assistants_security_locking_aspx.@__initialized == false)) {
                string[] dependencies;
                // Six dependency paths in total; the array size must match the number of entries
                // filled below.
                dependencies = new string[6];
                dependencies[0] = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6150);
                dependencies[1] = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6254);
                dependencies[2] = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6364);
                dependencies[3] = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6420);
                dependencies[4] = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6482);
                dependencies[5] = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6550);
                // Wrapped once here and reused by every later instance through
                // AddWrappedFileDependencies.
                global::ASP.panels_computer_assistants_security_locking_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_security_locking_aspx.@__initialized = true;
            }
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6624)));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control5() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            // Kept in AltaVioStyleSheet and given an ID, unlike the second link, so code can reach
            // it.
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6642);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6680), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6690));
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6714), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6726));
            @__ctrl.Href = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6746);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control6() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6794), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6804));
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6828), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6840));
            @__ctrl.Href = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6860);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            // Head element whose children are added as title, first link, second link; the render
            // method below depends on this order.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6938));
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control3();
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control5();
            parser.AddParsedSubObject(@__ctrl5);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control6();
            parser.AddParsedSubObject(@__ctrl6);
            // Replaces the head's default rendering with __Render__control2, so added children
            // appear only where that method renders them.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control2));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__Render__control2(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            parameterContainer.Controls[0].RenderControl(@__w);
            parameterContainer.Controls[1].RenderControl(@__w);
            parameterContainer.Controls[2].RenderControl(@__w);
            @__w.Write(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(6950));
            @__w.Write(this.Page.ResolveUrl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7084)));
            @__w.Write(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7128));
            @__w.Write(this.Page.ResolveUrl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7264)));
            @__w.Write(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7314));
            @__w.Write(this.Page.ResolveUrl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7426)));
            @__w.Write(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7510));
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptManager @__BuildControl__control7() {
            System.Web.UI.ScriptManager @__ctrl;
            @__ctrl = new System.Web.UI.ScriptManager();
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7542);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control8() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // Stored in div_error, the only place KeyPadOkClicked writes its message; it gets its
            // ID and one attribute.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7580));
            this.div_error = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7590);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7612), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7626));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_simplekeypad_ascx @__BuildControl__control9() {
            ASP.usercontrols_simplekeypad_ascx @__ctrl;
            // Kept in Keypad, so KeyPadOkClicked can read KeyPadText.
            @__ctrl = new ASP.usercontrols_simplekeypad_ascx();
            this.Keypad = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7736);
            // This subscription is the only link from the keypad's OK button to KeyPadOkClicked.
            @__ctrl.OkClick += new System.EventHandler(this.KeyPadOkClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(7752)));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control8();
            parser.AddParsedSubObject(@__ctrl8);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8196)));
            ASP.usercontrols_simplekeypad_ascx @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control9();
            parser.AddParsedSubObject(@__ctrl9);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8326)));
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel @__BuildControl__control10() {
            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            this.UpdatePanel = @__ctrl;
            // The panel instantiates this template itself, so div_error and Keypad are assigned
            // only when it does.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8390);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControl__control11() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            // Form holding the ScriptManager and the UpdatePanel between literals, so keypad
            // postbacks go through this form.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            this.MainForm = @__ctrl;
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8416);
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8436)));
            System.Web.UI.ScriptManager @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control7();
            parser.AddParsedSubObject(@__ctrl7);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8444)));
            System.Web.UI.UpdatePanel @__ctrl10;
            @__ctrl10 = this.@__BuildControl__control10();
            parser.AddParsedSubObject(@__ctrl10);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8452)));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control12() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // PageDiv wraps the form and is passed to InitBackgroundIfStandalone in Page_Load.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8460));
            this.PageDiv = @__ctrl;
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8470);
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8488)));
            System.Web.UI.HtmlControls.HtmlForm @__ctrl11;
            @__ctrl11 = this.@__BuildControl__control11();
            parser.AddParsedSubObject(@__ctrl11);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8500)));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control13() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // PageBody wraps PageDiv, giving the nesting body, div, form.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8512));
            this.PageBody = @__ctrl;
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8524);
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8544)));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl12;
            @__ctrl12 = this.@__BuildControl__control12();
            parser.AddParsedSubObject(@__ctrl12);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8552)));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control1(panels_computer_assistants_security_locking_aspx @__ctrl) {
            // Culture is set up before any child control is created.
            this.InitializeCulture();
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Page children in order: literal, head, literal, body, literal.
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8560)));
            System.Web.UI.HtmlControls.HtmlHead @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control2();
            parser.AddParsedSubObject(@__ctrl2);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8912)));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl13;
            @__ctrl13 = this.@__BuildControl__control13();
            parser.AddParsedSubObject(@__ctrl13);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8920)));
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Builds the tree, attaches the shared file dependencies, then turns on request
            // validation, which checks input collections such as the query string when they are
            // read later.
            base.FrameworkInitialize();
            this.@__BuildControl__control1(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_security_locking_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -1944535115;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
