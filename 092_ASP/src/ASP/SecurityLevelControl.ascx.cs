/*
 * Builds a user control made of ten press-type buttons, one for each level from 0 to 9. Each
 * private builder gets a button from the registered activator or by direct construction and stores
 * it in the matching ButtonLevelN field. It then initializes the button on this control's Page and
 * sets the shared size and colours plus a level-specific symbol, symbol colour and localized
 * tooltip. Every button is wired to the same ButtonLevelClicked handler. FrameworkInitialize
 * attaches the string resource that was loaded once, then builds the tree, which runs the ten
 * builders in level order.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
using System.Web.UI.HtmlControls;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public class usercontrols_config_securitylevelcontrol_ascx : UserControls_Config_SecurityLevelControl {
        
        /// <summary>
        /// Per-type flag shared by every instance. It stays false until the first constructor has
        /// read the string resource; after that, later instances skip the read.
        /// </summary>
        private static bool __initialized;

        /// <summary>
        /// Holds the result of ReadStringResource from the first construction. FrameworkInitialize
        /// passes it to SetStringResourcePointer for every instance, so all instances share one
        /// copy.
        /// </summary>
        private static object __stringResource;

        [System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_config_securitylevelcontrol_ascx() {
            // Set in the constructor, so the virtual path is already in place when the framework
            // later calls FrameworkInitialize to build the tree.
            this.AppRelativeVirtualPath = "~/UserControls/Config/SecurityLevelControl.ascx";
            if ((global::ASP.usercontrols_config_securitylevelcontrol_ascx.__initialized == false)) {
                global::ASP.usercontrols_config_securitylevelcontrol_ascx.__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_securitylevelcontrol_ascx.__initialized = true;
            }
        }

        /// <summary>
        /// Creates the level-0 button. The nine builders that follow repeat these steps and differ
        /// only in the field assigned, the ID, the Symbol and SymbolColor strings, and the resource
        /// key, each of which carries the level number.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel0() {
            usercontrols_button_ascx @__ctrl;
            // When an activator is registered, the button comes from its GetService and is cast to
            // the button type; otherwise it is constructed with new.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            // The field is assigned before any property is set, so the base class's ButtonLevel0
            // refers to the exact instance that __BuildControlTree adds as a child.
            this.ButtonLevel0 = @__ctrl;
            // Initializes the child as a user control on this control's Page before its properties
            // are assigned, so the property setters act on an initialized control.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel0";
            // Width 40, Height 30 and SymbolSize 20 are the same on all ten buttons, as are Type,
            // Color, PressColor and SimpleMode. Changing the look of one level means editing its
            // builder alone.
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-0";
            @__ctrl.SymbolColor = "CCCCCC";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            // The tooltip is looked up at build time in the global resource class "Resource" under
            // a key that ends in the level number, then converted with the current culture. Under
            // Convert.ToString, a null resource value becomes an empty string.
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_0"), System.Globalization.CultureInfo.CurrentCulture);
            // All ten buttons subscribe the single ButtonLevelClicked handler, so any behaviour
            // that depends on the level has to be worked out inside that handler.
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-1 builder: the same steps as level 0, filling ButtonLevel1 with the level-1
        /// symbol, symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel1() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel1 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel1";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-1";
            @__ctrl.SymbolColor = "8080FF";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            // The tooltip key suffix must match the level, or this button shows another level's
            // text.
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_1"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-2 builder: the same steps as level 0, filling ButtonLevel2 with its own symbol,
        /// symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel2() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel2 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel2";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-2";
            @__ctrl.SymbolColor = "0080FF";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_2"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-3 builder: the same steps as level 0, filling ButtonLevel3 with its own symbol,
        /// symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel3() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel3 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel3";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-3";
            @__ctrl.SymbolColor = "00C8C8";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_3"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-4 builder: the same steps as level 0, filling ButtonLevel4 with its own symbol,
        /// symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel4() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel4 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel4";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-4";
            @__ctrl.SymbolColor = "00FF80";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_4"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-5 builder: the same steps as level 0, filling ButtonLevel5 with its own symbol,
        /// symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel5() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel5 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel5";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-5";
            @__ctrl.SymbolColor = "00FF00";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_5"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-6 builder: the same steps as level 0, filling ButtonLevel6 with its own symbol,
        /// symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel6() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel6 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel6";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-6";
            @__ctrl.SymbolColor = "80FF00";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_6"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-7 builder: the same steps as level 0, filling ButtonLevel7 with its own symbol,
        /// symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel7() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel7 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel7";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-7";
            @__ctrl.SymbolColor = "FFFF00";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_7"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-8 builder: the same steps as level 0, filling ButtonLevel8 with its own symbol,
        /// symbol colour and tooltip key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel8() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel8 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel8";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-8";
            @__ctrl.SymbolColor = "FF8000";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_8"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Level-9 builder, the last one. Adding a level would need another builder like this, a
        /// matching field in the base class, and a call in __BuildControlTree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonLevel9() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonLevel9 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonLevel9";
            @__ctrl.Width = ((int)(40));
            @__ctrl.Height = ((int)(30));
            @__ctrl.Color = "182A34";
            @__ctrl.PressColor = "4D5C66";
            @__ctrl.Symbol = "tmi-lock-9";
            @__ctrl.SymbolColor = "FF0000";
            @__ctrl.SymbolSize = ((int)(20));
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SECURITY_BUTTON_LEVEL_9"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonLevelClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the ten buttons as parsed children in level order from 0 to 9, each followed by a
        /// line-break literal. The order of these calls is the render order, so reordering them
        /// reorders the buttons on the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(usercontrols_config_securitylevelcontrol_ascx __ctrl) {
            // Each builder runs before its button is added, so the button is fully configured and
            // stored in its field by the time it joins the tree.
            usercontrols_button_ascx __ctrl1 = this.__BuildControlButtonLevel0();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl2 = this.__BuildControlButtonLevel1();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl3 = this.__BuildControlButtonLevel2();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl4 = this.__BuildControlButtonLevel3();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl5 = this.__BuildControlButtonLevel4();
            __parser.AddParsedSubObject(__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl6 = this.__BuildControlButtonLevel5();
            __parser.AddParsedSubObject(__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl7 = this.__BuildControlButtonLevel6();
            __parser.AddParsedSubObject(__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl8 = this.__BuildControlButtonLevel7();
            __parser.AddParsedSubObject(__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl9 = this.__BuildControlButtonLevel8();
            __parser.AddParsedSubObject(__ctrl9);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            usercontrols_button_ascx __ctrl10 = this.__BuildControlButtonLevel9();
            __parser.AddParsedSubObject(__ctrl10);
            // The last button also gets a trailing line-break literal, giving 20 children in all:
            // ten buttons and ten literals.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Called by the framework after construction. The base initialization runs first, then the
        /// shared string resource is attached, then the children are created.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Points this instance at the resource loaded once by the first constructor, starting
            // at offset 0.
            this.SetStringResourcePointer(global::ASP.usercontrols_config_securitylevelcontrol_ascx.__stringResource, 0);
            // Passes this instance as the parent, so all twenty children become direct children of
            // this control.
            this.__BuildControlTree(this);
        }
    }
}
