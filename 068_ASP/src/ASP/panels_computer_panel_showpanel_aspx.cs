#pragma warning disable 1591

namespace ASP {
    using System;
    
    
    /// <summary>
    ///panels_computer_panel_showpanel_aspx 的类
    ///</summary>
    public class panels_computer_panel_showpanel_aspx : global::Panels_Computer_Panel_ShowPanel, System.Web.IHttpHandler {

        /// <summary>
        /// Stays false until the first constructor call has filled the other two static fields.
        /// Every later instance sees true and reuses those shared values instead of reading the
        /// resource and building the dependency list again.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// Holds the opaque object returned by ReadStringResource. FrameworkInitialize passes it to
        /// SetStringResourcePointer, and the resource-based literal in MainForm reads its text
        /// through that pointer. Construction always comes before FrameworkInitialize, so the
        /// constructor fills this field before any instance builds its tree.
        /// </summary>
        private static object @__stringResource;

        /// <summary>
        /// Holds the sixteen dependency paths after GetWrappedFileDependencies has converted them.
        /// One copy is shared by all instances, and FrameworkInitialize attaches it to each new
        /// page through AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;

        /// <summary>
        /// panels_computer_panel_showpanel_aspx 类的构造函数。
        ///</summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_panel_showpanel_aspx() {
            // Runs on every construction, outside the one-time block. Each instance therefore gets
            // its own AppRelativeVirtualPath even when the static caches were filled by an earlier
            // instance.
            this.AppRelativeVirtualPath = global::StringResources.StringLookup.GetString(21332);
            // Only while __initialized is still false does construction read the string resource
            // and build the dependency list. After that the block is skipped and the cached static
            // values are reused.
            if ((global::ASP.panels_computer_panel_showpanel_aspx.@__initialized == false)) {
                // The inherited ReadStringResource result is kept as an untyped object. Nothing in
                // this class inspects it; it is only handed back to SetStringResourcePointer for
                // each request.
                global::ASP.panels_computer_panel_showpanel_aspx.@__stringResource = this.ReadStringResource();
                string[] dependencies;
                // The array length has to match the sixteen assignments that follow. Adding a
                // dependency without growing the array would throw IndexOutOfRangeException at
                // index 16 during the first construction.
                dependencies = new string[16];
                dependencies[0] = global::StringResources.StringLookup.GetString(21412);
                dependencies[1] = global::StringResources.StringLookup.GetString(21474);
                dependencies[2] = global::StringResources.StringLookup.GetString(21552);
                dependencies[3] = global::StringResources.StringLookup.GetString(21608);
                dependencies[4] = global::StringResources.StringLookup.GetString(21664);
                dependencies[5] = global::StringResources.StringLookup.GetString(21720);
                dependencies[6] = global::StringResources.StringLookup.GetString(21796);
                dependencies[7] = global::StringResources.StringLookup.GetString(21858);
                dependencies[8] = global::StringResources.StringLookup.GetString(21944);
                dependencies[9] = global::StringResources.StringLookup.GetString(21998);
                dependencies[10] = global::StringResources.StringLookup.GetString(22078);
                dependencies[11] = global::StringResources.StringLookup.GetString(22138);
                dependencies[12] = global::StringResources.StringLookup.GetString(22198);
                dependencies[13] = global::StringResources.StringLookup.GetString(22270);
                dependencies[14] = global::StringResources.StringLookup.GetString(22324);
                dependencies[15] = global::StringResources.StringLookup.GetString(22386);
                // Converts the plain path array into the form AddWrappedFileDependencies expects.
                // Because this happens inside the one-time block, the conversion runs once per
                // type rather than once per request.
                global::ASP.panels_computer_panel_showpanel_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is set last, after both static fields have been assigned. Later
                // instances that see it true therefore find both caches already populated.
                global::ASP.panels_computer_panel_showpanel_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Creates the Literal that sits inside the page title and stores it in PanelName. Any Text
        /// that server code gives PanelName is rendered right after the fixed title text. Only
        /// __BuildControlTitle calls this method.
        /// </summary>
        private System.Web.UI.WebControls.Literal __BuildControlPanelName() {
            System.Web.UI.WebControls.Literal __ctrl;
            // The chained assignment makes the inherited PanelName member and the local variable
            // refer to the same new Literal. Code that later works through PanelName changes the
            // control that is actually in the tree.
            this.PanelName = __ctrl = new System.Web.UI.WebControls.Literal();
            // The ID comes from StringLookup like every other ID here, so FindControl lookups have
            // to use that looked-up value.
            __ctrl.ID = global::StringResources.StringLookup.GetString(22456); 
            return __ctrl;
        }

        /// <summary>
        /// Builds the HtmlTitle with two children in this order: a fixed LiteralControl, then the
        /// PanelName literal. The rendered title is the fixed text directly followed by PanelName's
        /// text. The title gets no ID and is stored in no member, so code can reach it only through
        /// the head's Controls collection.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlTitle __BuildControlTitle() {
            System.Web.UI.HtmlControls.HtmlTitle __ctrl;
            __ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            // AddParsedSubObject on the IParserAccessor interface appends a child the way markup
            // parsing would. The order of these calls is the order in which the children render.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(22478)));
            global::System.Web.UI.WebControls.Literal __ctrl1;
            __ctrl1 = this.__BuildControlPanelName();
            __parser.AddParsedSubObject(__ctrl1);
            return __ctrl;
        }

