/*
 * Builds the markup and child controls of the dashboard widget popup. It lays out two hidden
 * fields, a loading image and ten icon buttons, and each button runs the browser script
 * LoadPopupType with its own key when clicked. The constructor caches the class-wide string
 * resource in static fields the first time it runs. FrameworkInitialize must then point the
 * control at that resource before __BuildControlTree runs, because the tree builder copies two
 * large HTML chunks out of it. Each __BuildControl method creates one control, stores it in the
 * matching inherited field, sets its properties and hands it back to the tree builder. The tree
 * builder adds it at its place in the output.
 */
#pragma warning disable 1591

namespace ASP {
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    ///panels_computer_dashboard_dashboardwidgetpopup_ascx 的派生类
    ///</summary>
    public class panels_computer_dashboard_dashboardwidgetpopup_ascx : Panels_Computer_Dashboard_DashboardWidgetPopUp {
        /// <summary>
        ///SelectedPriority 的 控件。
        ///</summary>
        private global::System.Web.UI.WebControls.HiddenField __BuildControlSelectedPriority() {
            // The local is declared before the branch so both creation paths fill the same
            // variable. The method then stores it, sets its ID and starting value, and returns it
            // to __BuildControlTree, which attaches it.
            System.Web.UI.WebControls.HiddenField @__ctrl;
            // When WebObjectActivatorStandIn.WebObjectActivator is set, the control is requested
            // from it as a service by type, so a registered provider decides which instance is
            // used. Otherwise a plain instance is created with new. Every builder in this class
            // makes the same choice.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // Keeping the control in the inherited SelectedPriority field, and not only in the
            // tree, lets the rest of the class reach it during the request, for example to read
            // the value the browser posted back.
            this.SelectedPriority = @__ctrl;
            @__ctrl.ID = "SelectedPriority";
            // The starting value is the string "0". A hidden field can be changed by client
            // script, so after a postback the posted value can differ from this default.
            @__ctrl.Value = "0";
            
            return @__ctrl;
        }
        
