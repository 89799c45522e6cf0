/*
 * Builds a row showing one room name next to a toggle button: a label in a bordered column, a
 * bootstrap button in a narrow column, then a small clearing div. FrameworkInitialize builds the
 * tree and stores the label and button in the inherited RoomLabel and popRoom fields. The
 * code-behind then fills those fields on load with the room name and a name attribute. The
 * button's client click only toggles its icon classes and hands the button to a client-side
 * toggleRoomAutoAdd function.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_rooms_popuproom_ascx class.
    /// </summary>
    public class panels_computer_assistants_rooms_popuproom_ascx : global::Panels_Computer_Assistants_Rooms_PopupRoom {
        
        /// <summary>
        /// Shared by every instance; the constructor only flips it to true on the first call.
        /// </summary>
        private static bool __initialized;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_rooms_popuproom_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Rooms/PopupRoom.ascx";
            if ((global::ASP.panels_computer_assistants_rooms_popuproom_ascx.__initialized == false)) {
                global::ASP.panels_computer_assistants_rooms_popuproom_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// RoomLabel control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlRoomLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // Uses a provider-supplied instance when one is registered, otherwise a new Label; the
            // cast result is used without a null check.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.RoomLabel = @__ctrl;
            // The skin is applied first and the ID second, so the explicit ID wins. Text is not
            // set here; Page_Load assigns it from Name.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "RoomLabel";
            return @__ctrl;
        }
        
        /// <summary>
        /// popRoom control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlpopRoom() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.popRoom = @__ctrl;
            // The button is initialized against the page before its properties are assigned;
            // Page_Load adds the name attribute later.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "popRoom";
            @__ctrl.Height = "30";
            @__ctrl.Width = "35";
            @__ctrl.Icon = "tmi-ok";
            @__ctrl.IconColor = "green";
            // Empty text leaves an icon-only button, 35 wide and 30 high.
            @__ctrl.Text = "";
            // Each click flips the icon. Starting as green tmi-ok, the first click removes tmi-ok
            // and adds tmi-cancel and red, and the second click reverses both. Every click also
            // passes the button to toggleRoomAutoAdd.
            @__ctrl.ClientClick = "$(this).find(\'.iconDiv\').toggleClass(\'tmi-ok\').toggleClass(\'tmi-cancel red\');toggle" +
"RoomAutoAdd($(this));";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlTree method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.panels_computer_assistants_rooms_popuproom_ascx __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The label column uses col-8 and a fixed 30px height. The button column is fixed at
            // 40px wide so the 35px button fits.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"w-100 \">\r\n    <div class=\'col-8 align-left b-bot-1-grayWeak\' style" +
"=\"height: 30px; margin-top: 5px\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlRoomLabel());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\'align-left b-bot-1-grayWeak\' style=\'width: " +
"40px; height: 35px\'>\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlpopRoom());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\'clearsmallSpace\'></div>\r\n</div>"));
        }
        
        /// <summary>
        /// FrameworkInitialize method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The tree is built after base initialization so RoomLabel and popRoom exist when
            // Page_Load runs.
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
