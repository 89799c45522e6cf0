/*
 * Builds the control tree for a video camera configuration page on top of the page class it
 * derives from, and implements IHttpHandler so the class can answer requests itself. Each instance
 * sets its own virtual path. Only the first instance reads the string resource and wraps a
 * 62-entry list of files the page relies on, storing both in static fields that later instances
 * reuse. Each build method creates one control, stores it in the matching inherited member, sets
 * its ID and properties, and returns it. Nested content is built through templates. The resolution
 * row's Content template adds an UpdatePanel, whose ContentTemplate adds the resolution ListBox
 * and a hidden span with two text boxes. The mirror row's Content template adds a BoolControl.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Web.Routing;
    using System.Diagnostics;
    using System.Web.Security.AntiXss;
    using System.Globalization;
    using System.Web.Compilation;
    using System.Web.Hosting;
    using System.Web.Instrumentation;
    using System.Web.Util;
    using System.Configuration.Assemblies;
    using System.Resources;
    using System.Runtime.CompilerServices;
    using System.Runtime.Versioning;
    using System.Security.Permissions;
    
    
    /// <summary>
    /// panels_computer_assistants_videocamera_configvideocamera_aspx
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler {
        
        
        /// <summary>
        /// Guards the one-time setup shared by every instance of this class. It is set to true only
        /// at the end of the first constructor run, after both other static fields are filled.
        /// While it is false, each constructor fills them again.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds what ReadStringResource returned on the first construction. Because the field is
        /// static, every later instance shares that one object instead of reading it again.
        /// </summary>
        private static object @__stringResource;

        
        /// <summary>
        /// Holds the wrapped form of the 62 dependency paths. GetWrappedFileDependencies makes it
        /// once, and all instances of this page class share it.
        /// </summary>
        private static object @__fileDependencies;

        
        /// <summary>
        /// Sets the app-relative virtual path on every instance. On the first construction only, it
        /// also fills the static string resource and dependency fields. The DebuggerNonUserCode
        /// attribute here and on each builder below makes the debugger step over these methods.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_videocamera_configvideocamera_aspx() {
            string[] dependencies;
            // This is assigned on every construction, before the one-time check, because
            // AppRelativeVirtualPath is an instance property. It names this page's own .aspx file,
            // which also appears at index 4 of the dependency list.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/VideoCamera/ConfigVideoCamera.aspx";
            // The test reads the static flag. Once one instance has finished its constructor,
            // later instances find it true and skip the resource read and the whole array below.
            if ((global::ASP.panels_computer_assistants_videocamera_configvideocamera_aspx.@__initialized == false)) {
                // The resource is read through this instance but stored statically, so it reflects
                // the first instance to reach this line.
                global::ASP.panels_computer_assistants_videocamera_configvideocamera_aspx.@__stringResource = this.ReadStringResource();
                // The length must be the highest index used plus one. Indices here run from 0 to
                // 61. Adding a path therefore means raising 62 as well, or the extra assignment
                // throws IndexOutOfRangeException.
                dependencies = new string[62];
                // Entries list both markup files and their code-behind files. For example,
                // ConfigRowControl.ascx.cs is here and ConfigRowControl.ascx is at index 34. The
                // page's own .aspx.cs appears at index 31 and the Config.master markup at index
                // 59.
                dependencies[0] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[1] = "~/UserControls/BootstrapButton.ascx";
                dependencies[2] = "~/UserControls/Map/MapSwitchControl.ascx";
                dependencies[3] = "~/UserControls/Config/ApplicationStartStopControl.ascx";
                dependencies[4] = "~/Panels/Computer/Assistants/VideoCamera/ConfigVideoCamera.aspx";
                dependencies[5] = "~/UserControls/Map/MapDirectorControl.ascx.cs";
                dependencies[6] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx.cs";
                dependencies[7] = "~/UserControls/Map/MapControl.ascx";
                dependencies[8] = "~/UserControls/IconSelecterPopUp.ascx.cs";
                dependencies[9] = "~/UserControls/Slider.ascx";
                dependencies[10] = "~/UserControls/RoomAssign.ascx";
                dependencies[11] = "~/MasterPages/Config.master.cs";
                dependencies[12] = "~/UserControls/Map/MapMeteoControl.ascx";
                dependencies[13] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[14] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[15] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[16] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx.cs";
                dependencies[17] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[18] = "~/UserControls/Map/MapStandardControl.ascx.cs";
                dependencies[19] = "~/UserControls/Slider.ascx.cs";
                dependencies[20] = "~/UserControls/Map/MapControl.ascx.cs";
                dependencies[21] = "~/UserControls/IconSelecter.ascx";
                dependencies[22] = "~/UserControls/Config/IconChooserControl.ascx.cs";
                dependencies[23] = "~/UserControls/Map/MapSmallControl.ascx.cs";
                dependencies[24] = "~/UserControls/Button.ascx.cs";
                dependencies[25] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[26] = "~/UserControls/Config/IntegerControl.ascx.cs";
                dependencies[27] = "~/UserControls/Map/MapCelloControl.ascx.cs";
                dependencies[28] = "~/UserControls/Map/MapSwitchControl.ascx.cs";
                dependencies[29] = "~/UserControls/Map/MapStandardControl.ascx";
                dependencies[30] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[31] = "~/Panels/Computer/Assistants/VideoCamera/ConfigVideoCamera.aspx.cs";
                dependencies[32] = "~/UserControls/Config/ApplicationStartStopControl.ascx.cs";
                dependencies[33] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                dependencies[34] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[35] = "~/UserControls/Config/ConfigSubRowTextBoxControl.ascx.cs";
                dependencies[36] = "~/UserControls/RoomAssign.ascx.cs";
                dependencies[37] = "~/UserControls/Config/BoolControl.ascx.cs";
                dependencies[38] = "~/UserControls/Config/ImageSelectableGridControl.ascx";
                dependencies[39] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[40] = "~/UserControls/Config/ImageSelectableGridControl.ascx.cs";
                dependencies[41] = "~/UserControls/Map/MapSmallControl.ascx";
                dependencies[42] = "~/UserControls/Config/DateTimeControl.ascx";
                dependencies[43] = "~/UserControls/Button.ascx";
                dependencies[44] = "~/UserControls/Config/ConfigTabCommonControl.ascx.cs";
                dependencies[45] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[46] = "~/UserControls/Map/MapMeteoControl.ascx.cs";
                dependencies[47] = "~/UserControls/Config/PrgEditControl.ascx";
                dependencies[48] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[49] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx";
                dependencies[50] = "~/UserControls/Config/IntegerControl.ascx";
                dependencies[51] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx.cs";
                dependencies[52] = "~/UserControls/Map/MapCelloControl.ascx";
                dependencies[53] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[54] = "~/UserControls/Config/ConfigSubRowTextBoxControl.ascx";
                dependencies[55] = "~/UserControls/Config/IconChooserControl.ascx";
                dependencies[56] = "~/UserControls/Config/DateTimeControl.ascx.cs";
                dependencies[57] = "~/UserControls/Config/BoolControl.ascx";
                dependencies[58] = "~/UserControls/IconSelecter.ascx.cs";
                dependencies[59] = "~/MasterPages/Config.master";
                dependencies[60] = "~/UserControls/Map/MapDirectorControl.ascx";
                dependencies[61] = "~/UserControls/IconSelecterPopUp.ascx";
                // Hands the path array to GetWrappedFileDependencies and keeps its result in the
                // static field. The local array is not referenced again after this.
                global::ASP.panels_computer_assistants_videocamera_configvideocamera_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, so the flag only becomes true once both the string resource and the
                // dependency list have been stored.
                global::ASP.panels_computer_assistants_videocamera_configvideocamera_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Creates the general settings tab control. It is set to show the video server start/stop
        /// control and hide the house base manager one. Its tab caption and title come from the
        /// global Resource file.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__BuildControlConfigTabCommon() {
            global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__ctrl;
            // When HttpRuntime.WebObjectActivator is set, the control is requested from that
            // service provider, which lets the application supply instances itself. Otherwise it
            // is created with new. The same pattern repeats in every builder here except the list
            // items and the span.
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcommoncontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcommoncontrol_ascx))));
            }
            else {
                // Without an activator the control is constructed directly. Either path ends with
                // an instance of the same type, since the activator result is cast to it.
                @__ctrl = new global::ASP.usercontrols_config_configtabcommoncontrol_ascx();
            }
            // The control is stored in the inherited ConfigTabCommon member before it is
            // initialised or given an ID. Page code can then reach it through that member once
            // this method has run.
            this.ConfigTabCommon = @__ctrl;
            // InitializeAsUserControl ties the user control to this page before its ID and
            // settings are applied. The other user-control builders below keep the same order.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCommon";
            // These are two independent flags on the tab control: false for the house base manager
            // start/stop and true for the video server start/stop. What each flag does is decided
            // inside that control.
            @__ctrl.ShowHouseBaseManagerStartStop = false;
            @__ctrl.ShowVideoServerStartStop = true;
            // GetGlobalResourceObject looks up the key in the global Resource file for the current
            // UI culture and returns an object. Convert.ToString then turns it into the caption
            // using CurrentCulture, so the text follows the request's language.
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject(@"Resource", @"CONFIG_TAB_GENERAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject(@"Resource", @"CONFIG_COMMON_SETTINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the visualisation tab control. Unlike the general tab, it gets only an ID here,
        /// with no caption or flags set on it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__BuildControlConfigTabVisu() {
            global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx) (System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx();
            }
            // Stored in the inherited ConfigTabVisu member before InitializeAsUserControl, in the
            // same order used for the general tab.
            this.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisu";
            // The method returns the control without adding it anywhere. Placing it in a parent is
            // left to whoever calls this builder.
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first resolution choice, index 0 in the list. It pairs the value 0x0 with the
        /// AUTO caption, so this value keeps the same width-x-height shape as the fixed sizes even
        /// though both numbers are zero.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control6() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0x0";
            // The caption is looked up per request in the current UI culture, so the visible text
            // varies by language while the value stays 0x0.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_AUTO"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Index 1 in the list. Like every fixed choice, the value is width, a lowercase x, then
        /// height, with no spaces.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control7() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "128x96";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_SQCIF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control8() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "176x144";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_QCIF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control9() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "320x200";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_CGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control10() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "352x288";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_CIF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Index 5 in the list: 640 wide by 480 high, captioned by the VGA resource key.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control11() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "640x480";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_VGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control12() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "768x576";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_PAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control13() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "800x600";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_SVGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control14() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1024x768";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_XGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control15() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1280x720";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_HD720"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control16() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1680x1050";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_XSXGA_PLUS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Index 11 in the list. It comes before the 1600x1200 entry, so the choices are not
        /// ordered by width or by pixel count.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control17() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1920x1080";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_HD1080"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Index 12 in the list: 1600 wide by 1200 high. Although its width is smaller than the
        /// entry before it, it is placed after 1920x1080.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control18() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1600x1200";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_UXGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control19() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1920x1200";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_WUXGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control20() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2048x1536";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_QXGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control21() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2560x1440";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_HD2560"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control22() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2560x1600";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_WQXGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control23() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "3840x2160";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_QFHF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Index 18 in the list and the largest fixed size: 3840 by 2400, which is 9,216,000
        /// pixels.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control24() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "3840x2400";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_WQUXGA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the last choice, index 19. Its value is the bare separator x with no number on
        /// either side, which makes it the only value without digits. Its caption comes from the
        /// CONFIG_VIDEO_RESOLUTION_CHOICE_COSTUM key.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control25() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "x";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RESOLUTION_CHOICE_COSTUM"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the item collection passed in with 20 choices in a fixed order. An item's index is
        /// its position among these Add calls: 0 is 0x0, 5 is 640x480, and 19 is the bare x.
        /// Inserting a choice in the middle shifts the index of every item after it, which matters
        /// to any code that selects by index rather than by value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control6();
            // Add appends to the end of the collection, so the order of these calls alone decides
            // the order of the list.
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control7();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control8();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control9();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control10();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control11();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control12();
            @__ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control13();
            @__ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control14();
            @__ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.@__BuildControl__control15();
            @__ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.@__BuildControl__control16();
            @__ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12;
            // 1920x1080 goes in at index 11, ahead of 1600x1200 at index 12.
            @__ctrl12 = this.@__BuildControl__control17();
            @__ctrl.Add(@__ctrl12);
            System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.@__BuildControl__control18();
            @__ctrl.Add(@__ctrl13);
            System.Web.UI.WebControls.ListItem @__ctrl14;
            @__ctrl14 = this.@__BuildControl__control19();
            @__ctrl.Add(@__ctrl14);
            System.Web.UI.WebControls.ListItem @__ctrl15;
            @__ctrl15 = this.@__BuildControl__control20();
            @__ctrl.Add(@__ctrl15);
            System.Web.UI.WebControls.ListItem @__ctrl16;
            @__ctrl16 = this.@__BuildControl__control21();
            @__ctrl.Add(@__ctrl16);
            System.Web.UI.WebControls.ListItem @__ctrl17;
            @__ctrl17 = this.@__BuildControl__control22();
            @__ctrl.Add(@__ctrl17);
            System.Web.UI.WebControls.ListItem @__ctrl18;
            @__ctrl18 = this.@__BuildControl__control23();
            @__ctrl.Add(@__ctrl18);
            System.Web.UI.WebControls.ListItem @__ctrl19;
            @__ctrl19 = this.@__BuildControl__control24();
            @__ctrl.Add(@__ctrl19);
            System.Web.UI.WebControls.ListItem @__ctrl20;
            @__ctrl20 = this.@__BuildControl__control25();
            // The custom entry is added last, so it stays at index 19 unless choices are added
            // after it.
            @__ctrl.Add(@__ctrl20);
        }
        
        /// <summary>
        /// Creates the resolution list box. It applies the skin, sets size and postback behaviour,
        /// fills the 20 items, and only then subscribes ListBoxVideoResolutionChanged.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxVideoResolution() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            // Stored in the inherited ListBoxVideoResolution member before anything else is set on
            // it. Each time the enclosing template runs, this member is replaced with the new list
            // box.
            this.ListBoxVideoResolution = @__ctrl;
            // Sets this page as the list box's TemplateControl, because the list box is built
            // inside a template rather than added directly to the page's own tree.
            @__ctrl.TemplateControl = this;
            // Applies any style sheet theme skin for ListBox before the explicit Width, Rows and
            // SelectionMode below, so those explicit values override the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxVideoResolution";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            // With Rows set to 1 and single selection, the list shows one line at a time and lets
            // the user pick exactly one of the 20 choices.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // AutoPostBack posts back as soon as the selection changes. Because the list box sits
            // inside UpdatePanelVideoResolution, that postback can be sent as a partial update
            // that refreshes only the panel's content, provided the page has a ScriptManager.
            @__ctrl.AutoPostBack = true;
            // Items are added through the collection the list box owns, after the visual
            // properties are set.
            this.@__BuildControl__control5(@__ctrl.Items);
            // The handler is a method of this page class. ASP.NET calls it on a postback when the
            // posted selection differs from the one the list box last rendered.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxVideoResolutionChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the horizontal resolution text box, 50 pixels wide, and stores it in the
        /// inherited TextBoxVideoResH member. No text or validation is set on it here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxVideoResH() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxVideoResH = @__ctrl;
            // The skin is applied before the width, so the explicit 50-pixel width wins over any
            // skin width.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxVideoResH";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the vertical resolution text box, built the same way as TextBoxVideoResH. The
        /// span places it after the literal " x ".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxVideoResV() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxVideoResV = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxVideoResV";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the span that holds the two custom resolution text boxes. It is an
        /// HtmlGenericControl for the span tag, made with new rather than through the activator. It
        /// starts hidden by an inline style.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanCustomVideoRes() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanCustomVideoRes = @__ctrl;
            // TemplateControl is set to this page for the same reason as on the list box: the span
            // is created within a template.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "SpanCustomVideoRes";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(@"style", @"display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Children are added in reading order: whitespace, the horizontal box, the text " x ",
            // the vertical box, then " Pixel". When both boxes hold numbers, the rendered line
            // therefore reads like "640 x 480 Pixel".
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            // Building the text box here also stores it in TextBoxVideoResH, so that member always
            // points at the box inside the current span.
            @__ctrl1 = this.@__BuildControlTextBoxVideoResH();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@" x "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = this.@__BuildControlTextBoxVideoResV();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@" Pixel
                        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the resolution UpdatePanel's content into the container it is given: the list
        /// box, then the hidden custom span, separated by whitespace literals. It runs each time
        /// the ContentTemplate is instantiated, and each run creates fresh controls and reassigns
        /// the inherited members.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlListBoxVideoResolution();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlSpanCustomVideoRes();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                    "));
        }
        
        /// <summary>
        /// Creates the UpdatePanel that wraps the resolution controls. Its ContentTemplate points
        /// at __BuildControl__control4, so the list box and span are built when the panel
        /// instantiates that template, not when this method runs.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanelVideoResolution() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelVideoResolution = @__ctrl;
            @__ctrl.TemplateControl = this;
            // CompiledTemplateBuilder wraps the build method as an ITemplate. Setting it here
            // defers creating the children until the template is instantiated into a container.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control4);
            @__ctrl.ID = "UpdatePanelVideoResolution";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Content of the resolution config row: only the UpdatePanel, placed between
        /// whitespace literals, so the panel is created when the row instantiates this template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.@__BuildControlUpdatePanelVideoResolution();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
        }
        
        /// <summary>
        /// Creates the resolution row control, titled by the CONFIG_RESOLUTION resource key. Its
        /// Content template is assigned before InitializeAsUserControl, so the template is already
        /// set when the row is tied to the page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowVideoResolution() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            // Stored in the inherited ConfigRowVideoResolution member before the template and
            // initialisation, like the other user controls here.
            this.ConfigRowVideoResolution = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control3);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoResolution";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_RESOLUTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the BoolControl used for horizontal mirroring. Only its ID is set here, so its
        /// starting state is whatever that control has by default.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolFlipHorizontal() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolFlipHorizontal = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolFlipHorizontal";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Content of the horizontal mirror sub-row: only the BoolControl, placed
        /// between whitespace literals. BoolFlipHorizontal is therefore created and reassigned each
        /// time this template is instantiated.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control27(System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlBoolFlipHorizontal();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                    "));
        }
        
        /// <summary>
        /// Creates the horizontal mirror sub-row in the same order as the resolution row. The
        /// Content template is set first, then InitializeAsUserControl runs, then the ID and a
        /// title from the CONFIG_VIDEO_MIRROR_HORIZONTAL key are applied.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowFlipHorizontal() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider _wopts = System.Web.HttpRuntime.WebObjectActivator;
            if ((_wopts != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowFlipHorizontal = @__ctrl;
            // The template wraps __BuildControl__control27, so the BoolControl inside this sub-row
            // is built only when the sub-row instantiates its Content.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control27);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowFlipHorizontal";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MIRROR_HORIZONTAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
    }
}
