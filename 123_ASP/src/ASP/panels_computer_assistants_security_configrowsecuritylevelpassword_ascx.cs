/// <summary>
/// Renders one security level as a configuration row whose body holds a 40×40 image and a password
/// control, and labels all three from SecurityLevel. The ASP subclass builds the tree in
/// FrameworkInitialize: a config row whose Content template, when instantiated, creates the image
/// and the password control and stores them in ImageSecLevel and PasswordSecLevel. Page_Load then
/// calls Initialize, which reads SecurityLevel to set the row's title and subtitle, the password
/// control's title, the image URL and the password control's storage location. The host must set
/// SecurityLevel before Page_Load, or every value is built for level 0.
/// </summary>
public class Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword : System.Web.UI.UserControl {
    
    protected System.Web.UI.WebControls.Image ImageSecLevel;
    
    protected ASP.usercontrols_config_passwordcontrol_ascx PasswordSecLevel;
    
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSecLevel;
    
    /// <summary>
    /// Backing store for SecurityLevel; an int field, so it stays 0 until the host assigns a level.
    /// </summary>
    private int mSecurityLevel;
    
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
    
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, System.EventArgs e) {
        this.Initialize();
    }
    
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void Initialize() {
        // The row title and the password title on the line after next both end with the same
        // SecurityHelper description of the level, so the two captions always agree.
        this.ConfigRowSecLevel.Title = (Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8942) + SecurityHelper.GetSecurityLevelDescription(this.SecurityLevel));
        // The subtitle appends the raw number, so level 3 ends in "3".
        this.ConfigRowSecLevel.Subtitle = (Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(8980) + this.SecurityLevel);
        this.PasswordSecLevel.Title = (Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9044) + SecurityHelper.GetSecurityLevelDescription(this.SecurityLevel));
        // The level number sits between two texts from UcFubnnxXH, so each level picks its own
        // image; level 2 gives first text + "2" + second text.
        this.ImageSecLevel.ImageUrl = (Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9082) + this.SecurityLevel + Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9176));
        // Path.Combine joins HouseBasePath, three fixed segments and the level number as the last
        // segment, so each level gets its own location; level 2 ends in a segment named "2".
        this.PasswordSecLevel.HouseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9188), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9204), Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9224), this.SecurityLevel.ToString()));
    }
    
    public int SecurityLevel {
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get {
            return this.mSecurityLevel;
        }
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        set {
            this.mSecurityLevel = value;
        }
    }
    
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword() {
        // Calls GqY31fixgnS2jHWVfb.aaESvYnDPfj4SwUAcY.gRCQ7xkznsCjQ before any other work of the
        // instance.
        GqY31fixgnS2jHWVfb.aaESvYnDPfj4SwUAcY.gRCQ7xkznsCjQ();
    }
}

namespace ASP {

    
    /// <summary>
    /// Builds this control's child tree from its markup; the base class holds the behaviour.
    /// </summary>
    public class panels_computer_assistants_security_configrowsecuritylevelpassword_ascx : global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword {
        
        /// <summary>
        /// Static, so it is set once per application domain and shared by every instance.
        /// </summary>
        private static bool @__initialized;
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_security_configrowsecuritylevelpassword_ascx() {
            GqY31fixgnS2jHWVfb.aaESvYnDPfj4SwUAcY.gRCQ7xkznsCjQ();
            // Gives relative URLs inside this control a base path to resolve against.
            this.AppRelativeVirtualPath = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9248);
            if ((global::ASP.panels_computer_assistants_security_configrowsecuritylevelpassword_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_security_configrowsecuritylevelpassword_ascx.@__initialized = true;
            }
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image @__BuildControl__control5() {
            System.Web.UI.WebControls.Image @__ctrl;
            // Stored in ImageSecLevel before anything else, so Initialize can find it once the
            // template has run.
            @__ctrl = new System.Web.UI.WebControls.Image();
            this.ImageSecLevel = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Applies the page's stylesheet skin first, so the ID and the fixed 40-pixel size set
            // next take precedence over skin values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9398);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(40, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(40, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_passwordcontrol_ascx @__BuildControl__control6() {
            ASP.usercontrols_config_passwordcontrol_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_config_passwordcontrol_ascx();
            this.PasswordSecLevel = @__ctrl;
            // Lets the nested password control build its own child tree against this page before
            // its ID is set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9428);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9464)));
            System.Web.UI.WebControls.Image @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control5();
            parser.AddParsedSubObject(@__ctrl5);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9548)));
            ASP.usercontrols_config_passwordcontrol_ascx @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control6();
            parser.AddParsedSubObject(@__ctrl6);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9588)));
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControl__control3() {
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowSecLevel = @__ctrl;
            // Content is assigned before InitializeAsUserControl, so the template is in place when
            // the row builds itself.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9596);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control1(panels_computer_assistants_security_configrowsecuritylevelpassword_ascx @__ctrl) {
            // Adds the config row and then a trailing literal as this control's only children.
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control3();
            System.Web.UI.IParserAccessor parser;
            parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            parser.AddParsedSubObject(@__ctrl2);
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl(Xn8tka54yXposmQVnP.DlsTsVHJcAhkSReuZB.UcFubnnxXH(9634)));
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base runs first, then the tree is built; this happens before Page_Load, so the
            // row field exists when Initialize runs.
            base.FrameworkInitialize();
            this.@__BuildControl__control1(this);
        }
    }
}