        /// <summary>
        ///HiddenFieldDescription 的 控件。
        ///</summary>
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenFieldDescription() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // Stored in the inherited field like SelectedPriority, so the class's other code can
            // read or set the description it carries.
            this.HiddenFieldDescription = @__ctrl;
            @__ctrl.ID = "HiddenFieldDescription";
            // Starts as an empty string, unlike SelectedPriority, which starts at "0".
            @__ctrl.Value = "";
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Img1 的 控件。
        ///</summary>
        private global::System.Web.UI.HtmlControls.HtmlImage __BuildControlImg1() {
            System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            // The image sits inside the div with id Loading. CSS and script can show or hide that
            // div through its id and class.
            this.Img1 = @__ctrl;
            @__ctrl.ID = "Img1";
            @__ctrl.Alt = "";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "loading-img");
            // The leading "~" makes the path relative to the application root. It is turned into a
            // client URL when the image renders.
            @__ctrl.Src = "~/Theme/Symbols/loading_animated.gif";
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Messurements 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlMessurements() {
            // This is the first of ten button builders. They differ only in ID, icon class, the
            // key passed to LoadPopupType and the resource key of the caption.
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Messurements = @__ctrl;
            // This is called before any property is set. It hands the nested user control the
            // hosting Page and runs its own initialization, so its parts exist when the properties
            // below are assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Messurements";
            @__ctrl.Icon = "tmi-hot";
            // Height, IconSize, IconY and TextY are passed as strings: "100", "30", "10" and "65".
            // All ten buttons repeat the same four values, so changing the button layout means
            // editing every builder.
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // This is browser script, not a server event. A click runs LoadPopupType('meteo') on
            // the client. The \' sequences are only escaped apostrophes inside the C# literal.
            @__ctrl.ClientClick = "LoadPopupType(\'meteo\');";
            // The caption is looked up in the global resource class named Resource under
            // CONFIG_MESSURMENTS. Convert.ToString turns a null lookup result into an empty string
            // rather than failing.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_MESSURMENTS"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///AttendSim 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlAttendSim() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.AttendSim = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AttendSim";
            // Uses the icon class tmi-house-in. Like every button, its visible text comes from a
            // resource key and not from a literal.
            @__ctrl.Icon = "tmi-house-in";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'attendSim', the only mixed-case key of the ten. The other nine are lowercase
            // words.
            @__ctrl.ClientClick = "LoadPopupType(\'attendSim\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ASSISTANT_ATTEND_SIM_SHORT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Scenes 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlScenes() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Scenes = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Scenes";
            @__ctrl.Icon = "tmi-scene";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // A click opens the popup type 'scene'. The caption comes from
            // TAB_ASSISTANT_SUB_SCENES.
            @__ctrl.ClientClick = "LoadPopupType(\'scene\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TAB_ASSISTANT_SUB_SCENES"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Relais 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlRelais() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Relais = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Relais";
            @__ctrl.Icon = "tmi-lightblup";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'relais'. The builder is otherwise identical to the others apart from the
            // icon tmi-lightblup and the caption key CONFIG_RELAIS_TAB.
            @__ctrl.ClientClick = "LoadPopupType(\'relais\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_RELAIS_TAB"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Shutters 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlShutters() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Shutters = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Shutters";
            @__ctrl.Icon = "tmi-shutter-1";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'shutter', with the caption taken from CONFIG_VISU_CHOICE_SHUTTER.
            @__ctrl.ClientClick = "LoadPopupType(\'shutter\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_CHOICE_SHUTTER"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Directors 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlDirectors() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Directors = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Directors";
            @__ctrl.Icon = "tmi-heating";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'director'. Its icon is tmi-heating and its caption key is
            // HOUSEBASE_TYPE_DIRECTOR_SHORT.
            @__ctrl.ClientClick = "LoadPopupType(\'director\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "HOUSEBASE_TYPE_DIRECTOR_SHORT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Dimmers 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlDimmers() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Dimmers = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Dimmers";
            @__ctrl.Icon = "tmi-lightbulp-half";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'dimmer', with the caption from HOUSEBASE_TYPE_DIMMER_SHORT.
            @__ctrl.ClientClick = "LoadPopupType(\'dimmer\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "HOUSEBASE_TYPE_DIMMER_SHORT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Memos 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlMemos() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Memos = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Memos";
            @__ctrl.Icon = "tmi-paperclip";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'memo', with the icon tmi-paperclip and the caption from CONFIG_MEMO.
            @__ctrl.ClientClick = "LoadPopupType(\'memo\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_MEMO"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Audio 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlAudio() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Audio = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Audio";
            @__ctrl.Icon = "tmi-music";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'audio'. The caption key AUDIO is used as it stands.
            @__ctrl.ClientClick = "LoadPopupType(\'audio\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "AUDIO"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        ///Alarm 的 控件。
        ///</summary>
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlAlarm() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.Alarm = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Alarm";
            @__ctrl.Icon = "tmi-alert";
            @__ctrl.Height = "100";
            @__ctrl.IconSize = "30";
            @__ctrl.IconY = "10";
            @__ctrl.TextY = "65";
            // Passes 'alarm'. This is the last button added to the tree.
            @__ctrl.ClientClick = "LoadPopupType(\'alarm\');";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ALARM"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds every child in document order, alternating fixed HTML with the controls built
        /// above. The order of the calls here is the order in which the markup renders, so moving a
        /// call moves that control on the page.
        /// </summary>
        private void __BuildControlTree(panels_computer_dashboard_dashboardwidgetpopup_ascx __ctrl) {
            // AddParsedSubObject is reached through IParserAccessor. It appends each object as the
            // next child of this control.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // Opens the outer WidgetPopUp div and the wrapper that holds SelectedPriority. That
            // wrapper closes in the next literal.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"WidgetPopUp\">\r\n\r\n    <div class=\"hiddenPriority\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlSelectedPriority());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    \r\n    <div class=\"hiddenDescription\">\r\n        "));
            @__parser.AddParsedSubObject(this.__BuildControlHiddenFieldDescription());
            // Closes the description wrapper, opens the col-12 column and the Loading div, and
            // leaves the image to be inserted next.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"col-12\">\r\n\r\n        <div id=\"Loading\" class=\"Loading\">\r\n            "));
            @__parser.AddParsedSubObject(this.__BuildControlImg1());
            // This markup is not inline. It takes 644 characters starting at offset 0 of the
            // string resource set in FrameworkInitialize, and the true flag marks that text as
            // ASCII only. It holds the HTML between the loading image and the Messurements button.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 644, true));
            @__parser.AddParsedSubObject(this.__BuildControlMessurements());
            // Each button sits in its own 120px-wide div with margin classes. This literal closes
            // the previous wrapper and opens the next one, and the same text repeats between every
            // pair of buttons.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlAttendSim());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlScenes());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlRelais());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlShutters());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlDirectors());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlDimmers());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlMemos());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlAudio());
            // The wrapper before Alarm has one extra leading space in its indentation. The
            // rendered HTML is otherwise the same as for the other wrappers.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            \r\n             <div class=\"mr-3 mb-3\" style=\"width: 120px\">\r\n                "));
            @__parser.AddParsedSubObject(this.__BuildControlAlarm());
            // The second chunk starts at offset 644, exactly where the first one ended, and spans
            // 6046 characters. The two calls therefore read one unbroken range of 6690 characters
            // from the resource, and this one supplies all the markup after the Alarm button.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(644, 6046, true));
        }
        
        /// <summary>
        /// Shared by every instance of this class. It is set to true once the string resource has
        /// been read.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the object returned by ReadStringResource. It is static, so later instances reuse
        /// it rather than reading it again.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Sets the virtual path of the markup file, then loads the string resource only while
        /// __initialized is still false.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_dashboard_dashboardwidgetpopup_ascx() {
            // Identifies the .ascx file this control stands for, relative to the application root.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/DashboardWidgetPopUp.ascx";
            if ((global::ASP.panels_computer_dashboard_dashboardwidgetpopup_ascx.@__initialized == false)) {
                // The resource is read before the flag is set, so __stringResource is filled by
                // the time any instance sees __initialized as true.
                global::ASP.panels_computer_dashboard_dashboardwidgetpopup_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_dashboard_dashboardwidgetpopup_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Runs the base initialization, then selects the cached string resource, and only then
        /// builds the tree. This order is needed because __BuildControlTree reads HTML chunks from
        /// the resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Offset 0 tells the control to use the resource from its start. The offsets passed to
            // CreateResourceBasedLiteralControl are counted from this point.
            this.SetStringResourcePointer(panels_computer_dashboard_dashboardwidgetpopup_ascx.@__stringResource, 0);
            // Builds all children into this instance. Without this call the control would render
            // nothing and every inherited control field would stay unset.
            @__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
