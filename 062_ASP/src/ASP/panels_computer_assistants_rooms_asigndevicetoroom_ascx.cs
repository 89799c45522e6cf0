/*
 * Builds the markup for a row that pairs one node with a room picker. The row is bordered and
 * holds a RoomAssign user control on the left and three labels on the right, followed by a
 * clearing div. FrameworkInitialize runs the base initialization and then __BuildControlTree,
 * which creates each child through its own builder and adds it between literal HTML fragments in
 * page order. Each builder stores the new control in the inherited protected field of the same
 * name, so the code-behind's Page_Load can fill in label text and room settings after the tree
 * exists. Child instances come from WebObjectActivatorStandIn.WebObjectActivator when it is set,
 * and from a plain constructor otherwise.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_rooms_asigndevicetoroom_ascx class.
    /// </summary>
    public class panels_computer_assistants_rooms_asigndevicetoroom_ascx : global::Panels_Computer_Assistants_Rooms_AsignDeviceToRoom {
        
        /// <summary>
        /// Static, so it is shared by every instance in the process; here the first constructor
        /// call only sets it to true, and the constructor is its only reader in this class.
        /// </summary>
        private static bool __initialized;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_rooms_asigndevicetoroom_ascx() {
            // Records, as an application-relative path, which .ascx file this class renders.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Rooms/AsignDeviceToRoom.ascx";
            if ((global::ASP.panels_computer_assistants_rooms_asigndevicetoroom_ascx.__initialized == false)) {
                global::ASP.panels_computer_assistants_rooms_asigndevicetoroom_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// RoomAssign control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_roomassign_ascx __BuildControlRoomAssign() {
            global::ASP.usercontrols_roomassign_ascx @__ctrl;
            // When a service provider is registered, the control is requested from it and cast.
            // The result is used without a null check, so the provider must return an instance of
            // this exact type.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_roomassign_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_roomassign_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_roomassign_ascx();
            }
            // Assigned to the field before initialization so the code-behind's RoomAssign field
            // and RoomControl property refer to this same instance.
            this.RoomAssign = @__ctrl;
            // Lets the nested user control set itself up against the hosting page before the
            // property values below are assigned to it.
            @__ctrl.InitializeAsUserControl(this.Page);
            // AutoSave and DisallowAddNew are fixed here. LimitToMap and Node are left for
            // Page_Load in the code-behind, which runs after this tree is built.
            @__ctrl.AutoSave = false;
            @__ctrl.ID = "RoomAssign";
            @__ctrl.DisallowAddNew = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// IdentifierType control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlIdentifierType() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.IdentifierType = @__ctrl;
            // The skin is applied first, so the ID and CssClass assigned afterwards take
            // precedence over any values the skin sets.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "IdentifierType";
            @__ctrl.CssClass = "font-12 mr-1";
            return @__ctrl;
        }
        
        /// <summary>
        /// IdentifierDisplayName control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlIdentifierDisplayName() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.IdentifierDisplayName = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "IdentifierDisplayName";
            @__ctrl.CssClass = "font-16 mr-1";
            return @__ctrl;
        }
        
        /// <summary>
        /// IdentifierLong control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlIdentifierLong() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.IdentifierLong = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "IdentifierLong";
            @__ctrl.CssClass = "font-13";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlTree method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.panels_computer_assistants_rooms_asigndevicetoroom_ascx __ctrl) {
            // The order of AddParsedSubObject calls is the render order: RoomAssign sits in the
            // first floated div and the three labels in the second. The labels are separated only
            // by whitespace literals, so they render side by side on one line under the outer
            // div's white-space: nowrap.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"w-100 b-bot-1-grayWeak mt-2 pb-2\" style=\"white-space: nowrap\">\r\n  " +
"  \r\n    <div class=\"align-left mr-0\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlRoomAssign());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"align-left\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlIdentifierType());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlIdentifierDisplayName());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlIdentifierLong());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    \r\n    <div class=\"clearNoSpace\"></div>\r\n</div>"));
        }
        
        /// <summary>
        /// FrameworkInitialize method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Base initialization runs first, and the tree must exist before Page_Load, which
            // writes to the label fields these builders assign.
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
