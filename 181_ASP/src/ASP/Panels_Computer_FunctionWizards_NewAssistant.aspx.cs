/*
 * Builds the whole control tree of the script assistant page in code when the framework
 * initializes it. FrameworkInitialize calls BuildPage, which chains builders from the head and
 * form down through the popup frame, the content panel, both tabs and the popups. Each builder
 * creates controls, stores them in fields inherited from the base page, and hands them to
 * AddChildren with the literal markup between them. Sections under UpdatePanels are built later
 * through CompiledTemplateBuilder delegates, so their fields stay null until the panel
 * instantiates its template. A static string resource is read once and registered first, because
 * the resource-based literal controls read their markup from it.
 */
using System;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace ASP
{
    /// <summary>
    /// Layout of the script assistant page: a dual view with the assistant tab and the
    /// professional tab, the function categories, the script textbox and the popups.
    /// </summary>
    public class panels_computer_functionwizards_newassistant_aspx
        : global::Panels_Computer_FunctionWizards_NewAssistant, System.Web.IHttpHandler
    {
        /// <summary>
        /// Static, so it is shared by every instance of this page in the application domain. It is
        /// set after the first constructor has read the string resource, and later instances skip
        /// the read.
        /// </summary>
        private static bool initialized;
        /// <summary>
        /// Cached string resource returned by ReadStringResource. FrameworkInitialize passes it to
        /// SetStringResourcePointer so that CreateResourceBasedLiteralControl can cut markup out of
        /// it by offset and length.
        /// </summary>
        private static object stringResource;

        public panels_computer_functionwizards_newassistant_aspx()
        {
            AppRelativeVirtualPath = "~/Panels/Computer/FunctionWizards/NewAssistant.aspx";
            // Only the first constructed instance calls ReadStringResource. Every later instance
            // reuses the cached object.
            if (!initialized)
            {
                stringResource = ReadStringResource();
                initialized = true;
            }
        }

        /// <summary>
        /// The order matters. The resource pointer has to be set before BuildPage, because
        /// BuildPage and its builders call CreateResourceBasedLiteralControl. ValidateInput runs
        /// after the tree is built and turns on request validation for the form, query string and
        /// cookie collections when they are next read.
        /// </summary>
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            SetStringResourcePointer(stringResource, 0);
            BuildPage();
            Request.ValidateInput();
        }

        #region Helpers

        /// <summary>
        /// Adds the given children to the parent; strings become literal controls.
        /// </summary>
        private static void AddChildren(Control parent, params object[] children)
        {
            // AddParsedSubObject is an explicit interface member of Control, so it can only be
            // reached through an IParserAccessor reference. Children are added in argument order,
            // and that order is the order in which they render.
            IParserAccessor accessor = parent;
            foreach (object child in children)
            {
                // A string child is wrapped in a LiteralControl, and any other child is passed
                // through unchanged. For example, AddChildren(title, "text") gives the title one
                // literal child.
                string text = child as string;
                accessor.AddParsedSubObject(text != null ? new LiteralControl(text) : child);
            }
        }

        /// <summary>
        /// Looks the key up in the global resource class "Resource" for the current UI culture. If
        /// the key is missing, the lookup yields null and Convert.ToString turns it into an empty
        /// string, so callers never receive null.
        /// </summary>
        private string Resource(string key)
        {
            return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
        }

        /// <summary>
        /// Creates a &lt;link rel="stylesheet"&gt; element. The app-relative href that starts with
        /// "~" is left to HtmlLink to resolve into a client URL when the page renders.
        /// </summary>
        private static HtmlLink CreateStylesheet(string href)
        {
            HtmlLink link = new HtmlLink();
            link.Attributes["rel"] = "stylesheet";
            link.Attributes["type"] = "text/css";
            link.Href = href;
            return link;
        }

        /// <summary>
        /// Creates an 80x80 half-transparent loading animation. Absolute positioning with zero
        /// offsets on all four sides and auto margins centres it inside its nearest positioned
        /// ancestor. BuildMainContent creates two of these with different IDs.
        /// </summary>
        private static HtmlImage CreateLoadingImage(string id)
        {
            HtmlImage image = new HtmlImage();
            image.ID = id;
            image.Alt = "";
            image.Src = "~/Theme/Symbols/loading_animated.gif";
            image.Attributes["style"] = "width: 80px; height: 80px; opacity: 0.5; margin: auto; position: absolute; top: 0; left: 0; bottom: 0; right: 0;";
            return image;
        }

        /// <summary>
        /// InitializeAsUserControl ties a directly constructed user control to this page so that
        /// its own initialization runs as it would for a declared control. The method is generic so
        /// callers get the concrete type back and can set type-specific properties such as Symbol
        /// or IsLast.
        /// </summary>
        private T InitUserControl<T>(T control, string id) where T : UserControl
        {
            control.InitializeAsUserControl(Page);
            control.ID = id;
            return control;
        }

        private usercontrols_button_ascx CreateButton(string id)
        {
            return InitUserControl(new usercontrols_button_ascx(), id);
        }

        private usercontrols_functionwizard_functionpagecontrol_ascx CreateFunctionPage(string id)
        {
            return InitUserControl(new usercontrols_functionwizard_functionpagecontrol_ascx(), id);
        }

        /// <summary>
        /// Wraps one function page control in a &lt;table&gt; inside a View. The views it returns
        /// become the pages of the CategoryPages MultiView.
        /// </summary>
        private static View CreateCategoryView(string id, Control functionPage)
        {
            View view = new View();
            view.ID = id;
            AddChildren(view,
                "\r\n                                        <table>\r\n                                            ",
                functionPage,
                "\r\n                                        </table>\r\n                                    ");
            return view;
        }

        /// <summary>
        /// Creates a hidden, read-only, 20-row multi-line box. At 48.5% width each, the two boxes
        /// built this way for one shared div take 97% together.
        /// </summary>
        private TextBox CreateReadOnlyScriptBox(string id)
        {
            TextBox box = new TextBox();
            // The page's stylesheet skin is applied before the explicit property settings, so
            // those settings override anything the skin sets for the same properties.
            box.ApplyStyleSheetSkin(this);
            box.ID = id;
            box.ReadOnly = true;
            box.Rows = 20;
            box.TextMode = TextBoxMode.MultiLine;
            box.Visible = false;
            box.Width = Unit.Percentage(48.5);
            return box;
        }

        #endregion

        #region Page

        /// <summary>
        /// Sets the page-level options and then builds the whole tree under the page.
        /// </summary>
        private void BuildPage()
        {
            Title = "";
            MaintainScrollPositionOnPostBack = true;
            EnableEventValidation = false;
            EnableViewState = true;
            // Runs before any builder, so every Resource lookup made while building uses the
            // culture chosen here.
            InitializeCulture();

            // BuildHead and BuildMainForm are evaluated as arguments before AddChildren runs. The
            // head and form subtrees therefore exist before they are attached, except for the
            // parts built lazily through templates.
            AddChildren(this,
                "\r\n\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n<html xmlns=\"http://www.w3.org/1999/xhtml\">\r\n",
                BuildHead(),
                "\r\n<body class=\"halfTransparent\" style=\"overflow-y: hidden !important; background-color: #041823 \">\r\n\r\n",
                BuildMainForm(),
                "\r\n</body>\r\n</html>");
        }

        private HtmlHead BuildHead()
        {
            // Adds the document title first, then the stylesheet links.
            HtmlHead head = new HtmlHead("head");
            HtmlTitle title = new HtmlTitle();
            AddChildren(title, "altaVio");

            // The links render in this order, and that order is the CSS cascade order: a later
            // sheet overrides an earlier one for rules of equal specificity.
            AddChildren(head,
                title,
                CreateStylesheet("~/css/altavio.css?rev16382"),
                CreateStylesheet("~/css/altavio-icons.css?rev16382"),
                CreateStylesheet("~/css/altavio-assistant.css?rev16382"),
                CreateStylesheet("~/css/altavio-disable-selection.css?rev16382"),
                CreateStylesheet("~/css/jquery.tooltipster/tooltipster.css?rev16382"),
                CreateStylesheet("~/css/altavio-functions.css?rev16382"),
                CreateStylesheet("~/css/bootstrap/bootstrap.css?rev16382"),
                CreateStylesheet("~/css/altavio-bootstrap.css?rev16382"));
            return head;
        }

        private HtmlForm BuildMainForm()
        {
            // The scripts are registered and emitted in list order, so jQuery loads before the
            // jQuery UI, touch and tooltip plugins that depend on it.
            MainScriptManager = new ScriptManager();
            MainScriptManager.ID = "MainScriptManager";
            MainScriptManager.Scripts.Add(new ScriptReference { Path = "~/scripts/jquery/jquery-2.1.4.min.js" });
            MainScriptManager.Scripts.Add(new ScriptReference { Path = "~/scripts/altavio.js?rev16382" });
            MainScriptManager.Scripts.Add(new ScriptReference { Path = "~/scripts/jquery.ui/jquery-ui.min-1.11.4.js" });
            MainScriptManager.Scripts.Add(new ScriptReference { Path = "~/scripts/jquery.ui/jquery.ui.touch-punch.min.js?rev16382" });
            MainScriptManager.Scripts.Add(new ScriptReference { Path = "~/scripts/jquery.tooltipster/jquery.tooltipster.min.js?rev16382" });
            MainScriptManager.Scripts.Add(new ScriptReference { Path = "~/scripts/altavio-scriptAssistant.js?rev16382" });

            UpdatePanelMain = new UpdatePanel();
            // BuildMainContent is not called here. It runs when the UpdatePanel instantiates its
            // content template, and only then are hidScroll, the loading images and the popup
            // frame created.
            UpdatePanelMain.ContentTemplate = new CompiledTemplateBuilder(BuildMainContent);
            UpdatePanelMain.ID = "UpdatePanelMain";

            MainForm = new HtmlForm();
            MainForm.ID = "MainForm";
            // The ScriptManager is added inside the form ahead of the UpdatePanel, because an
            // UpdatePanel requires a ScriptManager on the page.
            AddChildren(MainForm, "\r\n", MainScriptManager, "\r\n\r\n\r\n", UpdatePanelMain, "\r\n");
            return MainForm;
        }

        /// <summary>
        /// Fills the main UpdatePanel with the following, in this order: the scroll hidden field, a
        /// markup chunk from the string resource, the first loading image, a fixed centred overlay
        /// with the second loading image, and the popup frame.
        /// </summary>
        private void BuildMainContent(Control container)
        {
            hidScroll = new HiddenField();
            hidScroll.ID = "hidScroll";

            AniamtedLoading = CreateLoadingImage("AniamtedLoading");
            Img1 = CreateLoadingImage("Img1");

            AddChildren(container,
                "\r\n\r\n",
                hidScroll,
                CreateResourceBasedLiteralControl(11380, 257, true),
                AniamtedLoading,
                "\r\n</div>\r\n\r\n\r\n<div id=\"OnlyLoading\" class=\"OnlyLoading\" style=\"display: none; z-index: 9999999; height: 80px; width: 80px; position: fixed; background-color: transparent; margin: auto; top: 0; left: 0; bottom: 0; right: 0;\">\r\n    ",
                Img1,
                "\r\n</div>\r\n\r\n",
                BuildPopupFrame(),
                "\r\n");
        }

        /// <summary>
        /// Creates the outer popup container, with the title strip first and the scrolling content
        /// panel after it.
        /// </summary>
        private HtmlGenericControl BuildPopupFrame()
        {
            popup_frameDual = new HtmlGenericControl("div");
            popup_frameDual.Attributes["class"] = "popup_frameDual";
            popup_frameDual.ID = "popup_frameDual";
            AddChildren(popup_frameDual, "\r\n", BuildPopupTitle(), "\r\n", BuildContent(), "\r\n");
            return popup_frameDual;
        }

        /// <summary>
        /// Creates the title and time labels inside a fixed strip at the top of the popup.
        /// </summary>
        private HtmlGenericControl BuildPopupTitle()
        {
            TitleLabel = new Label();
            TitleLabel.ApplyStyleSheetSkin(this);
            TitleLabel.ID = "TitleLabel";

            TimeLabel = new Label();
            TimeLabel.ApplyStyleSheetSkin(this);
            TimeLabel.ID = "TimeLabel";
            // Because view state is off, any text set on TimeLabel in code is not kept across
            // postbacks and has to be assigned again on each request.
            TimeLabel.EnableViewState = false;

            popup_title = new HtmlGenericControl("div");
            popup_title.Attributes["class"] = "popup_title";
            popup_title.ID = "popup_title";
            // Fixed at the top with z-index -1, so the content layered after it draws over the
            // strip.
            popup_title.Attributes["style"] = "background-color: transparent; padding-bottom: 25px; top: 0; position: fixed; z-index: -1;";
            AddChildren(popup_title,
                "\r\n    ", TitleLabel,
                "\r\n\r\n    \r\n    <br/>\r\n    ", TimeLabel,
                "\r\n\r\n");
            return popup_title;
        }

        /// <summary>
        /// Builds the popup body in this order: the tab menu in a fixed top-right corner, the tab
        /// MultiView, a 40px fixed spacer at the bottom, the bottom button bar, and a closing
        /// resource chunk.
        /// </summary>
        private Panel BuildContent()
        {
            content = new Panel();
            content.ApplyStyleSheetSkin(this);
            content.Attributes["style"] = "-webkit-position: relative; -webkit-overflow-scrolling: auto;";
            content.CssClass = "popup_body";
            content.ID = "content";
            AddChildren(content,
                "\r\n\r\n\r\n\r\n\r\n<div style=\"right: 5px; top: 5px; position: fixed; text-align: right; z-index: 0;\">\r\n    ",
                BuildDualView(),
                "\r\n</div>\r\n\r\n",
                BuildMultiView(),
                "\r\n\r\n\r\n<div style=\"width: 100%; height: 40px; z-index: 50; bottom: 0; position: fixed\"></div>\r\n",
                BuildBottomButtons(),
                CreateResourceBasedLiteralControl(594, 10786, true));
            return content;
        }

        #endregion

        #region Tabs

        /// <summary>
        /// Builds the two-item tab menu. Item values "0" and "1" follow the order of Tab1 and Tab2
        /// in MultiView1, and the first item starts selected to match ActiveViewIndex 0.
        /// </summary>
        private Menu BuildDualView()
        {
            DualView = new Menu();
            DualView.ApplyStyleSheetSkin(this);
            DualView.ID = "DualView";
            DualView.Width = Unit.Percentage(100);
            DualView.Height = Unit.Pixel(45);
            DualView.Orientation = Orientation.Horizontal;
            DualView.CssClass = "menuTab roundedMenu flexcontainer";
            DualView.BorderWidth = Unit.Pixel(0);
            // The RGB value (4, 24, 35) equals hex 04 18 23, the same as the body background
            // #041823, so the menu blends into the page.
            DualView.BackColor = System.Drawing.Color.FromArgb(4, 24, 35);
            DualView.Font.Size = new FontUnit(Unit.Point(12));
            DualView.Attributes["StaticMenuStyle"] = "float:right;border-radius:5px;";
            DualView.StaticEnableDefaultPopOutImage = false;

            DualView.Items.Add(new MenuItem { Selected = true, Value = "0", Text = Resource("ASSISTANT_BUTTON_ASSISTANT") });
            DualView.Items.Add(new MenuItem { Value = "1", Text = Resource("ASSISTANT_BUTTON_PROFESSIONAL_MODE") });

            // A click is handled by AssistantMenu_OnMenuItemClick, which the base page provides.
            DualView.MenuItemClick += AssistantMenu_OnMenuItemClick;
            return DualView;
        }

        /// <summary>
        /// Tab1 is added first and Tab2 second, so ActiveViewIndex 0 opens the assistant tab. The
        /// whitespace literals between the views are passed to the MultiView, which discards
        /// literal controls instead of adding them as children.
        /// </summary>
        private MultiView BuildMultiView()
        {
            MultiView1 = new MultiView();
            MultiView1.ID = "MultiView1";
            MultiView1.ActiveViewIndex = 0;
            AddChildren(MultiView1, "\r\n", BuildTab1(), "\r\n", BuildTab2(), "\r\n");
            return MultiView1;
        }

        #region Tab 1: Assistant

        /// <summary>
        /// Builds the assistant tab: a scrollable panel that calls the client function fScroll and
        /// wraps a nested UpdatePanel. That UpdatePanel has no explicit ID, so the framework
        /// generates one.
        /// </summary>
        private View BuildTab1()
        {
            UpdatePanel backpanelUpdate = new UpdatePanel();
            backpanelUpdate.ContentTemplate = new CompiledTemplateBuilder(BuildBackpanelContent);

            Backpanel = new Panel();
            Backpanel.ApplyStyleSheetSkin(this);
            Backpanel.ID = "Backpanel";
            Backpanel.Attributes["onscroll"] = "fScroll(this);";
            Backpanel.CssClass = "backPanel";
            AddChildren(Backpanel, "\r\n        ", backpanelUpdate, "\r\n    ");

            Tab1 = new View();
            Tab1.ID = "Tab1";
            AddChildren(Tab1, "\r\n    ", Backpanel, "\r\n\r\n");
            return Tab1;
        }

        /// <summary>
        /// Runs when the nested UpdatePanel instantiates its template. It creates the two pickers,
        /// the PlaceHolderControls placeholder, the final add control and the two hidden script
        /// boxes, and places them in this order.
        /// </summary>
        private void BuildBackpanelContent(Control container)
        {
            FunctionPicker = InitUserControl(new usercontrols_functionwizard_functionpicker_ascx(), "FunctionPicker");
            ReturnFunctionPicker = InitUserControl(new usercontrols_functionwizard_returnmenupicker_ascx(), "ReturnFunctionPicker");

            PlaceHolderControls = new PlaceHolder();
            PlaceHolderControls.ID = "PlaceHolderControls";

            usercontrols_functionwizard_addcontrol_ascx lastAdd =
                InitUserControl(new usercontrols_functionwizard_addcontrol_ascx(), "LastAdd");
            // Marks the add control that sits after PlaceHolderControls as the last one in the
            // list.
            lastAdd.IsLast = true;
            lastAdd.Attributes["width"] = "100%";
            LastAdd = lastAdd;

            InputMultiline = CreateReadOnlyScriptBox("InputMultiline");
            outputPrg = CreateReadOnlyScriptBox("outputPrg");

            // The resource chunk at offset 0 supplies the opening markup. The string after
            // ReturnFunctionPicker closes a </div>, and the final string closes two more divs, so
            // these pieces have to stay consistent with the resource.
            AddChildren(container,
                CreateResourceBasedLiteralControl(0, 265, true),
                FunctionPicker,
                "\r\n                        ",
                ReturnFunctionPicker,
                "\r\n                    </div>\r\n\r\n                    \r\n                    ",
                PlaceHolderControls,
                "\r\n                    ",
                LastAdd,
                "\r\n                    \r\n                    <div>\r\n                        ",
                InputMultiline,
                "\r\n                        ",
                outputPrg,
                "\r\n                    </div>\r\n                    <br/>\r\n                </div>\r\n            ");
        }

        #endregion

        #region Tab 2: Professional mode

        /// <summary>
        /// Builds the professional tab as a 100%-wide table cell that holds the ProView UpdatePanel
        /// and the helper-popup UpdatePanel.
        /// </summary>
        private View BuildTab2()
        {
            ProView = new UpdatePanel();
            ProView.ContentTemplate = new CompiledTemplateBuilder(BuildProViewContent);
            ProView.ID = "ProView";

            // HelperPopUp is created here, outside any template, so the field is usable before
            // UpdatePanelHelperPopUp instantiates its template. BuildHelperPopUpContent only
            // places it.
            HelperPopUp = InitUserControl(new panels_computer_functionwizards_helperpopup_ascx(), "HelperPopUp");

            UpdatePanelHelperPopUp = new UpdatePanel();
            UpdatePanelHelperPopUp.ContentTemplate = new CompiledTemplateBuilder(BuildHelperPopUpContent);
            UpdatePanelHelperPopUp.ID = "UpdatePanelHelperPopUp";
            // Mono's UpdatePanel has no IAttributeAccessor (the cast aborts Mono): there it goes without the attribute.
            ((object)UpdatePanelHelperPopUp as IAttributeAccessor)?.SetAttribute("CssClass", "HelperPopUpPanel");
            // With Conditional mode this panel refreshes only when its own triggers fire or Update
            // is called, not on every asynchronous postback of the page.
            UpdatePanelHelperPopUp.UpdateMode = UpdatePanelUpdateMode.Conditional;

            Tab2 = new View();
            Tab2.ID = "Tab2";
            AddChildren(Tab2,
                "\r\n<table width=\"100%\">\r\n\r\n<tr>\r\n<td class=\"TabArea\" style=\"margin-top: 200px; min-width: 800px; overflow-x: auto\">\r\n",
                ProView,
                "\r\n\r\n\r\n",
                UpdatePanelHelperPopUp,
                "\r\n\r\n</td>\r\n</tr>\r\n</table>\r\n");
            return Tab2;
        }

        /// <summary>
        /// Template callback for UpdatePanelHelperPopUp. It places the HelperPopUp that BuildTab2
        /// has already created.
        /// </summary>
        private void BuildHelperPopUpContent(Control container)
        {
            AddChildren(container, "\r\n        ", HelperPopUp, "\r\n    ");
        }

        /// <summary>
        /// The call order of these builders is the DOM order: category menu, category area, split
        /// buttons, test bar, echo popup, warning popup, check popup.
        /// </summary>
        private void BuildProViewContent(Control container)
        {
            AddChildren(container,
                "\r\n\r\n\r\n        <div style=\"top: 70px; margin-top: 20px; margin-bottom: 2px;\">\r\n            \r\n            ",
                BuildProfiCategories(),
                "\r\n        </div>\r\n\r\n        ",
                BuildProCategoryUpdatePanel(),
                "\r\n\r\n        \r\n        ",
                BuildUpDown(),
                "\r\n        \r\n        ",
                BuildTestPanel(),
                "\r\n        \r\n        ",
                BuildOverEchoPanel(),
                "\r\n         \r\n        ",
                BuildWarnPanel(),
                "\r\n        \r\n        ",
                BuildCheckPanel(),
                "\r\n\r\n\r\n    ");
        }

        /// <summary>
        /// Builds the 16-item category menu. Each item shows a generated 40x40 button image, has a
        /// localized tooltip, and uses its index as its value.
        /// </summary>
        private Menu BuildProfiCategories()
        {
            ProfiCategories = new Menu();
            ProfiCategories.ApplyStyleSheetSkin(this);
            ProfiCategories.ID = "ProfiCategories";
            ProfiCategories.CssClass = "menu ProfessionalViewCategories";
            ProfiCategories.Height = Unit.Pixel(45);
            ProfiCategories.Orientation = Orientation.Horizontal;
            ProfiCategories.StaticEnableDefaultPopOutImage = false;
            ProfiCategories.StaticTopSeparatorImageUrl = "~/Theme/Symbols/Assistant/empty.png";
            ProfiCategories.Width = Unit.Pixel(60);

            // Symbol, symbol opacity, tooltip resource
            string[,] categories =
            {
                { "tmi-lightblup", "50", "HOUSEBASE_TYPE_DIMMER_LONG" },
                { "tmi-power", "50", "ASSISTANT_CATEGORY_RELAIS" },
                { "tmi-shutter-3", "500", "ASSISTANT_CATEGORY_SHUTTER" },
                { "tmi-cool", "50", "ASSISTANT_CATEGORY_MESSUREMENTS" },
                { "tmi-whiteware-tumbler", "50", "ASSISTANT_CATEGORY_DEVICES" },
                { "tmi-t", "50", "ASSISTANT_CATEGORY_OPERATION" },
                { "tmi-sound", "50", "AUDIO" },
                { "tmi-tv", "50", "VIDEO" },
                { "tmi-linewatch", "50", "ASSISTANT_CATEGORY_TIME" },
                { "tmi-bell", "50", "CONFIG_ALARM" },
                { "tmi-camera-video", "50", "HOUSEBASE_TYPE_CAMERA_LONG" },
                { "tmi-lock-closed", "50", "ASSISTANT_CATEGORY_ACCESS" },
                { "tmi-envelope-closed", "50", "ASSISTANT_CATEGORY_MESSAGING" },
                { "tmi-edit", "50", "ASSISTANT_CATEGORY_LOG" },
                { "tmi-settings", "50", "ASSISTANT_CATEGORY_SPECIAL" },
                { "tmi-star", "50", "ASSISTANT_CATEGORY_ALL" }
            };

            // Builds one item per row of the table. For example, row 2 gives Symbol=tmi-shutter-3
            // and SymbolOpaque=500, and every other row uses 50. Item values run from "0" to "15"
            // in the same order as the 16 views added to CategoryPages, ending with the tmi-star
            // item at index 15 next to ProOld.
            for (int i = 0; i < categories.GetLength(0); ++i)
            {
                MenuItem item = new MenuItem();
                // This URL is an absolute site path, not an app-relative "~" path, so it is not
                // resolved against the application root.
                item.ImageUrl = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&Color=4F5D65&Symbol="
                    + categories[i, 0]
                    + "&SymbolSize=24&SymbolOpaque="
                    + categories[i, 1]
                    + "&TextColor=white&PressTextColor=blue";
                item.Text = " ";
                // Only the first item starts selected, which matches CategoryPages.ActiveViewIndex
                // 0.
                if (i == 0)
                    item.Selected = true;
                // Invariant culture keeps the values as plain digits whatever the request culture
                // is.
                item.Value = i.ToString(CultureInfo.InvariantCulture);
                // If the resource key is missing, the tooltip is empty, because Resource never
                // returns null.
                item.ToolTip = Resource(categories[i, 2]);
                ProfiCategories.Items.Add(item);
            }

            ProfiCategories.MenuItemClick += ProfiCategories_OnMenuItemClick;
            return ProfiCategories;
        }

        /// <summary>
        /// The category area is built lazily: BuildProCategoryContent runs when this panel
        /// instantiates its template.
        /// </summary>
        private UpdatePanel BuildProCategoryUpdatePanel()
        {
            ProCategoryUpdatePanel = new UpdatePanel();
            ProCategoryUpdatePanel.ContentTemplate = new CompiledTemplateBuilder(BuildProCategoryContent);
            ProCategoryUpdatePanel.ID = "ProCategoryUpdatePanel";
            return ProCategoryUpdatePanel;
        }

        /// <summary>
        /// divmain is fixed between 105px from the top and 46px from the bottom. The script
        /// reference area fills its upper 66% and the editor fills its lower 33%.
        /// </summary>
        private void BuildProCategoryContent(Control container)
        {
            AddChildren(container,
                "\r\n\r\n                <div id=\"divmain\" style=\"width: 100%; position: fixed; left: 0; right: 0; top: 105px; bottom: 46px !important\">\r\n\r\n\r\n                    \r\n                    ",
                BuildTextArea(),
                "\r\n\r\n\r\n                     \r\n                    ",
                BuildScriptArea(),
                "\r\n                </div>\r\n\r\n            ");
        }

        /// <summary>
        /// Prg is the editable script text box. With AutoPostBack off, TextChanged is raised on the
        /// next postback that another control causes, not when the text is edited.
        /// </summary>
        private Panel BuildTextArea()
        {
            Prg = new TextBox();
            Prg.ApplyStyleSheetSkin(this);
            Prg.ID = "Prg";
            Prg.AutoCompleteType = AutoCompleteType.None;
            Prg.AutoPostBack = false;
            Prg.CssClass = "prgTextbox";
            Prg.Attributes["name"] = "Prg";
            Prg.ReadOnly = false;
            Prg.Attributes["Spellcheck"] = "false";
            Prg.TextMode = TextBoxMode.MultiLine;
            Prg.Wrap = true;
            Prg.TextChanged += Prg_OnTextChanged;

            divtextarea = new Panel();
            divtextarea.ApplyStyleSheetSkin(this);
            divtextarea.ID = "divtextarea";
            // Together with divscript's 66%, this fills 99% of divmain.
            divtextarea.Height = Unit.Percentage(33);
            // A z-index of 150000 keeps the editor above divscript, which has z-index 0, where the
            // two overlap.
            divtextarea.Attributes["style"] = "position: absolute; bottom: 0px; width: 100%; z-index: 150000; overflow: hidden; border: 1px solid";
            AddChildren(divtextarea, "\r\n                        ", Prg, "\r\n                    ");
            return divtextarea;
        }

        /// <summary>
        /// Builds the scrollable upper area. It calls fScroll on scroll, like Backpanel does, and
        /// hosts the functions UpdatePanel.
        /// </summary>
        private Panel BuildScriptArea()
        {
            functions = new UpdatePanel();
            functions.ContentTemplate = new CompiledTemplateBuilder(BuildFunctionsContent);
            functions.ID = "functions";

            divscript = new Panel();
            divscript.ApplyStyleSheetSkin(this);
            divscript.Attributes["onscroll"] = "fScroll(this);";
            divscript.EnableViewState = true;
            divscript.CssClass = "scriptRefAreaClass";
            divscript.ID = "divscript";
            divscript.Height = Unit.Percentage(66);
            divscript.Attributes["style"] = "position: absolute; overflow-y: auto; overflow-wrap: break-word; left: 0; right: 0; top: 0px; overflow-x: hidden; -webkit-overflow-scrolling: touch; z-index: 0; color: white;";
            AddChildren(divscript, "\r\n\r\n                        ", functions, "\r\n                    ");
            return divscript;
        }

        /// <summary>
        /// Creates one function page per category and wraps each one in its own View. Each View is
        /// stored in its field so the whole set can be added to CategoryPages in one fixed order.
        /// </summary>
        private void BuildFunctionsContent(Control container)
        {
            dimmerfunctions = CreateFunctionPage("dimmerfunctions");
            ProDimmer = CreateCategoryView("ProDimmer", dimmerfunctions);

            relaisfunctions = CreateFunctionPage("relaisfunctions");
            ProRelais = CreateCategoryView("ProRelais", relaisfunctions);

            shutterfunctions = CreateFunctionPage("shutterfunctions");
            ProShutter = CreateCategoryView("ProShutter", shutterfunctions);

            tempfunctions = CreateFunctionPage("tempfunctions");
            Protemp = CreateCategoryView("Protemp", tempfunctions);

            devicefunctions = CreateFunctionPage("devicefunctions");
            ProDevices = CreateCategoryView("ProDevices", devicefunctions);

            operationfunctions = CreateFunctionPage("operationfunctions");
            Prooperation = CreateCategoryView("Prooperation", operationfunctions);

            audiofunctions = CreateFunctionPage("audiofunctions");
            ProAudio = CreateCategoryView("ProAudio", audiofunctions);

            videofunctions = CreateFunctionPage("videofunctions");
            ProVideo = CreateCategoryView("ProVideo", videofunctions);

            timefunctions = CreateFunctionPage("timefunctions");
            ProTime = CreateCategoryView("ProTime", timefunctions);

            alarmfunctions = CreateFunctionPage("alarmfunctions");
            ProAlarm = CreateCategoryView("ProAlarm", alarmfunctions);

            camerafunctions = CreateFunctionPage("camerafunctions");
            ProCamera = CreateCategoryView("ProCamera", camerafunctions);

            accessfunctions = CreateFunctionPage("accessfunctions");
            ProAccess = CreateCategoryView("ProAccess", accessfunctions);

            messagefunctions = CreateFunctionPage("messagefunctions");
            ProMessage = CreateCategoryView("ProMessage", messagefunctions);

            logfunctions = CreateFunctionPage("logfunctions");
            ProLog = CreateCategoryView("ProLog", logfunctions);

            specialfunctions = CreateFunctionPage("specialfunctions");
            ProSpecial = CreateCategoryView("ProSpecial", specialfunctions);

            // ScriptRunner is wrapped in ProOld, the last view, at index 15. That index pairs with
            // the last item of ProfiCategories.
            this.ScriptRunner = CreateFunctionPage("ScriptRunner");
            ProOld = CreateCategoryView("ProOld", this.ScriptRunner);

            CategoryPages = new MultiView();
            CategoryPages.ID = "CategoryPages";
            CategoryPages.ActiveViewIndex = 0;
            // Keeping view state on lets a changed ActiveViewIndex persist across postbacks.
            CategoryPages.EnableViewState = true;

            View[] views =
            {
                ProDimmer, ProRelais, ProShutter, Protemp, ProDevices, Prooperation, ProAudio, ProVideo,
                ProTime, ProAlarm, ProCamera, ProAccess, ProMessage, ProLog, ProSpecial, ProOld
            };
            // The order of the views array is the index order in CategoryPages. The whitespace
            // literals between the views are passed to the MultiView, which discards literal
            // controls instead of adding them as children.
            foreach (View view in views)
                AddChildren(CategoryPages, "\r\n                                    ", view);
            AddChildren(CategoryPages, "\r\n                                ");

            AddChildren(container, "\r\n                                ", CategoryPages, "\r\n                            ");
        }

        /// <summary>
        /// The two 50x30 arrow buttons call the client functions splitUp and splitDown. Returning
        /// false from the client click cancels the postback, so these buttons act in the browser
        /// only.
        /// </summary>
        private Panel BuildUpDown()
        {
            usercontrols_button_ascx buttonUp = CreateButton("ButtonUp");
            buttonUp.Color = "4F5D65";
            buttonUp.Height = 30;
            buttonUp.OnClientClick = "splitUp(); return false;";
            buttonUp.Symbol = "tmi-chevron-up";
            buttonUp.Tooltip = "";
            buttonUp.Width = 50;
            ButtonUp = buttonUp;

            usercontrols_button_ascx buttonDown = CreateButton("ButtonDown");
            buttonDown.Color = "4F5D65";
            buttonDown.Height = 30;
            buttonDown.OnClientClick = "splitDown(); return false;";
            buttonDown.Symbol = "tmi-chevron-down";
            buttonDown.Tooltip = "";
            buttonDown.Width = 50;
            ButtonDown = buttonDown;

            UpDown = new Panel();
            UpDown.ApplyStyleSheetSkin(this);
            UpDown.ID = "UpDown";
            UpDown.Attributes["class"] = "upDownCheckButtons";
            AddChildren(UpDown,
                "\r\n            <div class=\"upDown\">\r\n                ", ButtonUp,
                "\r\n                ", ButtonDown,
                "\r\n            </div>\r\n        ");
            return UpDown;
        }

        /// <summary>
        /// Builds the fixed bar with the "always professional" checkbox and the Check, Run and Eval
        /// buttons. Each server-side event is wired to a handler from the base page.
        /// </summary>
        private Panel BuildTestPanel()
        {
            CheckBoxAlwaysProfi = new CheckBox();
            CheckBoxAlwaysProfi.ApplyStyleSheetSkin(this);
            CheckBoxAlwaysProfi.ID = "CheckBoxAlwaysProfi";
            CheckBoxAlwaysProfi.Attributes["style"] = "margin-right: 25px; margin-top: 10px; float: left;";
            CheckBoxAlwaysProfi.Text = Resource("CheckBoxAlwaysProfi.Text");
            CheckBoxAlwaysProfi.CheckedChanged += CheckBoxAlwaysProfi_OnCheckedChanged;

            usercontrols_button_ascx check = CreateButton("Check");
            check.Height = 35;
            check.Width = 120;
            check.Text = Resource("ASSISTANT_BUTTON_CHECK");
            check.Tooltip = Resource("ASSISTANT_BUTTON_CHECK_TOOLTIP");
            check.Click += Check_OnClick;
            Check = check;

            usercontrols_button_ascx buttonRun = CreateButton("ButtonRun");
            buttonRun.Height = 35;
            buttonRun.Symbol = "tmi-triangle-filled-right";
            buttonRun.SymbolColor = "green";
            buttonRun.TextX = 25;
            buttonRun.SymbolX = 5;
            buttonRun.Width = 90;
            buttonRun.Text = Resource("ASSISTANT_BUTTON_TEST");
            buttonRun.Tooltip = Resource("ASSISTANT_BUTTON_TEST_TOOLTIP");
            buttonRun.Click += ButtonRun_OnClick;
            ButtonRun = buttonRun;

            usercontrols_button_ascx buttonEval = CreateButton("ButtonEval");
            // Eval starts hidden. It takes the same 90px size and symbol layout as Run.
            buttonEval.Visible = false;
            buttonEval.Height = 35;
            buttonEval.Symbol = "tmi-triangle-filled-right";
            buttonEval.SymbolColor = "green";
            buttonEval.SymbolX = 5;
            buttonEval.TextX = 25;
            buttonEval.Width = 90;
            buttonEval.Text = Resource("ASSISTANT_BUTTON_EVAL");
            buttonEval.Tooltip = Resource("ASSISTANT_BUTTON_EVAL_TOOLTIP");
            buttonEval.Click += ButtonEval_OnClick;
            ButtonEval = buttonEval;

            Panel buttons = new Panel();
            buttons.ApplyStyleSheetSkin(this);
            buttons.Attributes["style"] = "float: left;";
            AddChildren(buttons,
                "\r\n\r\n                ", Check,
                "\r\n                ", ButtonRun,
                "\r\n                ", ButtonEval,
                "\r\n            ");

            TestPanel = new Panel();
            TestPanel.ApplyStyleSheetSkin(this);
            TestPanel.ID = "TestPanel";
            // Fixed 275px from the right edge. The visible Save and Cancel buttons in the bottom
            // bar take 105 + 105 = 210px plus that bar's 30px offset, which is 240px, so this bar
            // sits to their left.
            TestPanel.Attributes["style"] = "position: fixed; bottom: 4px; left: auto; right: 275px; z-index: 100; float: right";
            AddChildren(TestPanel,
                "\r\n            ", CheckBoxAlwaysProfi,
                "\r\n\r\n            ", buttons,
                "\r\n\r\n        ");
            return TestPanel;
        }

        #endregion

        #region Popups

        /// <summary>
        /// Creates a 40x40 button with red text from BUTTON_X and wires the given click handler.
        /// CloseEcho and CloseCheck are both built with it.
        /// </summary>
        private usercontrols_button_ascx CreateCloseButton(string id, EventHandler onClick)
        {
            usercontrols_button_ascx button = CreateButton(id);
            button.Height = 40;
            button.TextColor = "FF0000";
            button.TextSize = "25";
            button.Width = 40;
            button.Text = Resource("BUTTON_X");
            button.Click += onClick;
            return button;
        }

        /// <summary>
        /// Creates a grey 300x40 button with the localized text for textKey and wires the given
        /// handler. The warning popup's two buttons are built with it.
        /// </summary>
        private usercontrols_button_ascx CreateWarnButton(string id, string textKey, EventHandler onClick)
        {
            usercontrols_button_ascx button = CreateButton(id);
            button.Color = "848484";
            button.Height = 40;
            button.TextColor = "FFF0FF";
            button.TextSize = "20";
            button.Width = 300;
            button.Text = Resource(textKey);
            button.Click += onClick;
            return button;
        }

        /// <summary>
        /// The echo popup is two nested panels that both start hidden. A hidden parent suppresses
        /// its children, so showing the echo needs both OverEchoPanel and EchoPanel set to Visible.
        /// </summary>
        private Panel BuildOverEchoPanel()
        {
            CloseEcho = CreateCloseButton("CloseEcho", CloseEcho_OnClick);

            TestEchoLabel = new Label();
            TestEchoLabel.ApplyStyleSheetSkin(this);
            TestEchoLabel.ID = "TestEchoLabel";
            TestEchoLabel.Attributes["style"] = "text-align: left !important;";

            EchoPanel = new Panel();
            EchoPanel.ApplyStyleSheetSkin(this);
            EchoPanel.ID = "EchoPanel";
            EchoPanel.Attributes["style"] = "height: 75px; width: 650px; position: absolute; top: 0; left: 0; bottom: 0; right: 0;";
            EchoPanel.Visible = false;
            AddChildren(EchoPanel,
                "\r\n                <div style=\"text-align: center;\">\r\n                    <div style=\"position: absolute; top: 5px; right: 5px; z-index: 500;\">\r\n                        ",
                CloseEcho,
                CreateResourceBasedLiteralControl(265, 329, true),
                TestEchoLabel,
                "\r\n                        </div>\r\n                    </div>\r\n                </div>\r\n            ");

            OverEchoPanel = new Panel();
            OverEchoPanel.ApplyStyleSheetSkin(this);
            OverEchoPanel.ID = "OverEchoPanel";
            OverEchoPanel.Visible = false;
            OverEchoPanel.Attributes["style"] = "height: 75px; width: 650px; margin: auto; position: absolute; top: 0; left: 0; bottom: 0; right: 0;";
            AddChildren(OverEchoPanel, "\r\n            ", EchoPanel, "\r\n        ");
            return OverEchoPanel;
        }

        /// <summary>
        /// Builds the hidden warning popup in this order: a red heading, the message, a caption for
        /// the code preview, the LiteralOutput placeholder, and the buttons to continue to the
        /// assistant or go back to professional mode.
        /// </summary>
        private Panel BuildWarnPanel()
        {
            Warning = new TextBox();
            Warning.ApplyStyleSheetSkin(this);
            Warning.ID = "Warning";
            // TextSize is not a TextBox property. It is added to the Attributes collection, which
            // renders it as a plain HTML attribute.
            Warning.Attributes["TextSize"] = "40";
            Warning.Attributes["style"] = "background-color: black; color: red; font-size: 32px; border: 0px; margin-top: 10px; margin-bottom: 10px; text-align: center;";
            Warning.ReadOnly = true;
            Warning.TextMode = TextBoxMode.SingleLine;
            Warning.Text = Resource("ASSISTANT_WARNING");

            WarningText = new TextBox();
            WarningText.ApplyStyleSheetSkin(this);
            WarningText.ID = "WarningText";
            WarningText.CssClass = "errorOutput";
            WarningText.Attributes["TextSize"] = "24";
            WarningText.Attributes["style"] = "background-color: black; margin-bottom: 10px; height: 75px; width: 500px; border: 0px; color: azure";
            WarningText.ReadOnly = true;
            WarningText.TextMode = TextBoxMode.MultiLine;
            WarningText.Text = Resource("ASSISTANT_MSG_ERROR_OUTPUT_DIFFERS_FROM_INPUT");

            OutputPreviewText = new TextBox();
            OutputPreviewText.ApplyStyleSheetSkin(this);
            OutputPreviewText.ID = "OutputPreviewText";
            OutputPreviewText.Attributes["style"] = "background-color: black; border: 0px; font-size: 12px; width: 600px; color: azure";
            OutputPreviewText.ReadOnly = true;
            OutputPreviewText.TextMode = TextBoxMode.SingleLine;
            OutputPreviewText.Text = Resource("ASSISTANT_PARSE_CODE_PREVIEW");

            // An empty placeholder that other code can fill. It sits between the preview caption
            // and the buttons.
            LiteralOutput = new PlaceHolder();
            LiteralOutput.ID = "LiteralOutput";

            IgnoreWarning = CreateWarnButton("IgnoreWarning", "ASSISTANT_BUTTON_CONTINUE_TO_ASSISTANT", IgnoreWarning_OnClick);
            CloseWarning = CreateWarnButton("CloseWarning", "ASSISTANT_BUTTON_BACK_TO_PROFESSIONAL_MODE", CloseWarnPanel_OnClick);

            WarnPanel = new Panel();
            WarnPanel.ApplyStyleSheetSkin(this);
            WarnPanel.ID = "WarnPanel";
            WarnPanel.CssClass = "menuPopup";
            WarnPanel.Attributes["style"] = "height: 320px; background-color: black; border: 1px solid;";
            // Starts hidden, so it is not rendered until Visible is set to true.
            WarnPanel.Visible = false;
            AddChildren(WarnPanel,
                "\r\n            <div style=\"text-align: center;\">\r\n                <div style=\"top: 100px; right: 175px; z-index: 500;\">\r\n                    <div style=\"left: 80px; right: 80px; margin-bottom: 10px;\">\r\n                        ",
                Warning,
                "\r\n                        ",
                WarningText,
                "\r\n\r\n                        ",
                OutputPreviewText,
                "\r\n                        ",
                LiteralOutput,
                "\r\n                        \r\n                    </div>\r\n                    ",
                IgnoreWarning,
                "\r\n                    ",
                CloseWarning,
                "\r\n                </div>\r\n            </div>\r\n        ");
            return WarnPanel;
        }

        /// <summary>
        /// Builds the hidden check popup: a close button in the top-right corner and a read-only
        /// ParseOutput box.
        /// </summary>
        private Panel BuildCheckPanel()
        {
            CloseCheck = CreateCloseButton("CloseCheck", CloseCheck_OnClick);

            ParseOutput = new TextBox();
            ParseOutput.ApplyStyleSheetSkin(this);
            ParseOutput.ID = "ParseOutput";
            ParseOutput.CssClass = "errorOutput";
            ParseOutput.ReadOnly = true;
            ParseOutput.TextMode = TextBoxMode.MultiLine;
            // With Wrap off, long lines are not wrapped in the multi-line box.
            ParseOutput.Wrap = false;

            CheckPanel = new Panel();
            CheckPanel.ApplyStyleSheetSkin(this);
            CheckPanel.ID = "CheckPanel";
            CheckPanel.CssClass = "menuPopup";
            CheckPanel.Attributes["style"] = "height: 280px;";
            CheckPanel.Visible = false;
            AddChildren(CheckPanel,
                "\r\n            <div style=\"text-align: center;\">\r\n                <div style=\"position: absolute; top: 10px; right: 15px; z-index: 500;\">\r\n                    ",
                CloseCheck,
                "\r\n                </div>\r\n                ",
                ParseOutput,
                "\r\n            </div>\r\n        ");
            return CheckPanel;
        }

        #endregion

        #endregion

        #region Bottom buttons

        /// <summary>
        /// Builds the fixed bottom-right button bar. Only Save and Cancel are visible at first,
        /// while Scratch, Restore and Preview start hidden.
        /// </summary>
        private HtmlGenericControl BuildBottomButtons()
        {
            usercontrols_button_ascx buttonScratch = CreateButton("ButtonScratch");
            buttonScratch.Visible = false;
            buttonScratch.Color = "003000";
            buttonScratch.Width = 200;
            buttonScratch.Height = 30;
            buttonScratch.Attributes["UseSubmitBehaviour"] = "true";
            buttonScratch.Text = Resource("ASSISTANT_BUTTON_START_FROM_SCRATCH");
            buttonScratch.Tooltip = Resource("ASSISTANT_BUTTON_START_FROM_SCRATCH_TOOLTIP");
            buttonScratch.Click += ButtonStartFromScratch;
            ButtonScratch = buttonScratch;

            usercontrols_button_ascx buttonRestore = CreateButton("ButtonRestore");
            buttonRestore.Visible = false;
            buttonRestore.Color = "Green";
            buttonRestore.Width = 150;
            buttonRestore.Height = 30;
            // The client script reloads the document and then returns true, so the button's own
            // submit is not cancelled.
            buttonRestore.OnClientClick = " javascript:document.location.reload();return true; ";
            buttonRestore.Attributes["UseSubmitBehaviour"] = "true";
            buttonRestore.Text = Resource("BUTTON_RESTORE");
            buttonRestore.Tooltip = Resource("ASSISTANT_BUTTON_START_FROM_SCRATCH_TOOLTIP");
            buttonRestore.Click += ButtonRestore_OnClick;
            ButtonRestore = buttonRestore;

            usercontrols_button_ascx buttonSave = CreateButton("ButtonSave");
            // Save triggers page validation, while Cancel and Preview set CausesValidation to
            // false so they post back without running validators.
            buttonSave.CausesValidation = true;
            buttonSave.Color = "Green";
            buttonSave.Width = 105;
            buttonSave.Height = 30;
            buttonSave.Attributes["UseSubmitBehaviour"] = "false";
            buttonSave.Text = Resource("BUTTON_APPLY");
            buttonSave.Tooltip = Resource("BUTTON_APPLY_TOOLTIP");
            buttonSave.Click += ButtonSave_OnClick;
            ButtonSave = buttonSave;

            usercontrols_button_ascx buttonCancel = CreateButton("ButtonCancel");
            buttonCancel.CausesValidation = false;
            buttonCancel.Color = "Red";
            buttonCancel.Width = 105;
            buttonCancel.Height = 30;
            buttonCancel.Text = Resource("BUTTON_CANCEL");
            buttonCancel.Tooltip = Resource("BUTTON_CLOSE");
            buttonCancel.Click += ButtonCancel_OnClick;
            ButtonCancel = buttonCancel;

            usercontrols_button_ascx buttonPreview = CreateButton("ButtonPreview");
            buttonPreview.Visible = false;
            buttonPreview.CausesValidation = false;
            buttonPreview.Color = "Green";
            buttonPreview.Width = 105;
            buttonPreview.Height = 30;
            buttonPreview.Attributes["UseSubmitBehaviour"] = "false";
            buttonPreview.Text = Resource("BUTTON_PREVIEW");
            buttonPreview.Tooltip = Resource("BUTTON_PREVIEW_TOOLTIP");
            buttonPreview.Click += ButtonPreview_OnClick;
            ButtonPreview = buttonPreview;

            // The bar is fixed 5px from the bottom and 30px from the right. Its buttons render in
            // the order they are added below.
            HtmlGenericControl bar = new HtmlGenericControl("div");
            bar.Attributes["style"] = "position: fixed; bottom: 5px; right: 30px; float: right; z-index: 100";
            AddChildren(bar,
                "\r\n    ", ButtonScratch,
                "\r\n    ", ButtonRestore,
                "\r\n    ", ButtonSave,
                "\r\n    ", ButtonCancel,
                "\r\n    ", ButtonPreview,
                "\r\n");
            return bar;
        }

        #endregion
    }
}
