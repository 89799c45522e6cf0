/*
 * Builds the rooms configuration page as a tree of server controls placed into the
 * "ContentPlaceHolder" region of the Bootstrap master page. The constructor fills three static
 * fields once per type: the string resource, the wrapped file dependency list, and a flag that
 * marks both as ready. On each request, FrameworkInitialize points the page at that string
 * resource, then calls __BuildControlTree, which registers __BuildControlContent as the content
 * template. That method adds literal markup and the controls made by the small builder methods, in
 * the order they appear on the page. Several builders also store their control in a base-class
 * field, and two hidden server buttons run server handlers when client script on visible buttons
 * clicks them.
 */
#pragma warning disable 1591

namespace ASP
{
    using System;
    using System.Diagnostics;
    using System.Globalization;
    using System.Web;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Derives from the Panels_Computer_Assistants_Rooms_Rooms base class, which holds the control
    /// fields and click handlers used below, and implements IHttpHandler so the page can serve a
    /// request itself.
    /// </summary>
    public class panels_computer_assistants_rooms_rooms_aspx : global::Panels_Computer_Assistants_Rooms_Rooms, System.Web.IHttpHandler {
        
        /// <summary>
        /// Guards the one-time static setup in the constructor. It is set only after
        /// __stringResource and __fileDependencies are assigned, so a true value means both are
        /// already filled.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the object returned by ReadStringResource. FrameworkInitialize hands it to
        /// SetStringResourcePointer, and each CreateResourceBasedLiteralControl call in
        /// __BuildControlContent then cuts a piece of markup out of it by offset and length.
        /// </summary>
        private static object @__stringResource;

