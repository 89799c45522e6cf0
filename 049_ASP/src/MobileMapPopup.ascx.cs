/// <summary>
/// Shows the popup body for one house node. On Load it picks a device-specific user control by the
/// node's HouseBaseType, gives that control a new typed wrapper built from the node's
/// HouseBasePath, and adds it to PlaceHolder. The caller must assign HbNode before the Load phase,
/// because UpdateData reads it with no null check. The subclass in the ASP namespace builds the
/// fixed markup at FrameworkInitialize: a Conditional UpdatePanel whose template holds the
/// PlaceHolder, a close label and a hidden ButtonClose. View state is off, so the chosen child
/// control is rebuilt on every request.
/// </summary>
public class Mobile_UserControls_MobileMapPopup : System.Web.UI.UserControl {
    
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolder;
    
    protected global::System.Web.UI.WebControls.Button ButtonClose;
    
    /// <summary>
    /// Node being shown. It stays null until HbNode is set and is read only by UpdateData.
    /// </summary>
    private HouseBaseData.HBNode _hbNode;
    
    /// <summary>
    /// Hides the inherited Profile with a typed view of Context.Profile. The cast throws if the
    /// profile is of another type.
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// Typed access to the running application object. An InvalidCastException follows if it is not
    /// ASP.global_asax.
    /// </summary>
    protected ASP.global_asax ApplicationInstance {
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    /// <summary>
    /// Load is where the popup content is chosen, so the parent has to set HbNode earlier, for
    /// example right after its own LoadControl call.
    /// </summary>
    protected void Page_Load(object sender, global::System.EventArgs e) {
        this.UpdateData();
    }
    
    public HouseBaseData.HBNode HbNode {
        get {
            return this._hbNode;
        }
        set {
            this._hbNode = value;
        }
    }
    
    /// <summary>
    /// Compares HouseBaseType against each case in turn, and the first match wins. Every branch
    /// loads one .ascx, wraps the same HouseBasePath in a matching type and adds the control to
    /// PlaceHolder. For example, ColorDimmer loads MobileMapPopupColorDimmer.ascx with an HBDimmer.
    /// All four dimmer kinds share HBDimmer, and only the loaded control differs.
    /// </summary>
    private void UpdateData()
    {
        if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.Dimmer)
        {
            Mobile_UserControls_MobileMapPopupDimmer controlsToPopulate = (Mobile_UserControls_MobileMapPopupDimmer)this.LoadControl("~/mobile/UserControls/MobileMapPopupDimmer.ascx");
            // HbNode is set before Controls.Add. A control added to a tree that is already in Load
            // runs its Init and Load at once, so it must see its node by then.
            controlsToPopulate.HbNode = new HouseBaseData.Actors.HBDimmer(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.ColorDimmer)
        {
            Mobile_UserControls_MobileMapPopupColorDimmer controlsToPopulate = (Mobile_UserControls_MobileMapPopupColorDimmer)this.LoadControl("~/mobile/UserControls/MobileMapPopupColorDimmer.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Actors.HBDimmer(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.TunableWhiteDimmer)
        {
            Mobile_UserControls_MobileMapPopupTunableWhiteDimmer controlsToPopulate = (Mobile_UserControls_MobileMapPopupTunableWhiteDimmer)this.LoadControl("~/mobile/UserControls/MobileMapPopupTunableWhiteDimmer.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Actors.HBDimmer(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.CctDimmer)
        {
            Mobile_UserControls_MobileMapPopupCctDimmer controlsToPopulate = (Mobile_UserControls_MobileMapPopupCctDimmer)this.LoadControl("~/mobile/UserControls/MobileMapPopupCctDimmer.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Actors.HBDimmer(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.Shutter)
        {
            Mobile_UserControls_MobileMapPopupShutter controlsToPopulate = (Mobile_UserControls_MobileMapPopupShutter)this.LoadControl("~/mobile/UserControls/MobileMapPopupShutter.ascx");
            // Shutter, MediaTube and Director use wrappers from Actors. Camera, Meteo and Item,
            // further down, use wrappers from Sensors.
            controlsToPopulate.HbNode = new HouseBaseData.Actors.HBShutter(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.MediaTube)
        {
            Mobile_UserControls_MobileMapPopupMedia controlsToPopulate = (Mobile_UserControls_MobileMapPopupMedia)this.LoadControl("~/mobile/UserControls/MobileMapPopupMedia.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Actors.HBMediaTube(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.Camera)
        {
            Mobile_UserControls_MobileMapPopupCamera controlsToPopulate = (Mobile_UserControls_MobileMapPopupCamera)this.LoadControl("~/mobile/UserControls/MobileMapPopupCamera.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Sensors.HBCamera(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.Director)
        {
            Mobile_UserControls_MobileMapPopupDirector controlsToPopulate = (Mobile_UserControls_MobileMapPopupDirector)this.LoadControl("~/mobile/UserControls/MobileMapPopupDirector.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Actors.HBDirector(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.Meteo)
        {
            Mobile_UserControls_MobileMapPopupMeteo controlsToPopulate = (Mobile_UserControls_MobileMapPopupMeteo)this.LoadControl("~/mobile/UserControls/MobileMapPopupMeteo.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Sensors.HBMeteo(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else if (this._hbNode.HouseBaseType == HouseBaseData.Enum.HouseBaseType.Item)
        {
            Mobile_UserControls_MobileMapPopupItem controlsToPopulate = (Mobile_UserControls_MobileMapPopupItem)this.LoadControl("~/mobile/UserControls/MobileMapPopupItem.ascx");
            controlsToPopulate.HbNode = new HouseBaseData.Sensors.HBItem(this._hbNode.HouseBasePath);
            this.PlaceHolder.Controls.Add(controlsToPopulate);
        }
        else
        {
            this.PlaceHolder.Controls.Add(new System.Web.UI.HtmlControls.HtmlGenericControl { InnerHtml = "<div>TODO " + this._hbNode.HouseBaseType + "</div>" });
        }
    }
    
    protected void ButtonClose_OnClick(object sender, System.EventArgs e)
    {
    }
}
namespace ASP {
    
    
    /// <summary>
    /// Concrete control type for MobileMapPopup.ascx. It builds the markup tree and inherits the
    /// dispatch logic from the class above.
    /// </summary>
    public class mobile_usercontrols_mobilemappopup_ascx : Mobile_UserControls_MobileMapPopup {
        
        private static bool @__initialized;

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public mobile_usercontrols_mobilemappopup_ascx() {
            // Tells the control its own virtual path, so relative URLs inside it resolve against
            // the ascx folder.
            this.AppRelativeVirtualPath = "~/mobile/UserControls/MobileMapPopup.ascx";
            if ((global::ASP.mobile_usercontrols_mobilemappopup_ascx.@__initialized == false)) {
                global::ASP.mobile_usercontrols_mobilemappopup_ascx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            // Asks WebObjectActivatorStandIn.WebObjectActivator for an instance first, and falls
            // back to a plain constructor when no provider is set.
            System.IServiceProvider @serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(@serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            // Storing the control in the field lets UpdateData add children to it.
            this.PlaceHolder = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlButtonClose() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            System.IServiceProvider @serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(@serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.ButtonClose = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The style sheet skin is applied before the properties below, so the ID, CssClass and
            // style set here win over the theme.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonClose";
            @__ctrl.CssClass = "ButtonClose";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            // A click posts back to ButtonClose_OnClick.
            @__ctrl.Click += new global::System.EventHandler(this.ButtonClose_OnClick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal order gives the final markup: opening div, the PlaceHolder, the close
            // label, the hidden button, then the closing div.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"ib_mobile_ButtonConfiguration\">\r\n        \r" +
                        "\n        "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.@__BuildControlPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        \r\n        <div class=\"configControl close onebuttononly\"><i" +
                        " class=\"icon tmi-cancel\"></i><span class=\"icon_left popupclose\">Clos" +
                        "e</span></div>\r\n\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl2 = this.@__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControl__control2() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider @serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(@serviceProvider.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            System.Web.UI.ITemplate @__template;
            // The template wraps __BuildControl__control3, so PlaceHolder and ButtonClose exist
            // only once the UpdatePanel instantiates its content.
            @__template = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.ContentTemplate = ((System.Web.UI.ITemplate)(@__template));
            // In Conditional mode the panel refreshes only for postbacks from its own content,
            // which count as triggers by default, or for an explicit Update call. A ButtonClose
            // postback therefore refreshes this panel.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.mobile_usercontrols_mobilemappopup_ascx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // View state is off for this control and its children. Nothing from the dynamically
            // loaded child carries over between requests, and UpdateData rebuilds it each time.
            @__ctrl.EnableViewState = false;
            global::System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base setup runs first. The tree is then built before Init, so PlaceHolder is in
            // place when Page_Load runs.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
