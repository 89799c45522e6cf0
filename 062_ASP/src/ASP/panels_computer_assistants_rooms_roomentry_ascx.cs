/*
 * Builds one editable room row: a hidden field, a 200-pixel text box, a delete button, and a
 * confirm and reset button pair inside a div marked initial-hidden. The markup after the reset
 * button is not an inline literal but is read from a string resource. The first constructor call
 * loads that resource into a static field, and FrameworkInitialize registers it before building
 * the tree. Each builder except the reset button's stores its control in an inherited field, so
 * the code-behind can set the room name, map attributes and delete confirmation on load. The
 * client-side handlers renameRoomName and resetRoomName each receive the clicked button.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_rooms_roomentry_ascx class.
    /// </summary>
    public class panels_computer_assistants_rooms_roomentry_ascx : global::Panels_Computer_Assistants_Rooms_RoomEntry {
        
        /// <summary>
        /// Guards the resource load below. Because it is static, the load happens once per process
        /// rather than once per instance.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Holds the string resource shared by all instances; FrameworkInitialize hands it to
        /// SetStringResourcePointer before any resource-based literal is created.
        /// </summary>
        private static object @__stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_rooms_roomentry_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Rooms/RoomEntry.ascx";
            if ((global::ASP.panels_computer_assistants_rooms_roomentry_ascx.__initialized == false)) {
                // The resource is read before the flag is set, so later constructors skip the read
                // and reuse the stored value.
                global::ASP.panels_computer_assistants_rooms_roomentry_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_rooms_roomentry_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// HiddenOrig control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenOrig() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            // Uses a provider instance if one is registered, otherwise a new HiddenField; unlike
            // the other children, no skin is applied here.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // In Page_Load, HiddenOrig receives the same unedited room name as the text box.
            this.HiddenOrig = @__ctrl;
            @__ctrl.ID = "HiddenOrig";
            return @__ctrl;
        }
        
        /// <summary>
        /// RoomTextBox control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlRoomTextBox() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.RoomTextBox = @__ctrl;
            // The skin is applied first, so the explicit CssClass and the 200px width assigned
            // afterwards take precedence.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "RoomTextBox";
            @__ctrl.CssClass = "roomTextbox";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// DeleteRoom control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlDeleteRoom() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.DeleteRoom = @__ctrl;
            // ClientClick is declared empty below and replaced in Page_Load with a confirmation
            // call, so the delete handler exists only after the code-behind has run.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "DeleteRoom";
            @__ctrl.ClientClick = "";
            @__ctrl.Height = "35";
            @__ctrl.Width = "35";
            // A red trash icon with no text, 35 by 35, sitting inside a 40px-wide column.
            @__ctrl.Icon = "tmi-trash";
            @__ctrl.Text = "";
            @__ctrl.IconColor = "red";
            return @__ctrl;
        }
        
        /// <summary>
        /// ChangeRoomName control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlChangeRoomName() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ChangeRoomName = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ChangeRoomName";
            // Passes the clicked button to renameRoomName; Page_Load also gives this button a map
            // attribute.
            @__ctrl.ClientClick = "renameRoomName($(this));";
            @__ctrl.Height = "35";
            @__ctrl.Width = "35";
            @__ctrl.Icon = "tmi-ok";
            @__ctrl.Text = "";
            @__ctrl.IconColor = "green";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the button that resets the room name.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlResetRoomName() {
            // No ID is set and no field is assigned, so the framework gives this control an
            // automatic ID and the code-behind holds no reference to it. It acts only through its
            // client click.
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Height = "35";
            @__ctrl.Width = "35";
            @__ctrl.Icon = "tmi-cancel";
            // Unlike the delete and confirm buttons, this one gets no map attribute in Page_Load.
            @__ctrl.ClientClick = "resetRoomName($(this));";
            @__ctrl.Text = "";
            @__ctrl.IconColor = "red";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlTree method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.panels_computer_assistants_rooms_roomentry_ascx __ctrl) {
            // Children are added in render order: hidden field, text box, delete button, then the
            // confirm and reset buttons inside the editControls div.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"w-100 mt-3 mb-3 roomEntryDiv\">\r\n    <div class=\"hiddenOrigDiv" +
"\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlHiddenOrig());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"align-left mr-3 pt-2\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlRoomTextBox());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"deleteRoom\">\r\n        <div class=\"align" +
"-left\" style=\"width: 40px;\">\r\n            "));
            @__parser.AddParsedSubObject(this.__BuildControlDeleteRoom());
            // The editControls div carries initial-hidden, while the deleteRoom div does not.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"editControls initial-" +
"hidden\">\r\n         <div class=\"align-left\" style=\"width: 40px;\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlChangeRoomName());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"align-left\" style=\"width: 40px;\">\r\n      " +
"  "));
            @__parser.AddParsedSubObject(this.__BuildControlResetRoomName());
            // The rest of the row's markup is read from the string resource registered in
            // FrameworkInitialize. It must be added last so that it renders after the reset
            // button.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 266, true));
        }
        
        /// <summary>
        /// FrameworkInitialize method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // This call must come before __BuildControlTree, because the resource-based literal
            // added at the end of the tree reads from this pointer.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_rooms_roomentry_ascx.@__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