        /// <summary>
        /// The wrapped dependency list, made once in the constructor and attached to every page
        /// instance in FrameworkInitialize through AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;

        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_rooms_rooms_aspx() {
            // Set on every instance, before the static check, so each page object knows its own
            // app-relative path even when the static setup is skipped.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Rooms/Rooms.aspx";
            // Only the first instance of this type reads the resource and builds the dependency
            // list; later instances reuse the static values.
            if ((global::ASP.panels_computer_assistants_rooms_rooms_aspx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_rooms_rooms_aspx.@__stringResource = this.ReadStringResource();
                // The array size must equal the number of assignments that follow: 18 slots for
                // indexes 0 through 17. Adding a dependency means growing the size, or the new
                // index throws IndexOutOfRangeException. The list covers the page, its code file,
                // the master page and every user control the page uses, each with its code file.
                string[] fileDependencies = new string[18];
                fileDependencies[0] = "~/Panels/Computer/Assistants/Rooms/RoomEntry.ascx";
                fileDependencies[1] = "~/UserControls/RoomAssign.ascx.cs";
                fileDependencies[2] = "~/Panels/Computer/Assistants/Rooms/Rooms.aspx";
                fileDependencies[3] = "~/UserControls/BootstrapButton.ascx";
                fileDependencies[4] = "~/Panels/Computer/Assistants/Rooms/AsignDeviceToRoom.ascx.cs";
                fileDependencies[5] = "~/Panels/Computer/Assistants/Rooms/Rooms.aspx.cs";
                fileDependencies[6] = "~/UserControls/RoomAssign.ascx";
                fileDependencies[7] = "~/MasterPages/Bootstrap.master.cs";
                fileDependencies[8] = "~/Panels/Computer/Assistants/Rooms/MapEntry.ascx.cs";
                fileDependencies[9] = "~/Panels/Computer/Assistants/Rooms/AsignDeviceToRoom.ascx";
                fileDependencies[10] = "~/Panels/Computer/Assistants/Rooms/PopupRoom.ascx.cs";
                fileDependencies[11] = "~/Panels/Computer/Assistants/Rooms/PopupMap.ascx";
                fileDependencies[12] = "~/MasterPages/Bootstrap.master";
                fileDependencies[13] = "~/UserControls/BootstrapButton.ascx.cs";
                fileDependencies[14] = "~/Panels/Computer/Assistants/Rooms/PopupMap.ascx.cs";
                fileDependencies[15] = "~/Panels/Computer/Assistants/Rooms/MapEntry.ascx";
                fileDependencies[16] = "~/Panels/Computer/Assistants/Rooms/RoomEntry.ascx.cs";
                fileDependencies[17] = "~/Panels/Computer/Assistants/Rooms/PopupRoom.ascx";
                // Wrapped once here so that every request can attach the same object without
                // rebuilding it.
                global::ASP.panels_computer_assistants_rooms_rooms_aspx.@__fileDependencies = this.GetWrappedFileDependencies(fileDependencies);
                // Set last, after both other statics hold their values.
                global::ASP.panels_computer_assistants_rooms_rooms_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // Makes the page the owner template, so resource and path lookups made by the label
            // resolve against this page.
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 4 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The skin is applied before the explicit attributes and text below, so those values
            // override anything the skin sets.
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            #line 4 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            #line default
            #line hidden
            #line 4 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The text comes from global resource class "Resource", key "CONFIG_ROOMS", formatted
            // with the current culture. If the lookup yields null, Convert.ToString returns an
            // empty string, not null.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControlAutoAddAllRooms() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            // The second variable points to the same button. It is the value returned, while the
            // first is used to set properties.
            @__ctrl1 = @__ctrl;
            // Assigned before any property is set, so the field already refers to this instance
            // while the rest of the build runs.
            this.AutoAddAllRooms = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            // Ties the user control to the page before its ID and properties are set. This call is
            // made in every BootstrapButton builder, always right after the instance is obtained.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AutoAddAllRooms";
            #line 2 "NO_FILE"
            #line default
            #line hidden
            // All button settings here are strings, sizes and offsets included, such as IconSize
            // "16" and IconX "15". Any parsing happens inside the user control.
            @__ctrl.Icon = "tmi-altavio-logo";
            #line 3 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.IconSize = "16";
            #line 4 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.IconX = "15";
            #line 5 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.Color = "4f5d65";
            #line 6 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.IconColor = "white";
            #line 7 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.TextColor = "white";
            #line 8 "NO_FILE"
            #line default
            #line hidden
            // Client script runs AutoAddRooms with false as its second argument. The add button in
            // the popupAdd section (__BuildControl__control14) calls the same function with true,
            // so that argument is what tells the two call sites apart.
            @__ctrl.ClientClick = "AutoAddRooms($(this),false);";
            #line 13 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The text is read last, after the styling properties, from key
            // "CONFIG_ROOMS_AUTO_ADD_ROOMS".
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_AUTO_ADD_ROOMS"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlMainPlaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(@__activator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = @__ctrl;
            this.MainPlaceHolder = @__ctrl;
            // Unlike the PlaceHolder built in __BuildControlMissingPlaceHolder, this one gets the
            // page as its TemplateControl.
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.ID = "MainPlaceHolder";
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControlShowMIssingElements() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            this.ShowMIssingElements = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ShowMIssingElements";
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-zoom";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconSize = "16";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconX = "10";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // TextX is set here but not in the other buttons; IconX "10" and TextX "40" are passed
            // through as strings.
            @__ctrl.TextX = "40";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Color = "4f5d65";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "white";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.TextColor = "white";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The jQuery selector looks up the element id HiddenBtnToShowMissingElements. It works
            // only because that button uses ClientIDMode.Static. Otherwise the rendered id would
            // carry naming-container prefixes and the selector would find nothing.
            @__ctrl.ClientClick = "$(\'#HiddenBtnToShowMissingElements\').click()";
            #line default
            #line hidden
            #line 25 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_DEVICES_WITHOUT_ROOMS"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControlHiddenBtnToShowMissingElements() {
            System.Web.UI.WebControls.Button @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(@__activator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            System.Web.UI.WebControls.Button @__ctrl1;
            @__ctrl1 = @__ctrl;
            this.HiddenBtnToShowMissingElements = @__ctrl;
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 26 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            @__ctrl.ID = "HiddenBtnToShowMissingElements";
            // Keeps the rendered id equal to the server ID so the client selector in
            // ShowMIssingElements' ClientClick can find it. Changing the ID or this mode breaks
            // that link without any error.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            #line 26 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none !important");
            #line default
            #line hidden
            #line 26 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // A postback from this button runs ShowMIssingElements_OnClick in the base class. The
            // style attribute set just before keeps the button invisible, so it can be triggered
            // only from script.
            @__ctrl.Click += new System.EventHandler(this.ShowMIssingElements_OnClick);
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 32 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The skin is applied first, so the class attribute and text that follow take
            // precedence over it.
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            #line 32 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            #line default
            #line hidden
            #line 32 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_DEVICES_WITHOUT_ROOMS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControl__control4() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 36 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-ok";
            #line default
            #line hidden
            #line 36 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "green";
            #line default
            #line hidden
            #line 36 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconX = "15";
            #line default
            #line hidden
            #line 36 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // Height "40" and Width "210" are the same strings used by the other wide confirm
            // buttons (__BuildControl__control5 and __BuildControl__control14).
            @__ctrl.Height = "40";
            #line default
            #line hidden
            #line 36 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Width = "210";
            #line default
            #line hidden
            #line 36 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The selector matches only because SaveRoomAssignments uses ClientIDMode.Static.
            // __BuildControl__control5 uses the same script, so both buttons lead to the same
            // server handler.
            @__ctrl.ClientClick = "$(\'#SaveRoomAssignments\').click()";
            #line default
            #line hidden
            #line 36 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_ASSIGN_ROOM"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlMissingElementDiv() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.MissingElementDiv = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.ID = "MissingElementDiv";
            #line 46 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The class goes into the raw Attributes collection, so it is rendered exactly as
            // given.
            @__ctrl.Attributes["class"] = "missingElements";
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlMissingPlaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(@__activator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = @__ctrl;
            this.MissingPlaceHolder = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.ID = "MissingPlaceHolder";
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControlSaveRoomAssignments() {
            System.Web.UI.WebControls.Button @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(@__activator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            System.Web.UI.WebControls.Button @__ctrl1;
            @__ctrl1 = @__ctrl;
            this.SaveRoomAssignments = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 51 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            @__ctrl.ID = "SaveRoomAssignments";
            // The static client id is what the "$('#SaveRoomAssignments')" selectors in
            // __BuildControl__control4 and __BuildControl__control5 depend on.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            #line 51 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            #line default
            #line hidden
            #line 51 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // A postback from this button runs SaveRoomAssignments_OnClick in the base class. The
            // style "display: none" set just before keeps it off screen.
            @__ctrl.Click += new System.EventHandler(this.SaveRoomAssignments_OnClick);
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControl__control5() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 52 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-ok";
            #line default
            #line hidden
            #line 52 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "green";
            #line default
            #line hidden
            #line 52 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconX = "15";
            #line default
            #line hidden
            #line 52 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Height = "40";
            #line default
            #line hidden
            #line 52 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Width = "210";
            #line default
            #line hidden
            #line 52 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ClientClick = "$(\'#SaveRoomAssignments\').click()";
            #line default
            #line hidden
            #line 52 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_ASSIGN_ROOM"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControl__control6() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 72 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = "";
            #line default
            #line hidden
            #line 72 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-cancel";
            #line default
            #line hidden
            #line 72 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "red";
            #line default
            #line hidden
            #line 72 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Height = "40";
            #line default
            #line hidden
            #line 72 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Width = "40";
            #line default
            #line hidden
            #line 72 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // Fades out every element with class popUpMissing. That includes the PopUpMissing div,
            // whose class list contains popUpMissing.
            @__ctrl.ClientClick = "$(\'.popUpMissing\').fadeOut()";
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPopUpMissing() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = @__ctrl;
            this.PopUpMissing = @__ctrl;
            // Only this div gets TemplateControl. The MissingElementDiv builder does not set it.
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            // Children are added through IParserAccessor.AddParsedSubObject, the same path used
            // when markup is parsed, so each one becomes a child of this div in order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl1));
            @__ctrl.ID = "PopUpMissing";
            #line 55 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The class list includes initial-hidden and popUpMissing. The first keeps the popup
            // out of view until client script shows it, and the second is what the close button's
            // fadeOut selects.
            @__ctrl.Attributes["class"] = "initial-hidden popUpMissing p-5 w-100";
            #line default
            #line hidden
            // Opens the inline-center wrapper that the description label goes into. The literal
            // that follows the label closes it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"clearMediumSpace\"></div>\r\n        \r\n        <div c" +
                        "lass=\"w-100 inline-center\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control3();
            #line 61 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            // Closes the label wrapper and opens the align-right/align-left pair that holds the
            // first assign button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div class=\"w-100 m-3 gradientLine-long\"></div>\r\n        </div" +
                        ">\r\n        <div class=\"clearMediumSpace\"></div>\r\n\r\n        <div class=\"al" +
                        "ign-right mr-3\">\r\n            <div class=\"align-left\">\r\n                "));
            global::UserControls_BootstrapButton @__ctrl4 = this.@__BuildControl__control4();
            #line 65 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl4);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n\r\n        <div class=\"clearMediumSp" +
                        "ace\"></div>\r\n        "));
            // Placed after the first assign button and before MissingPlaceHolder. Server code that
            // fills either one relies on this position.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5 = this.@__BuildControlMissingElementDiv();
            #line 71 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl5);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl7 = this.@__BuildControlMissingPlaceHolder();
            #line 73 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl7);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"clearMediumSpace\"></div>\r\n        <div class=\"align-" +
                        "right mr-3\">\r\n            <div class=\"align-left\">\r\n                "));
            // The hidden save button sits right next to the second assign button, inside the same
            // align-left div, but it has no visible effect on the layout.
            System.Web.UI.WebControls.Button @__ctrl9 = this.@__BuildControlSaveRoomAssignments();
            #line 76 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl9);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::UserControls_BootstrapButton @__ctrl10 = this.@__BuildControl__control5();
            #line 77 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl10);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"align-left ml-3\">\r\n            " +
                        "    "));
            // The close button sits in its own align-left ml-3 div, opened by the preceding
            // literal.
            global::UserControls_BootstrapButton @__ctrl11 = this.@__BuildControl__control6();
            #line 79 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl11);
            #line default
            #line hidden
            // The last literal closes the button divs and adds trailing space inside the popup.
            // The popup div's own closing tag comes from the HtmlGenericControl itself.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n\r\n        <div class=\"clearsmall" +
                        "Space\"></div>\r\n\r\n    "));
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenEntries() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(@__activator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            System.Web.UI.WebControls.HiddenField @__ctrl1;
            @__ctrl1 = @__ctrl;
            this.HiddenEntries = @__ctrl;
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.ID = "HiddenEntries";
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control7() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 89 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            #line 89 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            #line default
            #line hidden
            #line 89 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_AUTO_CREATED_ROOMS"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control8() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 92 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            #line 92 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "TOGGLE_ALL"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControl__control9() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 97 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = "";
            #line default
            #line hidden
            #line 97 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-shuffle-1";
            #line default
            #line hidden
            #line 97 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "white";
            #line default
            #line hidden
            #line 97 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconSize = "20";
            #line default
            #line hidden
            #line 97 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Height = "40";
            #line default
            #line hidden
            #line 97 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Width = "40";
            #line default
            #line hidden
            #line 97 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // The button is passed as $(this), so clickAllPopup receives the clicked element and
            // not a selector.
            @__ctrl.ClientClick = "clickAllPopup($(this));";
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control10() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 109 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            #line 109 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.CssClass = "font-20";
            #line default
            #line hidden
            #line 109 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_LOADING_TEXT"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control11() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 114 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            #line 114 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // Visible text and tooltip are looked up separately, so a missing key empties only the
            // property it feeds.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_ADJUST_SET_ELEMENTS"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            #line 114 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ToolTip = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_ADJUST_SET_ELEMENTS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control12() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            #line 118 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            #line default
            #line hidden
            #line 118 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.CssClass = "font-12";
            #line default
            #line hidden
            #line 118 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_ADJUST_SET_ELEMENTS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControl__control13() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 123 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = "";
            #line default
            #line hidden
            #line 123 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-cancel";
            #line default
            #line hidden
            #line 123 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "red";
            #line default
            #line hidden
            #line 123 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Height = "40";
            #line default
            #line hidden
            #line 123 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Width = "40";
            #line default
            #line hidden
            #line 123 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // jQuery toggleClass flips each listed class on its own. If the .iconDiv element
            // starts with tmi-cancel and red, one click yields tmi-ok and green, and a second
            // click restores tmi-cancel and red. If it carries classes from both pairs, both pairs
            // flip together and the mix stays.
            @__ctrl.ClientClick = "$(this).find(\'.iconDiv\').toggleClass(\'tmi-ok green\').toggleClass(\'tmi-cancel" +
                    " red\');";
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControl__control14() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 132 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-ok";
            #line default
            #line hidden
            #line 132 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "green";
            #line default
            #line hidden
            #line 132 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconX = "15";
            #line default
            #line hidden
            #line 132 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Height = "40";
            #line default
            #line hidden
            #line 132 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Width = "210";
            #line default
            #line hidden
            #line 132 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // Calls AutoAddRooms with true, unlike the header button's false, so the same client
            // function can tell a confirm from inside the popup apart from the first request.
            @__ctrl.ClientClick = "AutoAddRooms($(this),true);";
            #line default
            #line hidden
            #line 132 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ROOMS_ADD_ROOMS"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::UserControls_BootstrapButton @__BuildControl__control15() {
            global::UserControls_BootstrapButton @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            global::UserControls_BootstrapButton @__ctrl1;
            @__ctrl1 = @__ctrl;
            #line 1 "NO_FILE"
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 143 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Text = "";
            #line default
            #line hidden
            #line 143 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Icon = "tmi-cancel";
            #line default
            #line hidden
            #line 143 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.IconColor = "red";
            #line default
            #line hidden
            #line 143 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Height = "40";
            #line default
            #line hidden
            #line 143 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__ctrl.Width = "40";
            #line default
            #line hidden
            #line 143 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            // Uses hide(), which removes .popupAdd from view at once, where the missing-elements
            // close button uses fadeOut.
            @__ctrl.ClientClick = "$(\'.popupAdd\').hide();";
            #line default
            #line hidden
            return @__ctrl1;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The third argument, true, marks the resource slice as ASCII-only. The same value is
            // passed for all three slices.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 1573, true));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control2();
            #line 5 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1573, 270, true));
            // The header button follows the title label, and the literal after it closes the
            // header div before the main list area starts.
            global::UserControls_BootstrapButton @__ctrl3 = this.@__BuildControlAutoAddAllRooms();
            #line 8 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n\r\n    <div class=\"w-90\" style=\"margin: 4px auto\">\r\n        "));
            // MainPlaceHolder is placed inside a centered w-90 div, so anything added to it later
            // lands in that area.
            System.Web.UI.WebControls.PlaceHolder @__ctrl5 = this.@__BuildControlMainPlaceHolder();
            #line 22 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl5);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n    <div c" +
                        "lass=\"w-100 inline-center\">\r\n        <div style=\"width: 220px\">\r\n            \r\n " +
                        "           \r\n            "));
            // The visible button and its hidden partner are added one after the other inside the
            // same 220px div.
            global::UserControls_BootstrapButton @__ctrl7 = this.@__BuildControlShowMIssingElements();
            #line 27 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl7);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.Button @__ctrl8 = this.@__BuildControlHiddenBtnToShowMissingElements();
            #line 28 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl8);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n\r\n\r\n    \r\n    "));
            // The missing-elements popup is built as a whole here, with all its children, before
            // the popupAdd section begins.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl10 = this.@__BuildControlPopUpMissing();
            #line 55 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl10);
            #line default
            #line hidden
            // Opens the popupAdd div, whose class list matches the .popupAdd selector in
            // __BuildControl__control15, and the hiddenEntries div inside it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    <div class=\"initial-hidden popupAdd p-5 w-100\">\r\n        <div " +
                        "class=\"hiddenEntries\">\r\n            "));
            System.Web.UI.WebControls.HiddenField @__ctrl11 = this.@__BuildControlHiddenEntries();
            #line 83 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl11);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        <div class=\"clearMediumSpace\"></div>\r\n        \r\n" +
                        "        <div class=\"w-100 inline-center\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl13 = this.@__BuildControl__control7();
            #line 88 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl13);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div class=\"w-100 m-3 gradientLine-long\"></div>\r\n        <" +
                        "/div>\r\n        <div class=\"clearMediumSpace\"></div>\r\n\r\n        <div class=\""+
                        "col-12\">\r\n            <div class=\"col-8 align-left\">\r\n                "));
            System.Web.UI.WebControls.Label @__ctrl14 = this.@__BuildControl__control8();
            #line 94 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl14);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            </div>\r\n            <div class=\"align-left\">\r\n                " +
                        ""));
            global::UserControls_BootstrapButton @__ctrl15 = this.@__BuildControl__control9();
            #line 99 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl15);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            </div>\r\n        </div>\r\n        <div class=\"clearsmallSpace" +
                        "\"></div>\r\n\r\n        <div class=\"entriesContainer\">\r\n            <div class=\"m-" +
                        "5\">\r\n                "));
            // The loading label is the only control inside entriesContainer when the page is
            // built. Any entries shown there must be added later, outside this method.
            System.Web.UI.WebControls.Label @__ctrl16 = this.@__BuildControl__control10();
            #line 111 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl16);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n        <div class=\"clearsmallSpace" +
                        "\"></div>\r\n        <div class=\"mt-3\">\r\n            <div class=\"col-8 align-l" +
                        "eft mt-0\">\r\n                "));
            System.Web.UI.WebControls.Label @__ctrl17 = this.@__BuildControl__control11();
            #line 116 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl17);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div class=\"clearXSmallSpace\"></div>\r\n                "));
            System.Web.UI.WebControls.Label @__ctrl18 = this.@__BuildControl__control12();
            #line 118 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl18);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"align-left inline-cente" +
                        "r toggleOverwrite\">\r\n                "));
            // The overwrite toggle follows its two labels inside the toggleOverwrite div.
            global::UserControls_BootstrapButton @__ctrl19 = this.@__BuildControl__control13();
            #line 121 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl19);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"clearLargeSpace\"></div>\r" +
                        "\n            <div class=\"align-right mr-3\">\r\n                <div class=\"align-l" +
                        "eft\">\r\n                    "));
            global::UserControls_BootstrapButton @__ctrl20 = this.@__BuildControl__control14();
            #line 127 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl20);
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n                <div class=\"align-left ml-3\">" +
                        "\r\n                    "));
            global::UserControls_BootstrapButton @__ctrl21 = this.@__BuildControl__control15();
            #line 130 "C:\HMSSolution\Panels\Computer\Assistants\Rooms\Rooms.aspx"
            @__parser.AddParsedSubObject(@__ctrl21);
            #line default
            #line hidden
            // The final slice starts exactly where the second ended, at 1843, and supplies all
            // markup after the last popupAdd button.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1843, 8534, true));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_rooms_rooms_aspx @__ctrl) {
            // The master page is set here, during FrameworkInitialize, before the page builds its
            // controls from the master.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            // Culture setup runs before the content template does, so the resource lookups and
            // CurrentCulture conversions in the builders use the culture chosen here.
            this.InitializeCulture();
            // The key "ContentPlaceHolder" must equal the ID of a ContentPlaceHolder in
            // Bootstrap.master, or the content has no place to go.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Offset 0 makes the pointer start at the beginning of the shared resource. The slice
            // offsets used in __BuildControlContent are counted from there.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_rooms_rooms_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_rooms_rooms_aspx.@__fileDependencies);
            // Turns on request validation, so reading form, query string or cookie values later
            // checks them for potentially dangerous content when they are first accessed.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -693828340;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
