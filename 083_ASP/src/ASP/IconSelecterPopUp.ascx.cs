/*
 * Builds the fixed control tree for the user control at "~/UserControls/IconSelecterPopUp.ascx": a
 * panel holding a hidden field, a title label and eleven category sections. Each section pairs a
 * bootstrap-button user control with a placeholder wrapped in a div that starts hidden. Every
 * control comes from a private builder that gets an instance from WebObjectActivator when that is
 * set and otherwise constructs one. Each builder stores the control in the matching inherited
 * member, sets its ID and properties, and returns it. __BuildControlTree calls the builders in
 * page order and interleaves literal HTML. FrameworkInitialize must point the control at the
 * shared string resource before that tree is built.
 */
namespace ASP {
    
    
    /// <summary>
    /// Concrete control type for the markup file; it derives from UserControls_IconSelecterPopUp,
    /// and the members assigned below, such as CurrentIconSelector, GeneralBtn and the
    /// placeholders, are not declared in this class and so come from that base type.
    /// </summary>
    public class usercontrols_iconselecterpopup_ascx : global::UserControls_IconSelecterPopUp {
        
        /// <summary>
        /// Static flag shared by every instance in the AppDomain; it records that the string
        /// resource has been read, so each construction after the first skips ReadStringResource.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Static handle to the string resource, typed as object and passed unchanged to
        /// SetStringResourcePointer in FrameworkInitialize; CreateResourceBasedLiteralControl later
        /// cuts the larger literal HTML blocks from it.
        /// </summary>
        private static object @__stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_iconselecterpopup_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/IconSelecterPopUp.ascx";
            // The flag check and the two assignments below are plain static reads and writes, so
            // the resource field is set before the flag becomes true; an instance that sees true
            // therefore finds the field already filled.
            if ((global::ASP.usercontrols_iconselecterpopup_ascx.@__initialized == false)) {
                global::ASP.usercontrols_iconselecterpopup_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_iconselecterpopup_ascx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlCurrentIconSelector() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            // The same resolution runs in every builder here: when WebObjectActivator is non-null
            // it is used as an IServiceProvider and asked for the exact control type, and the
            // result is hard-cast; when it is null the control is constructed with new.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // The control is stored in the inherited member before its ID and properties are set,
            // so base-class code reaches this same instance after the tree is built.
            this.CurrentIconSelector = @__ctrl;
            @__ctrl.ID = "CurrentIconSelector";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlConfigTitle() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.ConfigTitle = @__ctrl;
            // The page theme's skin is applied before CssClass and Text are assigned, so the
            // explicit values below override any the skin set; reversing the order would let the
            // skin win.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ConfigTitle";
            @__ctrl.CssClass = "font-20";
            @__ctrl.Text = "Icon Auswahl";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlGeneralBtn() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.GeneralBtn = @__ctrl;
            // A user control built in code has to be tied to the page with InitializeAsUserControl
            // so that its own child tree is created; each button builder calls it before assigning
            // ID or any property.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "GeneralBtn";
            @__ctrl.Text = "Allgemein";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            // The client-side handler is the script call showIconCategory with the clicked element
            // wrapped by $(this); all eleven section buttons share this exact string, along with
            // the same Icon and IconX values, and differ only in ID and Text.
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlGeneralIconPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.GeneralIconPlaceHolder = @__ctrl;
            @__ctrl.ID = "GeneralIconPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButto() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButto = @__ctrl;
            // Same order as every button builder: tie the control to the page first, then set ID,
            // then the display and client-click properties.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButto";
            @__ctrl.Text = "Meteo";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlMeteoPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.MeteoPlaceHolder = @__ctrl;
            @__ctrl.ID = "MeteoPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButtonMsg() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButtonMsg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButtonMsg";
            @__ctrl.Text = "Kommunikation";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlMessagePlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.MessagePlaceHolder = @__ctrl;
            @__ctrl.ID = "MessagePlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButtonScene() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButtonScene = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButtonScene";
            @__ctrl.Text = "Szenen";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlScenePlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.ScenePlaceHolder = @__ctrl;
            @__ctrl.ID = "ScenePlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButtonmedia() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButtonmedia = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButtonmedia";
            @__ctrl.Text = "Media";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlMediaPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.MediaPlaceHolder = @__ctrl;
            @__ctrl.ID = "MediaPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButton3() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButton3 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButton3";
            @__ctrl.Text = "Lampen";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlDimmerPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.DimmerPlaceHolder = @__ctrl;
            @__ctrl.ID = "DimmerPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButton4() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButton4 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButton4";
            @__ctrl.Text = "Alarm";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlAlarmPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.AlarmPlaceHolder = @__ctrl;
            @__ctrl.ID = "AlarmPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButton1() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButton1 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButton1";
            @__ctrl.Text = "Shutter";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlShutterPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.ShutterPlaceHolder = @__ctrl;
            @__ctrl.ID = "ShutterPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButton2() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButton2 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButton2";
            @__ctrl.Text = "Power";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPowerPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PowerPlaceHolder = @__ctrl;
            @__ctrl.ID = "PowerPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButton5() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButton5 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButton5";
            @__ctrl.Text = "Richtungen";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlDirectionPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.DirectionPlaceHolder = @__ctrl;
            @__ctrl.ID = "DirectionPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlResponsiveButton6() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ResponsiveButton6 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ResponsiveButton6";
            @__ctrl.Text = "Geräte";
            @__ctrl.Icon = "tmi-triangle-filled-right";
            @__ctrl.IconX = "5";
            @__ctrl.ClientClick = "showIconCategory($(this))";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlDevicePlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator)).GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.DevicePlaceHolder = @__ctrl;
            @__ctrl.ID = "DevicePlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_iconselecterpopup_ascx @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the outer panel div; its classes include "initial-hidden" and "iconMainPanel",
            // and the div stays open to the end of the tree, so later literals must keep it
            // balanced.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n<div class=\"col-xs-12 pb-3 mt-0 pt-3 b-bot-1-gray initial-hidden iconMainPanel\" sty" +
                        "le=\"\">\r\n    \r\n    "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlCurrentIconSelector();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Opens the centered "w-100 inline-center" block that holds the title and the general
            // section.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    <div class=\"w-100 inline-center\">\r\n\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlConfigTitle();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Inserts a literal cut from the shared string resource rather than built from an
            // inline string; this needs SetStringResourcePointer to have run, and the two numbers
            // choose the slice, so they must stay matched to that resource.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(725, 384, true));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl3 = this.@__BuildControlGeneralBtn();
            @__parser.AddParsedSubObject(@__ctrl3);
            // After the general button comes a spacer, then an "IconConainter" div with both the
            // "initial-hidden" class and an inline display:none, so its placeholder content is not
            // visible when the page first renders.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConainter " +
                        "initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center\">" +
                        "\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl4 = this.@__BuildControlGeneralIconPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl4);
            // Closes the general icon container and its block, then opens the first "categoryDiv
            // w-100" block; each later closing literal follows this same shape to open the next
            // section.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            // From here every section repeats one shape: a button, a literal that opens a hidden
            // container, a placeholder, and a literal that closes it and opens the next
            // categoryDiv.
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl5 = this.@__BuildControlResponsiveButto();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConainter " +
                        "initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center\">" +
                        "\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl6 = this.@__BuildControlMeteoPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl7 = this.@__BuildControlResponsiveButtonMsg();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConainter " +
                        "initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center\">" +
                        "\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl8 = this.@__BuildControlMessagePlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl9 = this.@__BuildControlResponsiveButtonScene();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConainter " +
                        "initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center\">" +
                        "\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl10 = this.@__BuildControlScenePlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl11 = this.@__BuildControlResponsiveButtonmedia();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConain" +
                        "ter initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center" +
                        "\">\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl12 = this.@__BuildControlMediaPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            // The "Lampen" section comes after "Media" and before "Alarm"; the numeric suffixes of
            // the button members do not follow page order.
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl13 = this.@__BuildControlResponsiveButton3();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConain" +
                        "ter initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center" +
                        "\">\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl14 = this.@__BuildControlDimmerPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl15 = this.@__BuildControlResponsiveButton4();
            @__parser.AddParsedSubObject(@__ctrl15);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConain" +
                        "ter initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center" +
                        "\">\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl16 = this.@__BuildControlAlarmPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl17 = this.@__BuildControlResponsiveButton1();
            @__parser.AddParsedSubObject(@__ctrl17);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConain" +
                        "ter initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center" +
                        "\">\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl18 = this.@__BuildControlShutterPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl18);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"cl" +
                        "earMediumSpace\"></div>\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n    " +
                        "    "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl19 = this.@__BuildControlResponsiveButton2();
            @__parser.AddParsedSubObject(@__ctrl19);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConain" +
                        "ter initial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center" +
                        "\">\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl20 = this.@__BuildControlPowerPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl20);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n\r\n    <div class=\"cle" +
                        "arMediumSpace\"></div>\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n        "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl21 = this.@__BuildControlResponsiveButton5();
            @__parser.AddParsedSubObject(@__ctrl21);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConainter i" +
                        "nitial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center\">\r\n  " +
                        "              "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl22 = this.@__BuildControlDirectionPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl22);
            // The literal after the "Richtungen" placeholder closes that section and opens the
            // final categoryDiv, which holds the "Geräte" button.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n\r\n    <div class=\"clea" +
                        "rMediumSpace\"></div>\r\n\r\n    \r\n    <div class=\"categoryDiv w-100\">\r\n        "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl23 = this.@__BuildControlResponsiveButton6();
            @__parser.AddParsedSubObject(@__ctrl23);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        <div class=\"IconConainter i" +
                        "nitial-hidden\" style=\"display: none\">\r\n            <div class=\"inline-center\">\r\n  " +
                        "              "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl24 = this.@__BuildControlDevicePlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl24);
            // The closing markup for the last container, the open section divs and the outer panel
            // comes from the string resource, so this literal has to keep the div nesting opened
            // above balanced.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1109, 1426, true));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The resource cached in the constructor by the first instance is handed over here for
            // every instance, with 0 as the second argument.
            this.SetStringResourcePointer(global::ASP.usercontrols_iconselecterpopup_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