        /// <summary>
        /// Builds the first HtmlLink in the head and stores it in AltaVioStyleSheet. Two attribute
        /// name and value pairs are set from StringLookup, and the address is set through the typed
        /// Href property.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlLink __BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink __ctrl;
            this.AltaVioStyleSheet = __ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            __ctrl.ID = global::StringResources.StringLookup.GetString(22522); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(22560), global::StringResources.StringLookup.GetString(22570));
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(22594), global::StringResources.StringLookup.GetString(22606));
            // Href is set through the HtmlLink property rather than SetAttribute, so server code
            // can read or replace the address through AltaVioStyleSheet.Href before the page
            // renders.
            __ctrl.Href = global::StringResources.StringLookup.GetString(22626); 
            return __ctrl;
        }

        /// <summary>
        /// Has the same shape as __BuildControlAltaVioStyleSheet but stores its link in
        /// AltaVioStyleDisableSelection and uses its own attribute pairs and Href.
        /// __BuildControlHead adds it after the first link, so it appears later in the head.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlLink __BuildControlAltaVioStyleDisableSelection() {
            System.Web.UI.HtmlControls.HtmlLink __ctrl;
            this.AltaVioStyleDisableSelection = __ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            __ctrl.ID = global::StringResources.StringLookup.GetString(22674); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(22734), global::StringResources.StringLookup.GetString(22744));
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(22768), global::StringResources.StringLookup.GetString(22780));
            __ctrl.Href = global::StringResources.StringLookup.GetString(22800); 
            return __ctrl;
        }

        /// <summary>
        /// Assembles the head from the HtmlHead, the title and the two links, in that order.
        /// __BuildControlTree calls this before it builds PageBody, so the head's contents come
        /// first in the output.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlHead __BuildControlHead() {
            System.Web.UI.HtmlControls.HtmlHead __ctrl;
            // HtmlHead(string) takes the tag name to render, here a looked-up string. The head is
            // not stored in a member. ASP.NET exposes it through Page.Header once it has been
            // initialized inside the tree.
            __ctrl = new System.Web.UI.HtmlControls.HtmlHead(global::StringResources.StringLookup.GetString(22874)); 
            global::System.Web.UI.HtmlControls.HtmlTitle __ctrl1;
            __ctrl1 = this.__BuildControlTitle();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The title is added before the links, so the rendered head starts with the title
            // followed by the two link elements.
            __parser.AddParsedSubObject(__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl2;
            __ctrl2 = this.__BuildControlAltaVioStyleSheet();
            __parser.AddParsedSubObject(__ctrl2);
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl3;
            __ctrl3 = this.__BuildControlAltaVioStyleDisableSelection();
            __parser.AddParsedSubObject(__ctrl3);
            return __ctrl;
        }

        /// <summary>
        /// Creates the first of three ScriptReference objects. Only Path is set, from StringLookup;
        /// Name and Assembly are left unset, so the ScriptManager locates the script by its path.
        /// </summary>
        private System.Web.UI.ScriptReference __BuildControlScriptReference1() {
            System.Web.UI.ScriptReference __ctrl;
            __ctrl = new System.Web.UI.ScriptReference();
            // The path is a looked-up string; whether it is app-relative or absolute is decided by
            // that value, not by this code.
            __ctrl.Path = global::StringResources.StringLookup.GetString(22886); 
            return __ctrl;
        }

        /// <summary>
        /// Creates the second ScriptReference, which has the same shape as the first and differs
        /// only in its looked-up Path.
        /// </summary>
        private System.Web.UI.ScriptReference __BuildControlScriptReference2() {
            System.Web.UI.ScriptReference __ctrl;
            __ctrl = new System.Web.UI.ScriptReference();
            __ctrl.Path = global::StringResources.StringLookup.GetString(22930); 
            return __ctrl;
        }

        /// <summary>
        /// Creates the third ScriptReference, which __BuildControlScripts adds last.
        /// </summary>
        private System.Web.UI.ScriptReference __BuildControlScriptReference3() {
            System.Web.UI.ScriptReference __ctrl;
            __ctrl = new System.Web.UI.ScriptReference();
            __ctrl.Path = global::StringResources.StringLookup.GetString(22986); 
            return __ctrl;
        }

        /// <summary>
        /// Fills the Scripts collection that __BuildControlMainScriptManager passes in. References
        /// are added in the order 1, 2, 3, and the ScriptManager emits script tags in collection
        /// order. A script that needs another one loaded first has to keep its later position.
        /// </summary>
        private void __BuildControlScripts(System.Web.UI.ScriptReferenceCollection __ctrl) {
            System.Web.UI.ScriptReference __ctrl1;
            __ctrl1 = this.__BuildControlScriptReference1();
            __ctrl.Add(__ctrl1);
            System.Web.UI.ScriptReference __ctrl2;
            __ctrl2 = this.__BuildControlScriptReference2();
            __ctrl.Add(__ctrl2);
            System.Web.UI.ScriptReference __ctrl3;
            __ctrl3 = this.__BuildControlScriptReference3();
            __ctrl.Add(__ctrl3);
        }

        /// <summary>
        /// Creates the page's single ScriptManager and stores it in MainScriptManager.
        /// EnablePartialRendering set to true lets UpdatePanel and UpdatePanelPic refresh through
        /// asynchronous postbacks. With it false, both panels would still render, but every
        /// postback, including each timer tick, would redraw the whole page.
        /// </summary>
        private System.Web.UI.ScriptManager __BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager __ctrl;
            this.MainScriptManager = __ctrl = new System.Web.UI.ScriptManager();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23036); 
            __ctrl.EnablePartialRendering = true;
            // Passes the manager's own Scripts collection, so the three references are registered
            // on this manager rather than on a separate collection.
            this.__BuildControlScripts(__ctrl.Scripts);
            return __ctrl;
        }

        /// <summary>
        /// Creates the PrgMode hidden field. Among the hidden fields built directly in MainForm, it
        /// is the only one whose initial value comes from StringLookup rather than the empty string
        /// literal. Its value is posted with every postback, so a value written on the client or by
        /// server code carries over to the next request.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlPrgMode() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.PrgMode = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23074); 
            __ctrl.Value = global::StringResources.StringLookup.GetString(23092); 
            return __ctrl;
        }

        /// <summary>
        /// Param1, like Param2 and Param3, starts as an empty string. A HiddenField posts its value
        /// back with the form, so whatever the browser puts in it is readable by the server click
        /// handlers on the next postback.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlParam1() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.Param1 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23098); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates Param2 with the same pattern as Param1: a member assignment, a looked-up ID and
        /// an empty initial value.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlParam2() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.Param2 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23114); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates Param3, the last of the three Param fields, which MainForm adds just before the
        /// ExtraParam fields.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlParam3() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.Param3 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23130); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam1, the first of nine ExtraParam hidden fields. All nine are built the
        /// same way: stored in their member, given a looked-up ID and started empty.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam1() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam1 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23146); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam2, built in the same way as ExtraParam1.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam2() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam2 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23154); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam3, built in the same way as ExtraParam1.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam3() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam3 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23162); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam4, built in the same way as ExtraParam1.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam4() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam4 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23170); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam5, built in the same way as ExtraParam1.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam5() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam5 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23178); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam6, built in the same way as ExtraParam1.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam6() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam6 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23186); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam7, built in the same way as ExtraParam1.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam7() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam7 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23194); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam8, built in the same way as ExtraParam1.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam8() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam8 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23202); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates ExtraParam9, the last ExtraParam field. MainForm adds it right before the four
        /// standard Buttons.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlExtraParam9() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.ExtraParam9 = __ctrl = new System.Web.UI.WebControls.HiddenField();
            __ctrl.ID = global::StringResources.StringLookup.GetString(23210); 
            __ctrl.Value = ""; 
            return __ctrl;
        }

        /// <summary>
        /// Creates SavePositionButton, a standard Button whose postback runs the inherited
        /// ClickSavePosition handler. ApplyStyleSheetSkin(this) is called before the ID and
        /// attribute are set. Any skin from a stylesheet theme therefore supplies defaults, and the
        /// values set afterward override them.
        /// </summary>
        private System.Web.UI.WebControls.Button __BuildControlSavePositionButton() {
            System.Web.UI.WebControls.Button __ctrl;
            this.SavePositionButton = __ctrl = new System.Web.UI.WebControls.Button();
            ((System.Web.UI.WebControls.WebControl)(__ctrl)).ApplyStyleSheetSkin(this);
            __ctrl.ID = global::StringResources.StringLookup.GetString(23218); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(23258), global::StringResources.StringLookup.GetString(23272));
            // The handler is attached while the tree is built, so it is already in place when
            // postback events are raised later in the page lifecycle.
            __ctrl.Click += new System.EventHandler(this.ClickSavePosition);
            return __ctrl;
        }

        /// <summary>
        /// Creates SaveResizeButton in the same pattern: skin first, then a looked-up ID and one
        /// attribute pair. Its Click runs ClickSaveResize.
        /// </summary>
        private System.Web.UI.WebControls.Button __BuildControlSaveResizeButton() {
            System.Web.UI.WebControls.Button __ctrl;
            this.SaveResizeButton = __ctrl = new System.Web.UI.WebControls.Button();
            ((System.Web.UI.WebControls.WebControl)(__ctrl)).ApplyStyleSheetSkin(this);
            __ctrl.ID = global::StringResources.StringLookup.GetString(23300); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(23336), global::StringResources.StringLookup.GetString(23350));
            __ctrl.Click += new System.EventHandler(this.ClickSaveResize);
            return __ctrl;
        }

        /// <summary>
        /// Creates NewElementButton in the same pattern as SavePositionButton. Its Click runs
        /// ClickNewElement.
        /// </summary>
        private System.Web.UI.WebControls.Button __BuildControlNewElementButton() {
            System.Web.UI.WebControls.Button __ctrl;
            this.NewElementButton = __ctrl = new System.Web.UI.WebControls.Button();
            ((System.Web.UI.WebControls.WebControl)(__ctrl)).ApplyStyleSheetSkin(this);
            __ctrl.ID = global::StringResources.StringLookup.GetString(23378); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(23414), global::StringResources.StringLookup.GetString(23428));
            __ctrl.Click += new System.EventHandler(this.ClickNewElement);
            return __ctrl;
        }

        /// <summary>
        /// Creates EditElementButton, the last of the four standard Buttons placed directly in
        /// MainForm. Its Click runs ClickEditElement.
        /// </summary>
        private System.Web.UI.WebControls.Button __BuildControlEditElementButton() {
            System.Web.UI.WebControls.Button __ctrl;
            this.EditElementButton = __ctrl = new System.Web.UI.WebControls.Button();
            ((System.Web.UI.WebControls.WebControl)(__ctrl)).ApplyStyleSheetSkin(this);
            __ctrl.ID = global::StringResources.StringLookup.GetString(23456); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(23494), global::StringResources.StringLookup.GetString(23508));
            __ctrl.Click += new System.EventHandler(this.ClickEditElement);
            return __ctrl;
        }

        /// <summary>
        /// Creates the usercontrols_button_ascx instance stored in ButtonEditPanel, sized 30 by 20.
        /// Opaque, Text, PressTextColor, TextSize and Tooltip come from StringLookup, and Click
        /// goes to ClickEdit. It is the only instance of this control type here that has no
        /// OnClientClick.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonEditPanel() {
            usercontrols_button_ascx __ctrl;
            // The instance is created with new rather than loaded from its markup file. The
            // InitializeAsUserControl(this.Page) call that follows attaches it to this page before
            // any of its properties are set.
            this.ButtonEditPanel = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(23536); 
            // Width and Height are plain integers assigned to the user control's own properties,
            // unlike the string-valued Opaque and TextSize.
            __ctrl.Width = 30;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(23570); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(23578); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(23588); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(23604); 
            __ctrl.Tooltip = global::StringResources.StringLookup.GetString(23612); 
            // ClickEdit runs when this user control raises its Click event. The wiring happens
            // only here, so a ButtonEditPanel built elsewhere would not reach the handler.
            __ctrl.Click += new System.EventHandler(this.ClickEdit);
            return __ctrl;
        }

        /// <summary>
        /// Wraps ButtonEditPanel in an HtmlGenericControl whose tag name, ID and one attribute come
        /// from StringLookup, with a literal before and after the button. Keeping the wrapper in
        /// DivButtonEditPanel lets server code hide or restyle the button and its surroundings as
        /// one unit.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonEditPanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonEditPanel = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(23652));
            __ctrl.ID = global::StringResources.StringLookup.GetString(23662); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(23702), global::StringResources.StringLookup.GetString(23716));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(23742)));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonEditPanel();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(23766)));
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonConvert at 80 by 20, the widest of these user-control buttons. Besides the
        /// usual looked-up properties it gets an OnClientClick string and a Tooltip, and its Click
        /// goes to ClickConvert.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonConvert() {
            usercontrols_button_ascx __ctrl;
            this.ButtonConvert = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(23782); 
            __ctrl.Width = 80;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(23812); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(23820); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(23848); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(23864); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(23872); 
            __ctrl.Tooltip = global::StringResources.StringLookup.GetString(24010); 
            __ctrl.Click += new System.EventHandler(this.ClickConvert);
            return __ctrl;
        }

        /// <summary>
        /// DivButtonConvert wraps ButtonConvert in the same literal, button, literal layout as
        /// DivButtonEditPanel, with its own tag, ID and attribute lookups.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonConvert() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonConvert = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(24050));
            __ctrl.ID = global::StringResources.StringLookup.GetString(24060); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(24096), global::StringResources.StringLookup.GetString(24110));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(24136)));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonConvert();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(24160)));
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonProgrammingMode at 30 by 20. It is the only user-control button here that
        /// sets Type and PressColor. It also has OnClientClick and Tooltip, and its Click goes to
        /// ClickPrg.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonProgrammingMode() {
            usercontrols_button_ascx __ctrl;
            this.ButtonProgrammingMode = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(24176); 
            __ctrl.Type = global::StringResources.StringLookup.GetString(24222); 
            __ctrl.Width = 30;
            __ctrl.Height = 20;
            __ctrl.PressColor = global::StringResources.StringLookup.GetString(24236); 
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(24252); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(24260); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(24270); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(24286); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(24294); 
            __ctrl.Tooltip = global::StringResources.StringLookup.GetString(24330); 
            __ctrl.Click += new System.EventHandler(this.ClickPrg);
            return __ctrl;
        }

        /// <summary>
        /// DivButtonProgrammingMode wraps ButtonProgrammingMode with the same three-child layout,
        /// so the button can be hidden or styled through the div.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonProgrammingMode() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonProgrammingMode = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(24366));
            __ctrl.ID = global::StringResources.StringLookup.GetString(24376); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(24428), global::StringResources.StringLookup.GetString(24442));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(24468)));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonProgrammingMode();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(24492)));
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonSaveConvert at 50 by 20, with OnClientClick and Tooltip from StringLookup.
        /// Its Click runs ClickSaveConvert.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonSaveConvert() {
            usercontrols_button_ascx __ctrl;
            this.ButtonSaveConvert = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(24508); 
            __ctrl.Width = 50;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(24546); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(24554); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(24576); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(24592); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(24600); 
            __ctrl.Tooltip = global::StringResources.StringLookup.GetString(24760); 
            __ctrl.Click += new System.EventHandler(this.ClickSaveConvert);
            return __ctrl;
        }

        /// <summary>
        /// DivButtonSaveConvert wraps ButtonSaveConvert between two literals. MainForm places it
        /// after the programming-mode div.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonSaveConvert() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonSaveConvert = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(24842));
            __ctrl.ID = global::StringResources.StringLookup.GetString(24852); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(24896), global::StringResources.StringLookup.GetString(24910));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(24936)));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonSaveConvert();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(24960)));
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonUndoConvert at 50 by 20, the same size as ButtonSaveConvert. It gets its
        /// own OnClientClick and Tooltip, and its Click runs ClickUndoConvert.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonUndoConvert() {
            usercontrols_button_ascx __ctrl;
            this.ButtonUndoConvert = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(24976); 
            __ctrl.Width = 50;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(25014); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(25022); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(25034); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(25050); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(25058); 
            __ctrl.Tooltip = global::StringResources.StringLookup.GetString(25234); 
            __ctrl.Click += new System.EventHandler(this.ClickUndoConvert);
            return __ctrl;
        }

        /// <summary>
        /// DivButtonUndoConvert wraps ButtonUndoConvert. It is the last of the five button divs
        /// added directly to MainForm.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonUndoConvert() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonUndoConvert = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(25312));
            __ctrl.ID = global::StringResources.StringLookup.GetString(25322); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(25366), global::StringResources.StringLookup.GetString(25380));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(25406)));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonUndoConvert();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(25430)));
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonPaste at 35 by 20 with an OnClientClick but no Tooltip. Its Click runs
        /// ClickPasteElements.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonPaste() {
            usercontrols_button_ascx __ctrl;
            this.ButtonPaste = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(25446); 
            __ctrl.Width = 35;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(25472); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(25480); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(25494); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(25510); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(25518); 
            __ctrl.Click += new System.EventHandler(this.ClickPasteElements);
            return __ctrl;
        }

        /// <summary>
        /// DivButtonPaste wraps ButtonPaste. Unlike the five earlier button divs, it is not added
        /// to MainForm directly but nested inside DivButtonsManipulate.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonPaste() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonPaste = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(25554));
            __ctrl.ID = global::StringResources.StringLookup.GetString(25564); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(25596), global::StringResources.StringLookup.GetString(25610));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(25636)));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonPaste();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(25660)));
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonCopy at 35 by 20 with OnClientClick and no Tooltip. Its Click runs
        /// ClickCopyElements. ButtonCopy, ButtonCut and ButtonDelete have no wrapper div of their
        /// own and share DivButtonCutCopyDelete.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonCopy() {
            usercontrols_button_ascx __ctrl;
            this.ButtonCopy = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(25676); 
            __ctrl.Width = 35;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(25700); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(25708); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(25720); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(25736); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(25744); 
            __ctrl.Click += new System.EventHandler(this.ClickCopyElements);
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonCut with the same size and property set as ButtonCopy. Its Click runs
        /// ClickCutElements.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonCut() {
            usercontrols_button_ascx __ctrl;
            this.ButtonCut = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(25794); 
            __ctrl.Width = 35;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(25816); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(25824); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(25834); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(25850); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(25858); 
            __ctrl.Click += new System.EventHandler(this.ClickCutElements);
            return __ctrl;
        }

        /// <summary>
        /// Creates ButtonDelete with the same size and property set as ButtonCopy. Its Click runs
        /// ClickDeleteElements.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonDelete() {
            usercontrols_button_ascx __ctrl;
            this.ButtonDelete = __ctrl = new usercontrols_button_ascx();
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = global::StringResources.StringLookup.GetString(25906); 
            __ctrl.Width = 35;
            __ctrl.Height = 20;
            __ctrl.Opaque = global::StringResources.StringLookup.GetString(25934); 
            __ctrl.Text = global::StringResources.StringLookup.GetString(25942); 
            __ctrl.PressTextColor = global::StringResources.StringLookup.GetString(25958); 
            __ctrl.TextSize = global::StringResources.StringLookup.GetString(25974); 
            __ctrl.OnClientClick = global::StringResources.StringLookup.GetString(25982); 
            __ctrl.Click += new System.EventHandler(this.ClickDeleteElements);
            return __ctrl;
        }

        /// <summary>
        /// Builds DivButtonCutCopyDelete holding copy, cut and delete in that order. A literal goes
        /// before, between and after them, four literals for three buttons. Hiding this div hides
        /// all three buttons together.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonCutCopyDelete() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonCutCopyDelete = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(26072));
            __ctrl.ID = global::StringResources.StringLookup.GetString(26082); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(26130), global::StringResources.StringLookup.GetString(26144));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26196)));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonCopy();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26220)));
            usercontrols_button_ascx __ctrl2;
            __ctrl2 = this.__BuildControlButtonCut();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26244)));
            usercontrols_button_ascx __ctrl3;
            __ctrl3 = this.__BuildControlButtonDelete();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26268)));
            return __ctrl;
        }

        /// <summary>
        /// Builds DivButtonsManipulate, which groups DivButtonPaste and DivButtonCutCopyDelete with
        /// literals around them. One member can then show or hide all four of those buttons, while
        /// each inner div can still be toggled on its own.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonsManipulate() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivButtonsManipulate = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(26284));
            __ctrl.ID = global::StringResources.StringLookup.GetString(26294); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(26338), global::StringResources.StringLookup.GetString(26352));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26458)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1;
            __ctrl1 = this.__BuildControlDivButtonPaste();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26474)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2;
            __ctrl2 = this.__BuildControlDivButtonCutCopyDelete();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26490)));
            return __ctrl;
        }

        /// <summary>
        /// Creates the Timer stored in AutoPostBack. Interval is in milliseconds, so 10000 means
        /// one tick every 10 seconds while the page is open. Each tick posts back and raises
        /// AutoPostBack_OnTick. The timer sits inside UpdatePanel's template, so its ticks are
        /// asynchronous postbacks that refresh that panel.
        /// </summary>
        private System.Web.UI.Timer __BuildControlAutoPostBack() {
            System.Web.UI.Timer __ctrl;
            // Controls built inside the UpdatePanel templates get TemplateControl set explicitly
            // to this page, as the next line does, so they treat this page as their containing
            // template.
            this.AutoPostBack = __ctrl = new System.Web.UI.Timer();
            ((System.Web.UI.Control)(__ctrl)).TemplateControl = this;
            __ctrl.ID = global::StringResources.StringLookup.GetString(26498); 
            __ctrl.Interval = 10000;
            // Tick uses the generic EventHandler<EventArgs> delegate, so AutoPostBack_OnTick must
            // accept (object, EventArgs).
            __ctrl.Tick += new System.EventHandler<System.EventArgs>(this.AutoPostBack_OnTick);
            return __ctrl;
        }

        /// <summary>
        /// Creates NumberOfRemainingRefreshs, a hidden field whose initial value comes from
        /// StringLookup. It sits inside UpdatePanel, so it is posted with each timer tick and
        /// re-rendered with each refresh of that panel. Server code can therefore change its value
        /// between ticks.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlNumberOfRemainingRefreshs() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.NumberOfRemainingRefreshs = __ctrl = new System.Web.UI.WebControls.HiddenField();
            ((System.Web.UI.Control)(__ctrl)).TemplateControl = this;
            __ctrl.ID = global::StringResources.StringLookup.GetString(26526); 
            __ctrl.Value = global::StringResources.StringLookup.GetString(26580); 
            return __ctrl;
        }

        /// <summary>
        /// Creates ContentWithinUpdatePanel with only a tag name and an ID and no children.
        /// Anything shown in it has to be added by server code, and it is redrawn whenever
        /// UpdatePanel refreshes.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlContentWithinUpdatePanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.ContentWithinUpdatePanel = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(26586));
            ((System.Web.UI.Control)(__ctrl)).TemplateControl = this;
            __ctrl.ID = global::StringResources.StringLookup.GetString(26596); 
            return __ctrl;
        }

        /// <summary>
        /// Template build method for UpdatePanel. It adds the timer, the NumberOfRemainingRefreshs
        /// field and the content div to the container it is given, with literals around them. The
        /// panel runs it when it instantiates its template, so AutoPostBack,
        /// NumberOfRemainingRefreshs and ContentWithinUpdatePanel are assigned at that point, not
        /// when __BuildControlUpdatePanel runs.
        /// </summary>
        private void __BuildControlUpdatePanelContent(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26648)));
            global::System.Web.UI.Timer __ctrl1;
            __ctrl1 = this.__BuildControlAutoPostBack();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26672)));
            global::System.Web.UI.WebControls.HiddenField __ctrl2;
            __ctrl2 = this.__BuildControlNumberOfRemainingRefreshs();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26696)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl3;
            __ctrl3 = this.__BuildControlContentWithinUpdatePanel();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26720)));
        }

        /// <summary>
        /// Creates UpdatePanel and gives it a CompiledTemplateBuilder that wraps
        /// __BuildControlUpdatePanelContent instead of adding children directly. No UpdateMode is
        /// set, so the panel keeps the default Always and re-renders on every asynchronous postback
        /// on the page.
        /// </summary>
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanel() {
            System.Web.UI.UpdatePanel __ctrl;
            this.UpdatePanel = __ctrl = new System.Web.UI.UpdatePanel();
            // The BuildTemplateMethod delegate takes a single Control argument, which matches the
            // signature of __BuildControlUpdatePanelContent.
            __ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControlUpdatePanelContent));
            __ctrl.ID = global::StringResources.StringLookup.GetString(26736); 
            return __ctrl;
        }

        /// <summary>
        /// Creates HiddenFieldPicHash with an ID but no initial value. It lives inside
        /// UpdatePanelPic's template, so its value is posted with every postback and is re-rendered
        /// only when that panel refreshes.
        /// </summary>
        private System.Web.UI.WebControls.HiddenField __BuildControlHiddenFieldPicHash() {
            System.Web.UI.WebControls.HiddenField __ctrl;
            this.HiddenFieldPicHash = __ctrl = new System.Web.UI.WebControls.HiddenField();
            ((System.Web.UI.Control)(__ctrl)).TemplateControl = this;
            __ctrl.ID = global::StringResources.StringLookup.GetString(26762); 
            return __ctrl;
        }

        /// <summary>
        /// Creates ContentWithinUpdatePanelPic, an empty container with only a tag name and an ID.
        /// It is the output area of UpdatePanelPic and is filled only by server code.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlContentWithinUpdatePanelPic() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.ContentWithinUpdatePanelPic = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(26802));
            ((System.Web.UI.Control)(__ctrl)).TemplateControl = this;
            __ctrl.ID = global::StringResources.StringLookup.GetString(26812); 
            return __ctrl;
        }

        /// <summary>
        /// Template build method for UpdatePanelPic. It adds HiddenFieldPicHash and then the
        /// content div, with literals around them. Both members are assigned only when
        /// UpdatePanelPic instantiates this template.
        /// </summary>
        private void __BuildControlUpdatePanelPicContent(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26870)));
            global::System.Web.UI.WebControls.HiddenField __ctrl1;
            __ctrl1 = this.__BuildControlHiddenFieldPicHash();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26894)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2;
            __ctrl2 = this.__BuildControlContentWithinUpdatePanelPic();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26918)));
        }

        /// <summary>
        /// Creates UpdatePanelPic, which also receives its content through a
        /// CompiledTemplateBuilder. Unlike UpdatePanel, it sets an explicit update mode.
        /// </summary>
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelPic() {
            System.Web.UI.UpdatePanel __ctrl;
            this.UpdatePanelPic = __ctrl = new System.Web.UI.UpdatePanel();
            __ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControlUpdatePanelPicContent));
            __ctrl.ID = global::StringResources.StringLookup.GetString(26934); 
            // With Conditional mode, this panel re-renders during an asynchronous postback only
            // when one of its own triggers or child controls causes it, or when server code calls
            // UpdatePanelPic.Update(). A timer tick, raised from the other panel, does not redraw
            // it by itself.
            __ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return __ctrl;
        }

        /// <summary>
        /// Builds the Content container holding both UpdatePanels, first UpdatePanel and then
        /// UpdatePanelPic, with literals around and between them. MainForm adds it after all the
        /// button groups.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlContent() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.Content = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(26966));
            __ctrl.ID = global::StringResources.StringLookup.GetString(26976); 
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(26994)));
            global::System.Web.UI.UpdatePanel __ctrl1;
            __ctrl1 = this.__BuildControlUpdatePanel();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27010)));
            global::System.Web.UI.UpdatePanel __ctrl2;
            __ctrl2 = this.__BuildControlUpdatePanelPic();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27030)));
            return __ctrl;
        }

        /// <summary>
        /// Builds DivHiddenIFrame with one attribute and a single literal child. It contains no
        /// server control, so its inner markup is fixed text taken from StringLookup.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivHiddenIFrame() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.DivHiddenIFrame = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(27038));
            __ctrl.ID = global::StringResources.StringLookup.GetString(27048); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(27082), global::StringResources.StringLookup.GetString(27096));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27124)));
            return __ctrl;
        }

        /// <summary>
        /// Builds MainForm and fills it in rendering order. The order is: ScriptManager, PrgMode,
        /// Param1 to Param3, ExtraParam1 to ExtraParam9, the four standard Buttons, the five button
        /// divs, DivButtonsManipulate, Content, a resource-based literal and DivHiddenIFrame.
        /// Literals sit between the children.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlForm __BuildControlMainForm() {
            System.Web.UI.HtmlControls.HtmlForm __ctrl;
            this.MainForm = __ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            __ctrl.ID = global::StringResources.StringLookup.GetString(27254); 
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27274)));
            global::System.Web.UI.ScriptManager __ctrl1;
            // The ScriptManager is added before every control that depends on it. If it were moved
            // after Content, the UpdatePanels and the Timer would initialize first and fail to
            // find a ScriptManager.
            __ctrl1 = this.__BuildControlMainScriptManager();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27282)));
            global::System.Web.UI.WebControls.HiddenField __ctrl2;
            __ctrl2 = this.__BuildControlPrgMode();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27290)));
            global::System.Web.UI.WebControls.HiddenField __ctrl3;
            __ctrl3 = this.__BuildControlParam1();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27298)));
            global::System.Web.UI.WebControls.HiddenField __ctrl4;
            __ctrl4 = this.__BuildControlParam2();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27306)));
            global::System.Web.UI.WebControls.HiddenField __ctrl5;
            __ctrl5 = this.__BuildControlParam3();
            __parser.AddParsedSubObject(__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27314)));
            global::System.Web.UI.WebControls.HiddenField __ctrl6;
            __ctrl6 = this.__BuildControlExtraParam1();
            __parser.AddParsedSubObject(__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27322)));
            global::System.Web.UI.WebControls.HiddenField __ctrl7;
            __ctrl7 = this.__BuildControlExtraParam2();
            __parser.AddParsedSubObject(__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27330)));
            global::System.Web.UI.WebControls.HiddenField __ctrl8;
            __ctrl8 = this.__BuildControlExtraParam3();
            __parser.AddParsedSubObject(__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27338)));
            global::System.Web.UI.WebControls.HiddenField __ctrl9;
            __ctrl9 = this.__BuildControlExtraParam4();
            __parser.AddParsedSubObject(__ctrl9);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27346)));
            global::System.Web.UI.WebControls.HiddenField __ctrl10;
            __ctrl10 = this.__BuildControlExtraParam5();
            __parser.AddParsedSubObject(__ctrl10);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27354)));
            global::System.Web.UI.WebControls.HiddenField __ctrl11;
            __ctrl11 = this.__BuildControlExtraParam6();
            __parser.AddParsedSubObject(__ctrl11);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27362)));
            global::System.Web.UI.WebControls.HiddenField __ctrl12;
            __ctrl12 = this.__BuildControlExtraParam7();
            __parser.AddParsedSubObject(__ctrl12);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27370)));
            global::System.Web.UI.WebControls.HiddenField __ctrl13;
            __ctrl13 = this.__BuildControlExtraParam8();
            __parser.AddParsedSubObject(__ctrl13);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27378)));
            global::System.Web.UI.WebControls.HiddenField __ctrl14;
            __ctrl14 = this.__BuildControlExtraParam9();
            __parser.AddParsedSubObject(__ctrl14);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27386)));
            global::System.Web.UI.WebControls.Button __ctrl15;
            __ctrl15 = this.__BuildControlSavePositionButton();
            __parser.AddParsedSubObject(__ctrl15);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27394)));
            global::System.Web.UI.WebControls.Button __ctrl16;
            __ctrl16 = this.__BuildControlSaveResizeButton();
            __parser.AddParsedSubObject(__ctrl16);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27402)));
            global::System.Web.UI.WebControls.Button __ctrl17;
            __ctrl17 = this.__BuildControlNewElementButton();
            __parser.AddParsedSubObject(__ctrl17);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27410)));
            global::System.Web.UI.WebControls.Button __ctrl18;
            __ctrl18 = this.__BuildControlEditElementButton();
            __parser.AddParsedSubObject(__ctrl18);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27418)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl19;
            __ctrl19 = this.__BuildControlDivButtonEditPanel();
            __parser.AddParsedSubObject(__ctrl19);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27602)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl20;
            __ctrl20 = this.__BuildControlDivButtonConvert();
            __parser.AddParsedSubObject(__ctrl20);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27618)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl21;
            __ctrl21 = this.__BuildControlDivButtonProgrammingMode();
            __parser.AddParsedSubObject(__ctrl21);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27634)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl22;
            __ctrl22 = this.__BuildControlDivButtonSaveConvert();
            __parser.AddParsedSubObject(__ctrl22);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27650)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl23;
            __ctrl23 = this.__BuildControlDivButtonUndoConvert();
            __parser.AddParsedSubObject(__ctrl23);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27666)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl24;
            __ctrl24 = this.__BuildControlDivButtonsManipulate();
            __parser.AddParsedSubObject(__ctrl24);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27694)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl25;
            __ctrl25 = this.__BuildControlContent();
            __parser.AddParsedSubObject(__ctrl25);
            // Creates a literal from the string resource at offset 0 with length 401, with the
            // third argument marking the text as ASCII-only. This works only because
            // FrameworkInitialize has already called SetStringResourcePointer before building the
            // tree.
            __parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(0, 401, true));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl26;
            __ctrl26 = this.__BuildControlDivHiddenIFrame();
            __parser.AddParsedSubObject(__ctrl26);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27706)));
            return __ctrl;
        }

        /// <summary>
        /// Builds PageDiv with three attribute pairs from StringLookup and MainForm as its only
        /// server child, placed between two literals.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlPageDiv() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.PageDiv = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(27718));
            __ctrl.ID = global::StringResources.StringLookup.GetString(27728); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(27746), global::StringResources.StringLookup.GetString(27772));
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(27820), global::StringResources.StringLookup.GetString(27846));
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(27894), global::StringResources.StringLookup.GetString(27916));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27960)));
            global::System.Web.UI.HtmlControls.HtmlForm __ctrl1;
            __ctrl1 = this.__BuildControlMainForm();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(27968)));
            return __ctrl;
        }

        /// <summary>
        /// Builds PageBody with two attribute pairs and PageDiv inside it. The full nesting is
        /// PageBody, then PageDiv, then MainForm, then everything else. Keeping it in a member lets
        /// server code change its attributes at run time.
        /// </summary>
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlPageBody() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            this.PageBody = __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(global::StringResources.StringLookup.GetString(27976));
            __ctrl.ID = global::StringResources.StringLookup.GetString(27988); 
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(28008), global::StringResources.StringLookup.GetString(28038));
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute(global::StringResources.StringLookup.GetString(28134), global::StringResources.StringLookup.GetString(28164));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(28194)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1;
            __ctrl1 = this.__BuildControlPageDiv();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(28202)));
            return __ctrl;
        }

        /// <summary>
        /// Adds the page's top-level children in this order: a literal, the head, a literal,
        /// PageBody and a final literal. FrameworkInitialize calls it with this page as the
        /// container.
        /// </summary>
        private void __BuildControlTree(panels_computer_panel_showpanel_aspx __ctrl) {
            // InitializeCulture runs before any control is created, so anything culture-dependent
            // that happens during building uses the culture it sets.
            this.InitializeCulture();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(28210)));
            global::System.Web.UI.HtmlControls.HtmlHead __ctrl1;
            __ctrl1 = this.__BuildControlHead();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(28562)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2;
            __ctrl2 = this.__BuildControlPageBody();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::StringResources.StringLookup.GetString(28570)));
        }

        /// <summary>
        /// Runs once per request before the page lifecycle starts. The steps go in this order: base
        /// setup, string resource pointer, control tree, file dependencies, request validation. The
        /// pointer has to be set before the tree is built, because the resource-based literal in
        /// MainForm reads from it.
        /// </summary>
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Points this instance at the string resource that the first constructor cached. The
            // second argument, 0, is passed along unchanged.
            this.SetStringResourcePointer(global::ASP.panels_computer_panel_showpanel_aspx.@__stringResource, 0);
            this.__BuildControlTree(this);
            // Attaches the shared, already wrapped dependency list to this instance, so the
            // conversion is not repeated per request.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_panel_showpanel_aspx.@__fileDependencies);
            // ValidateInput turns on request validation for this request. Form, query string and
            // cookie values read afterward are checked, and input judged dangerous raises
            // HttpRequestValidationException.
            this.Request.ValidateInput();
        }

        /// <summary>
        /// 自动生成的哈希值，用于表示源文件</summary>
        public override int GetTypeHashCode() {
            // A fixed constant. ASP.NET mixes this value into view state validation, so changing
            // it makes view state produced with the old value fail validation on postback.
            return 204111579;
        }

        /// <summary>
        ///处理传入的 HTTP 请求的 ProcessRequest 函数。
        ///</summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Hands the context to the inherited ProcessRequest. That call runs
            // FrameworkInitialize and then the page lifecycle, including the click, tick and other
            // handlers wired above.
            base.ProcessRequest(context);
        }
    }
}

#pragma warning restore 1591
