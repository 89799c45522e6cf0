namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Config/ConfigTabControl.ascx
    /// (092_ASP/src/ConfigTabControl.ascx), which the pages name as a type; built here from that
    /// markup and served precompiled.
    /// </summary>
    public class usercontrols_config_configtabcontrol_ascx : global::UserControls_Config_ConfigTabControl
    {
        public usercontrols_config_configtabcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            HtmlGenericControl tab = new HtmlGenericControl("div");
            this.DivTab = tab;
            tab.ID = "DivTab";
            UpdatePanel updatePanel = new UpdatePanel();
            this.UpdatePanelMain = updatePanel;
            updatePanel.ID = "UpdatePanelMain";
            updatePanel.UpdateMode = UpdatePanelUpdateMode.Conditional;
            updatePanel.ContentTemplate = new CompiledTemplateBuilder(this.BuildContentTemplate);
            tab.Controls.Add(updatePanel);
            ((IParserAccessor)this).AddParsedSubObject(tab);
        }

        protected override void Render(HtmlTextWriter writer)
        {
            // Mono writes an update panel nested in the tab's panel (a row's rename, status, smart icon, timer
            // display, ...) into the tab panel's output whenever the tab's panel takes its children as triggers,
            // also when an asynchronous postback does not send the tab's panel, so what the row drew was lost.
            // While such a postback renders the tab, each nested panel that changed is sent on its own; the
            // answer's list of panels, written afterwards, keeps the tab's panel taking its children.
            bool tabSent = !ScriptManager.GetCurrent(Page).IsInAsyncPostBack || this.UpdatePanelMain.IsInPartialRendering;
            this.UpdatePanelMain.ChildrenAsTriggers = tabSent;
            base.Render(writer);
            this.UpdatePanelMain.ChildrenAsTriggers = true;
        }

        private void BuildContentTemplate(Control container)
        {
            HtmlGenericControl header = Div("DivHeader", "top-bar");
            this.DivHeader = header;
            Panel titlePanel = new Panel { ID = "topBarTitlePanel", CssClass = "top-bar-title" };
            this.topBarTitlePanel = titlePanel;
            this.LiteralTitle = new Literal { ID = "LiteralTitle" };
            this.LiteralSubtitle = new Literal { ID = "LiteralSubtitle" };
            titlePanel.Controls.Add(this.LiteralTitle);
            titlePanel.Controls.Add(new LiteralControl("<br /><span style=\"font-weight:normal;font-size:x-small\">"));
            titlePanel.Controls.Add(this.LiteralSubtitle);
            titlePanel.Controls.Add(new LiteralControl("</span>"));
            header.Controls.Add(titlePanel);
            header.Controls.Add(new LiteralControl("<div class=\"top-bar-buttons\"><div style=\"display: inline-block\">"));
            header.Controls.Add(this.SpanButtonRefresh1 = ButtonSpan("SpanButtonRefresh1", "float:left", this.ButtonUpdate1 = RefreshButton("ButtonUpdate1")));
            header.Controls.Add(this.SpanButtonBack1 = ButtonSpan("SpanButtonBack1", "float: left;margin-left: 5px", this.ButtonBack1 = BackButton("ButtonBack1")));
            header.Controls.Add(this.SpanButtonSave1 = ButtonSpan("SpanButtonSave1", "float:left;margin-left: 5px", this.ButtonSave1 = SaveButton("ButtonSave1")));
            header.Controls.Add(new LiteralControl("</div></div>"));
            container.Controls.Add(header);

            container.Controls.Add(new LiteralControl("<table class=\"newtableproperties\" style=\"margin-left:0px\"><colgroup><col width=\"200px\" /><col width=\"5px\" /><col width=\"495px\" /></colgroup>"));
            this.placeHolderContent = new PlaceHolder { ID = "placeHolderContent" };
            container.Controls.Add(this.placeHolderContent);
            container.Controls.Add(new LiteralControl("</table>"));

            HtmlGenericControl footer = Div("DivFooter", "bottom-bar");
            this.DivFooter = footer;
            footer.Controls.Add(new LiteralControl("<div style=\"display: inline-block\">"));
            footer.Controls.Add(this.SpanButtonRefresh2 = ButtonSpan("SpanButtonRefresh2", "float:left", this.ButtonUpdate2 = RefreshButton("ButtonUpdate2")));
            footer.Controls.Add(this.SpanButtonBack2 = ButtonSpan("SpanButtonBack2", "float:left;margin-left: 5px", this.ButtonBack2 = BackButton("ButtonBack2")));
            footer.Controls.Add(this.SpanButtonSave2 = ButtonSpan("SpanButtonSave2", "float:left;margin-left: 5px", this.ButtonSave2 = SaveButton("ButtonSave2")));
            footer.Controls.Add(new LiteralControl("</div>"));
            container.Controls.Add(footer);

            HtmlGenericControl anim = new HtmlGenericControl("div");
            this.DivAnim = anim;
            anim.ID = "DivAnim";
            anim.Attributes["style"] = "display:none;position:absolute";
            HtmlImage loading = new HtmlImage();
            this.AniamtedLoading = loading;
            loading.ID = "AniamtedLoading";
            loading.Alt = string.Empty;
            loading.Src = "~/Theme/Symbols/loading_animated.gif";
            loading.Attributes["style"] = "width:40px;height:40px;opacity:0.3";
            anim.Controls.Add(loading);
            container.Controls.Add(anim);
        }

        private static HtmlGenericControl Div(string id, string cssClass)
        {
            HtmlGenericControl div = new HtmlGenericControl("div");
            div.ID = id;
            div.Attributes["class"] = cssClass;
            return div;
        }

        private static HtmlGenericControl ButtonSpan(string id, string style, Control button)
        {
            HtmlGenericControl span = new HtmlGenericControl("div");
            span.ID = id;
            span.Attributes["style"] = style;
            span.Controls.Add(button);
            return span;
        }

        private usercontrols_button_ascx NewButton(string id, int width, string text)
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            button.InitializeAsUserControl(this.Page);
            button.ID = id;
            button.Width = width;
            button.Height = 40;
            button.Text = text;
            return button;
        }

        private usercontrols_button_ascx RefreshButton(string id)
        {
            usercontrols_button_ascx button = NewButton(id, 40, null);
            button.Symbol = "Bt-Update.png";
            button.Tooltip = global::Resources.Resource.ResourceManager.GetString("CONFIG_BUTTON_UPDATE_TOOLTIP");
            button.Click += this.ButtonRefreshClicked;
            return button;
        }

        private usercontrols_button_ascx BackButton(string id)
        {
            usercontrols_button_ascx button = NewButton(id, 100, global::Resources.Resource.ResourceManager.GetString("BUTTON_BACK"));
            button.Click += this.ButtonBackClicked;
            return button;
        }

        private usercontrols_button_ascx SaveButton(string id)
        {
            usercontrols_button_ascx button = NewButton(id, 100, global::Resources.Resource.ResourceManager.GetString("BUTTON_SAVE"));
            button.Color = "Green";
            button.Click += this.ButtonSaveClicked;
            return button;
        }
    }
}
