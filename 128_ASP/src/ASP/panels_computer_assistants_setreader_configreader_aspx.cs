/*
 * Builds an ASP.NET configuration page whose "cphMain" area holds seven tab controls. Among them
 * are a synchronisation tab, with a mode button and a status area that refreshes on its own, and a
 * security tab for generating and refreshing keys. FrameworkInitialize starts the chain: control0
 * sets the master page and registers control1 as the content template, control1 calls one builder
 * per tab, and each tab nests further template methods for its rows. The constructor fills three
 * static fields once per type, and FrameworkInitialize reads two of them on every request. Button
 * clicks are wired to handlers inherited from the base page class.
 */
namespace ASP {
    #line 1 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx.cs"
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Diagnostics;
    using System.Net.Sockets;
    using System.Diagnostics.Eventing.Reader;
    using AccessControl;
    
    #line default
    #line hidden
    
    #line 1 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx.cs"
    using Common;
    
    #line default
    #line hidden
    
    #line 2 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx.cs"
    using Config;
    
    #line default
    #line hidden
    
    #line 1 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
    using ASP;
    
    #line default
    #line hidden
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.SessionState;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    /// <summary>
    /// Derives from Panels_Computer_Assistants_SetReader_ConfigReader, which declares the control
    /// fields assigned below (ConfigTabCommon, LabelStatus, ButtonSync and the rest) and the four
    /// click handlers, none of which are defined in this class. Implementing IHttpHandler lets the
    /// runtime hand requests straight to ProcessRequest.
    /// </summary>
    public class panels_computer_assistants_setreader_configreader_aspx : global::Panels_Computer_Assistants_SetReader_ConfigReader, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static guard shared by every instance of this page type. It stays false until the first
        /// constructor has filled __stringResource and __fileDependencies, and later instances then
        /// skip that work.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Page string resource, read once in the constructor. FrameworkInitialize points each
        /// instance at it so that CreateResourceBasedLiteralControl can take literal markup out of
        /// it by offset and length.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped dependency list, built once from the 48-entry array in the constructor and
        /// attached to each instance in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        /// Runs for every page instance, so once per request. Only an instance that finds
        /// __initialized still false reads the resource and builds the dependency list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_setreader_configreader_aspx() {
            // First statement on every construction, before the virtual path or any static state
            // is touched; what it does is defined in the global_asax type.
            ASP.global_asax.ApplicationOnStart();
            // App-relative path of the markup this page was built from, set on each instance
            // before the one-time block below.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetReader/ConfigReader.aspx";
            // One-time setup. Both static fields must be filled before the flag turns true,
            // because FrameworkInitialize reads them without checking.
            if ((panels_computer_assistants_setreader_configreader_aspx.@__initialized == false)) {
                // Read before the dependency array is built. This object is later passed to
                // SetStringResourcePointer, and the literal in __BuildControl__control11 reads
                // offset 0 and length 492 from it.
                panels_computer_assistants_setreader_configreader_aspx.@__stringResource = this.ReadStringResource();
                string[] dependencies;
                // The size must equal the highest index written below plus one: indexes 0 through
                // 47 fill all 48 slots, so adding an entry means raising this count as well.
                dependencies = new string[48];
                // The first entries list the markup file and the user controls it embeds, the same
                // ones whose builders appear further down in this class.
                dependencies[0] = "Panels/Computer/Assistants/SetReader/ConfigReader.aspx";
                dependencies[1] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[2] = "~/UserControls/Config/ConfigRowCustomParametersControl.ascx";
                dependencies[3] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[6] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[7] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[8] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
                dependencies[9] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                // Code file of the base class, listed alongside the markup so it is part of the
                // same dependency set.
                dependencies[10] = "~/Panels/Computer/Assistants/SetReader/ConfigReader.aspx.cs";
                dependencies[11] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[12] = "~/UserControls/Config/ConfigRowCustomParametersControl.ascx";
                dependencies[13] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[14] = "~/UserControls/Button.ascx";
                dependencies[15] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[16] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[17] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[18] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
                dependencies[19] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                // The master page named here is the same one assigned to MasterPageFile in
                // __BuildControl__control0; the two must name the same file.
                dependencies[20] = "~/Default.Master";
                dependencies[21] = "bogp4uik6yufsu-dkeljt3xs";
                // From here on the entries are type names and .htm names rather than ~/ paths;
                // they go into the same array and are wrapped unchanged.
                dependencies[22] = "panels_computer_assistants_setreader_configreader_aspx";
                dependencies[23] = "usercontrols_config_configtabcommoncontrol_ascx";
                dependencies[24] = "pagestatesmanager1.htm";
                dependencies[25] = "configrowcontrol1.htm";
                dependencies[26] = "configrowcustomparameterscontrol1.htm";
                dependencies[27] = "configtabcommoncontrol1.htm";
                dependencies[28] = "configtabcontrol1.htm";
                dependencies[29] = "configtabfunctiondescriptioncontrol1.htm";
                dependencies[30] = "configtabinterfacecontrol1.htm";
                dependencies[31] = "configtabprgcontrol1.htm";
                dependencies[32] = "configtabvisualisationcontrol1.htm";
                dependencies[33] = "contentplaceholder1.htm";
                dependencies[34] = "usercontrols_config_configrowcontrol_ascx";
                dependencies[35] = "button5.htm";
                dependencies[36] = "configrowcontrol3.htm";
                dependencies[37] = "configrowcustomparameterscontrol2.htm";
                dependencies[38] = "configtabcontrol2.htm";
                dependencies[39] = "configtabcontrol3.htm";
                dependencies[40] = "literal5.htm";
                dependencies[41] = "configrowcontrol2.htm";
                dependencies[42] = "literal6.htm";
                dependencies[43] = "configtabcontrol5.htm";
                dependencies[44] = "configrowcontrol4.htm";
                dependencies[45] = "literal8.htm";
                dependencies[46] = "texbox1.htm";
                dependencies[47] = "configtabcontrol4.htm";
                // GetWrappedFileDependencies turns the string array into the object form that
                // AddWrappedFileDependencies accepts in FrameworkInitialize.
                panels_computer_assistants_setreader_configreader_aspx.@__fileDependencies = ((object)(this.GetWrappedFileDependencies(dependencies)));
                // Set last, so a true flag means both static fields above have already been
                // filled.
                panels_computer_assistants_setreader_configreader_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the first tab, ConfigTabCommon, and stores it in the inherited field so handler
        /// code can reach it. It is called once from __BuildControl__control1 when the cphMain
        /// content is instantiated, and it is the parameterless overload of a name also used by a
        /// template method further down.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcommoncontrol_ascx @__BuildControl__control15() {
            usercontrols_config_configtabcommoncontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabcommoncontrol_ascx();
            this.ConfigTabCommon = @__ctrl;
            // Every user-control builder in this class keeps the same order: create the control,
            // store the field, assign its Content template if it has one, initialise it against
            // the page, set the ID, then set properties.
            @__ctrl.InitializeAsUserControl(this.Page);
            // Right after the ID, this tab is given ShowHouseBaseManagerStartStop = false and
            // ShowAccAndSecStartStop = true; these are the only properties set on it here.
            @__ctrl.ID = "ConfigTabCommon";
            
            #line 26 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigTabCommon)(@__ctrl)).ShowHouseBaseManagerStartStop = false;
            
            #line default
            #line hidden
            
            #line 27 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigTabCommon)(@__ctrl)).ShowAccAndSecStartStop = true;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ConfigRowCustomParameters with its ShowInfoIfNoCustomParamsExist flag set to
        /// true. It is the first row of the synchronisation tab and is placed there by
        /// __BuildControl__control12.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcustomparameterscontrol_ascx @__BuildControl__control16() {
            usercontrols_config_configrowcustomparameterscontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcustomparameterscontrol_ascx();
            // Stored in the inherited field before initialisation, so the field already refers to
            // this instance when the row's own setup runs.
            this.ConfigRowCustomParameters = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCustomParameters";
            
            #line 47 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigRowCustomParametersControl)(@__ctrl)).ShowInfoIfNoCustomParamsExist = true;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ButtonSync, a 150 by 40 button labelled "Setup Base Manager" with 14px text, and
        /// subscribes the inherited ButtonSyncClicked handler to its Click event. It is reached
        /// only through the div from __BuildControl__control18, which lives in the Content template
        /// of ConfigRowSyncType. The field is therefore assigned here only when that template is
        /// instantiated.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control17() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonSync = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSync";
            
            #line 55 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Width = 150;
            
            #line default
            #line hidden
            
            #line 56 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Height = 40;
            
            #line default
            #line hidden
            
            #line 57 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Text = "Setup Base Manager";
            
            #line default
            #line hidden
            
            #line 58 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).TextSize = "14px";
            
            #line default
            #line hidden
            
            #line 59 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonSyncClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Wraps ButtonSync in a div with class "center". The whitespace literals before and after
        /// reproduce the markup's line breaks and indentation, so the rendered HTML keeps its
        /// layout.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control18() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "center");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line 50 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::UserControls_Button @__ctrl1;
            
            #line default
            #line hidden
            // Calling the button builder at this point means the ButtonSync field is assigned at
            // the moment this div is built, not earlier.
            @__ctrl1 = this.@__BuildControl__control17();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the ConfigRowSyncType row. It first adds static markup taken from
        /// the page string resource, then the centred ButtonSync div. It runs only when the row
        /// instantiates its template, and it depends on the resource pointer that
        /// FrameworkInitialize sets before the control tree is built.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control11(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Static markup of 492 characters starting at position 0 of the page string resource,
            // used in place of a string literal. The offset and length must fit the resource that
            // the constructor reads.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 492, false));
            
            #line 48 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            
            #line default
            #line hidden
            @__ctrl1 = this.@__BuildControl__control18();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        #line 1 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
        /// <summary>
        /// Builds the "Base Manager Mode" row with an empty subtitle. __BuildControl__control11 is
        /// registered as its Content template, so the row's inner markup and ButtonSync are created
        /// only when the row instantiates that template.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControl__control13() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowSyncType = @__ctrl;
            // The template is assigned before InitializeAsUserControl, so it is already in place
            // when the row is initialised against the page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSyncType";
            
            #line 41 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "Base Manager Mode";
            
            #line default
            #line hidden
            
            #line 42 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        /// <summary>
        /// Builds LabelStatus with class "tooltip". ApplyStyleSheetSkin applies the page's
        /// stylesheet theme first, so the ID and class set afterwards are not replaced by the skin.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control19() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            this.LabelStatus = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelStatus";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "tooltip");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ButtonUpdate, a "sync" symbol button in colour #729bd3 with the tooltip "Refresh
        /// status", wired to the inherited ButtonUpdateStatusClicked. Because it sits inside
        /// UpdatePanelStatus, whose ChildrenAsTriggers setting is left at its default, its
        /// postbacks count as coming from inside that panel.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control21() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonUpdate = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUpdate";
            
            #line 95 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Symbol = "sync";
            
            #line default
            #line hidden
            
            #line 96 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Color = "#729bd3";
            
            #line default
            #line hidden
            
            #line 97 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Tooltip = "Refresh status";
            
            #line default
            #line hidden
            
            #line 99 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonUpdateStatusClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// ContentTemplate of UpdatePanelStatus. It holds LabelStatus followed by ButtonUpdate, so
        /// both are rendered again together whenever the panel updates.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control20(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The leading and trailing literals only carry the markup's line breaks and
            // indentation and add no visible content.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 93 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            System.Web.UI.WebControls.Label @__ctrl1;
            
            #line default
            #line hidden
            @__ctrl1 = this.@__BuildControl__control19();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 94 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::UserControls_Button @__ctrl2;
            
            #line default
            #line hidden
            @__ctrl2 = this.@__BuildControl__control21();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Builds UpdatePanelStatus, with __BuildControl__control20 as its content template so the
        /// label and button are created inside the panel rather than beside it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControl__control22() {
            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            this.UpdatePanelStatus = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The template is assigned before UpdateMode and before the panel is placed in its
            // parent by the Control-taking __BuildControl__control19.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control20));
            @__ctrl.ID = "UpdatePanelStatus";
            
            #line 90 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            // In Conditional mode the panel is redrawn during a partial postback only when a
            // control inside it triggers that postback or code calls its Update method. Other
            // postbacks leave the status area unchanged.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Overload of the name __BuildControl__control19 that takes a Control. This one is the
        /// Content template of ConfigRowSyncStatus and only places UpdatePanelStatus inside it,
        /// while the parameterless overload builds LabelStatus. The BuildTemplateMethod delegate in
        /// __BuildControl__control36 binds to this one because of its signature.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control19(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 89 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            System.Web.UI.UpdatePanel @__ctrl1;
            
            #line default
            #line hidden
            @__ctrl1 = this.@__BuildControl__control22();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Builds the "Current Status" row with an empty subtitle. Its Content template is the
        /// Control-taking __BuildControl__control19, which nests the update panel, the status label
        /// and the refresh button.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControl__control36() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowSyncStatus = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control19));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSyncStatus";
            
            #line 85 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "Current Status";
            
            #line default
            #line hidden
            
            #line 86 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        /// <summary>
        /// Content template of the synchronisation tab. It adds three rows: custom parameters, Base
        /// Manager Mode, then Current Status. The order of the AddParsedSubObject calls is the
        /// order in which the rows render, so swapping two calls swaps the rows on screen.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 44 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::UserControls_Config_ConfigRowCustomParametersControl @__ctrl1;
            
            #line default
            #line hidden
            @__ctrl1 = this.@__BuildControl__control16();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 45 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::UserControls_Config_ConfigRowControl @__ctrl2;
            
            #line default
            #line hidden
            @__ctrl2 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 84 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::UserControls_Config_ConfigRowControl @__ctrl3;
            
            #line default
            #line hidden
            @__ctrl3 = this.@__BuildControl__control36();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Builds ConfigTabReader with Tab set to "Synchronisation" and __BuildControl__control12
        /// as its content. It is the second tab that __BuildControl__control1 adds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControl__control14() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabReader = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control12));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabReader";
            
            #line 176 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Tab = "Synchronisation";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// PlaceHolderKeys is created with no children, so it renders nothing until controls are
        /// added to it at run time. It sits in the security tab, ahead of the key generation row.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControl__control23() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            this.PlaceHolderKeys = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderKeys";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxNewKey. The 200-pixel width is set after ApplyStyleSheetSkin, so it takes
        /// precedence over any width coming from the stylesheet skin.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control25() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxNewKey = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxNewKey";
            
            #line 151 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds LabelError with classes "tooltip tooltip-left". It sits between the key text box
        /// and the Generate button in the key generation row.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control27() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            this.LabelError = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelError";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "tooltip tooltip-left");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ButtonNewKey, a 150 by 40 button labelled "Generate" and wired to the inherited
        /// ButtonNewKeyClicked. It has the same size as ButtonSync.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control29() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonNewKey = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonNewKey";
            
            #line 161 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Width = 150;
            
            #line default
            #line hidden
            
            #line 162 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Height = 40;
            
            #line default
            #line hidden
            
            #line 163 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Text = "Generate";
            
            #line default
            #line hidden
            
            #line 164 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonNewKeyClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Centred div holding ButtonNewKey, built the same way as the div that
        /// __BuildControl__control18 builds for ButtonSync.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control30() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "center");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line 158 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::UserControls_Button @__ctrl1;
            
            #line default
            #line hidden
            @__ctrl1 = this.@__BuildControl__control29();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// ButtonRefreshKeys is a standard WebControls.Button, not the Button user control used
        /// elsewhere on this page. It is styled through its class attribute "button_fixed ms-2" and
        /// raises Click through an ordinary postback. No Text is assigned to it in this method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControl__control31() {
            System.Web.UI.WebControls.Button @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Button();
            this.ButtonRefreshKeys = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonRefreshKeys";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "button_fixed ms-2");
            @__ctrl.Click += new System.EventHandler(this.ButtonRefreshKeysClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of ConfigRowNewKey. It adds, in this order, the text box, the error
        /// label, the centred Generate button and the refresh button.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control28(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 150 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            System.Web.UI.WebControls.TextBox @__ctrl1;
            
            #line default
            #line hidden
            @__ctrl1 = this.@__BuildControl__control25();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 155 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            System.Web.UI.WebControls.Label @__ctrl2;
            
            #line default
            #line hidden
            @__ctrl2 = this.@__BuildControl__control27();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 156 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            
            #line default
            #line hidden
            @__ctrl3 = this.@__BuildControl__control30();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 167 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            System.Web.UI.WebControls.Button @__ctrl4;
            
            #line default
            #line hidden
            @__ctrl4 = this.@__BuildControl__control31();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        #line 1 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
        /// <summary>
        /// Builds the "Key Generation" row with an empty subtitle, its Content filled by
        /// __BuildControl__control28 when the row instantiates it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControl__control24() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowNewKey = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control28));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowNewKey";
            
            #line 144 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "Key Generation";
            
            #line default
            #line hidden
            
            #line 145 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        /// <summary>
        /// Overload of __BuildControl__control15 that takes a Control. It is the content template
        /// of ConfigTabKeys and places PlaceHolderKeys above ConfigRowNewKey. The parameterless
        /// overload of the same name builds ConfigTabCommon, and the delegate in
        /// __BuildControl__control26 binds to this one by its signature.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control15(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 148 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            
            #line default
            #line hidden
            @__ctrl1 = this.@__BuildControl__control23();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line 143 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::UserControls_Config_ConfigRowControl @__ctrl2;
            
            #line default
            #line hidden
            @__ctrl2 = this.@__BuildControl__control24();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Builds ConfigTabKeys with Tab set to "Security". It is the third tab that
        /// __BuildControl__control1 adds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControl__control26() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabKeys = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control15));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabKeys";
            
            #line 180 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Tab = "Security";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// This builder and the three after it create the visualisation, program, interface and
        /// function description tabs. Each gets only its field and its ID; no Content template or
        /// properties are assigned to them here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabvisualisationcontrol_ascx @__BuildControl__control32() {
            usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabvisualisationcontrol_ascx();
            this.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisu";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabprgcontrol_ascx @__BuildControl__control33() {
            usercontrols_config_configtabprgcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabprgcontrol_ascx();
            this.ConfigTabPrg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabPrg";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabinterfacecontrol_ascx @__BuildControl__control34() {
            usercontrols_config_configtabinterfacecontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabinterfacecontrol_ascx();
            this.ConfigTabInterface = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabInterface";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__BuildControl__control35() {
            usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            this.ConfigTabFunctionDesc = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabFunctionDesc";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content for the master page's "cphMain" area. It adds the seven tabs in display order:
        /// common, synchronisation, security, visualisation, program, interface, function
        /// description. Each local is typed as UserControl, but each builder returns and stores the
        /// concrete control type in its inherited field.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control1(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line 21 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.UserControl @__ctrl1;
            
            #line default
            #line hidden
            // The parameterless builder is the one called here; it returns the ConfigTabCommon
            // control, which is different from the security tab's template method of the same
            // name.
            @__ctrl1 = this.@__BuildControl__control15();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            
            #line 38 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.UserControl @__ctrl2;
            
            #line default
            #line hidden
            // The synchronisation tab's rows, including the update panel, are built only when this
            // tab instantiates its Content template.
            @__ctrl2 = this.@__BuildControl__control14();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            
            #line 137 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.UserControl @__ctrl3;
            
            #line default
            #line hidden
            @__ctrl3 = this.@__BuildControl__control26();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            
            #line 176 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.UserControl @__ctrl4;
            
            #line default
            #line hidden
            @__ctrl4 = this.@__BuildControl__control32();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            
            #line 185 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.UserControl @__ctrl5;
            
            #line default
            #line hidden
            @__ctrl5 = this.@__BuildControl__control33();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line 199 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.UserControl @__ctrl6;
            
            #line default
            #line hidden
            @__ctrl6 = this.@__BuildControl__control34();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            
            #line 201 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            global::System.Web.UI.UserControl @__ctrl7;
            
            #line default
            #line hidden
            @__ctrl7 = this.@__BuildControl__control35();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control0(panels_computer_assistants_setreader_configreader_aspx @__ctrl) {
            // Root build step, run on the page object itself. MasterPageFile is assigned during
            // FrameworkInitialize, before the master page is applied later in the lifecycle.
            @__ctrl.MasterPageFile = "~/Default.Master";
            
            #line 19 "/BaseManagerSync/700005/WebInterfaces/Panels/Computer/Assistants/SetReader/ConfigReader.aspx"
            
            #line default
            #line hidden
            
            #line hidden
            #line default
            #line hidden
            // Culture is set up before the content template is registered and before any tab is
            // built.
            this.InitializeCulture();
            // Registers __BuildControl__control1 under "cphMain". The name has to match a
            // ContentPlaceHolder ID in Default.Master, because ASP.NET rejects content that has no
            // matching placeholder in the master.
            this.AddContentTemplate("cphMain", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control1)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The only direct child added to the page itself is a trailing line-break literal;
            // everything visible arrives through the cphMain content template.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Per-request setup, called by the page framework on each instance.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // The base setup runs first, before any of this page's own state is attached.
            base.FrameworkInitialize();
            // Must come before the control tree is built, since the resource-based literal in
            // __BuildControl__control11 reads from this pointer.
            this.SetStringResourcePointer(panels_computer_assistants_setreader_configreader_aspx.@__stringResource, 0);
            this.@__BuildControl__control0(this);
            // Attaches the shared dependency object prepared once in the constructor.
            this.AddWrappedFileDependencies(panels_computer_assistants_setreader_configreader_aspx.@__fileDependencies);
            // Turns on request validation for this page, so form, query string and cookie values
            // are checked when they are first read. Input judged dangerous raises an
            // HttpRequestValidationException instead of reaching the handlers.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed number for this page type, which the page framework uses to tell page
        /// types apart, for example when checking view state that is posted back. The value must be
        /// the same for every instance.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -275347253;
        }
        
        /// <summary>
        /// IHttpHandler entry point. It passes the request straight to Page.ProcessRequest, which
        /// calls FrameworkInitialize and then runs the page lifecycle events.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
