namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.HtmlControls;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.WebControls.DataVisualization.Charting;


    /// <summary>
    /// Page class for the camera view. It builds the control tree on top of the code-behind class
    /// and serves the request as its own IHttpHandler.
    /// </summary>
    public class panels_computer_assistants_videocamera_viewvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ViewVideoCamera, System.Web.IHttpHandler {
        #pragma warning disable 219
        /// <summary>
        /// This dependency list is shared by every instance. It is filled once, by the first
        /// constructor that runs, and then handed to each page in FrameworkInitialize.
        /// </summary>
        private static object @__stringResource;
        private static bool @__initialized;
        #pragma warning restore 219

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        public panels_computer_assistants_videocamera_viewvideocamera_aspx() {
            this.AppRelativeVirtualPath = @"~/Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx"
            #pragma warning disable 162
            ;
            // Only the first construction builds the list. Later instances reuse the stored
            // object, so edits to the array only take effect for a fresh type.
            if ((@__initialized == false)) {
                string[] @__content = new string[] {
                    @"Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx" ,
                    @"HouseBase/5/Actions.Config.German.xml" ,
                    @"HouseBase/4/Actions.Config.xml" ,
                    @"HouseBase/3/Actions.Config.xml" ,
                    @"HouseBase/1/DE_geolocation_text.txt" ,
                    @"panels/computer/assistants/videocamera/viewvideocamera.aspx.cs" ,
                    @"Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx" ,
                    @"HouseBase/5/Actions.Config.German.xml" ,
                    @"HouseBase/4/Actions.Config.xml" ,
                    @"HouseBase/3/Actions.Config.xml" ,
                    @"HouseBase/1/DE_geolocation_text.txt"};
                // The page is tied to these files, so a change to one of them invalidates the
                // built page.
                @__stringResource = GetWrappedFileDependencies(@__content);
                @__initialized = true;
            } 
            #pragma warning restore 162
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_camerapicture_ascx @__BuildControlCameraPicture() {
            global::ASP.usercontrols_camerapicture_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_camerapicture_ascx();
            // The field must be assigned before Page_Init runs, because Page_Init sets Cam, Width
            // and Height through it.
            this.CameraPicture = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((System.Web.UI.Control)(@__ctrl)).ID = "CameraPicture";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonCfg() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonCfg = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((System.Web.UI.Control)(@__ctrl)).ID = "ButtonCfg";
            @__ctrl.Symbol = "rectangle";
            @__ctrl.Color = "black";
            @__ctrl.Tooltip = "Konfiguration der Datei im Originalformat.";
            // The click handler is wired here, so the button raises ButtonCfg_OnClick without any
            // markup-side wiring.
            @__ctrl.Click += new System.EventHandler(this.ButtonCfg_OnClick);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonWindow() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonWindow = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((System.Web.UI.Control)(@__ctrl)).ID = "ButtonWindow";
            @__ctrl.Width = 120;
            @__ctrl.Height = 50;
            @__ctrl.TextSize = "20";
            @__ctrl.Color = "gray";
            @__ctrl.Text = "Fenster";
            // Despite the caption, this handler opens the snapshot popup.
            @__ctrl.Click += new System.EventHandler(this.ButtonWindow_OnClick);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControltagConfigRowControl(System.Web.UI.Control @__ctrl) {
            // Order of AddParsedSubObject calls is render order: configuration button first, then
            // the window button.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::ASP.usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.@__BuildControlButtonCfg();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::ASP.usercontrols_button_ascx __ctrl2;
            __ctrl2 = this.@__BuildControlButtonWindow();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            // The row content is a template, so its buttons are built only when the row control
            // instantiates it, not here.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(@__BuildControltagConfigRowControl));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // No ID is set, so this row gets an automatic ID and no field refers to it.
            @__ctrl.Title = "Neue Aufnahme";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControltagTabCam(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_camerapicture_ascx __ctrl1;
            __ctrl1 = this.@__BuildControlCameraPicture();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl2;
            __ctrl2 = this.@__BuildControlConfigRow();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabCam() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            // The tab body is also a template, so CameraPicture and the buttons exist only once
            // the tab instantiates it. Page_Init relies on that having happened.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(@__BuildControltagTabCam));
            this.ConfigTabCam = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((System.Web.UI.Control)(@__ctrl)).ID = "ConfigTabCam";
            // The tab key selects which configuration tab this content belongs to.
            @__ctrl.Tab = "panel_cam_recording";
            // The page only shows the camera and saves nothing, so the tab's own save button is
            // hidden.
            @__ctrl.HideSaveButton = true;
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControlBodyContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::ASP.usercontrols_config_configtabcontrol_ascx __ctrl1;
            __ctrl1 = this.@__BuildControlConfigTabCam();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControlTree(panels_computer_assistants_videocamera_viewvideocamera_aspx @__ctrl) {
            
            #line 1 "Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx"
            // The master page must be set while the tree is built, before Page.PreInit has passed,
            // or ASP.NET rejects the change.
            this.MasterPageFile = "~/MasterPages/Config.master";

            #line default
            #line hidden
            
            #line 1 "Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx"
            this.InitializeCulture();

            #line default
            #line hidden
            
            #line 8 "Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx"
            // Body content goes into the master page's BodyContent placeholder. The placeholder
            // name must match the one in Config.master.
            this.AddContentTemplate("BodyContent", new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControlBodyContent));

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        protected override void FrameworkInitialize() {
            // Steps run in this order: the control tree first, so the fields exist, then the file
            // dependencies, then request validation.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(@__stringResource);
            // Request input is checked against dangerous markup before any handler reads the query
            // string.
            this.Request.ValidateInput();
        }


        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        public override int GetTypeHashCode() {
            // This value feeds view-state validation. If it changed between the rendering and the
            // postback of a page, that page's posted view state would be rejected.
            return -686882894;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        public override void ProcessRequest(HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
