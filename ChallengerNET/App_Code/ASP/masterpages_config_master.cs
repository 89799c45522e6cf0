namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The master page class of ~/MasterPages/Config.master, which the configuration pages name as
    /// a type and which has neither markup nor a generated class in the tree: the plainest markup
    /// for what its code-behind (125_ASP/src/Config.Master.cs) declares. The
    /// page's tabs go into ContentPlaceHolder, which stands in the content of the tab control
    /// ConfigTabs, so that control finds them; head and title take the page's head and title.
    /// Served precompiled.
    /// </summary>
    public class masterpages_config_master : global::MasterPages_Config
    {
        public masterpages_config_master()
        {
            this.AppRelativeVirtualPath = "~/MasterPages/Config.master";
            this.ContentPlaceHolders.Add("head");
            this.ContentPlaceHolders.Add("title");
            this.ContentPlaceHolders.Add("contentplaceholder");
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            IParserAccessor parser = this;
            parser.AddParsedSubObject(new LiteralControl("<!DOCTYPE html>\r\n<html>\r\n"));
            HtmlHead headElement = new HtmlHead("head");
            HtmlTitle titleElement = new HtmlTitle();
            this.title = this.PlaceHolder("title");
            titleElement.Controls.Add(this.title);
            headElement.Controls.Add(titleElement);
            // The client scripts every master page of the site loads (jQuery, altavio.js).
            headElement.Controls.Add(new LiteralControl("<script type=\"text/javascript\" src=\"" + System.Web.VirtualPathUtility.ToAbsolute("~/scripts/jquery/jquery-2.1.4.min.js")
                + "\"></script>\r\n<script type=\"text/javascript\" src=\"" + System.Web.VirtualPathUtility.ToAbsolute("~/scripts/altavio.js") + "\"></script>\r\n"));
            this.head = this.PlaceHolder("head");
            headElement.Controls.Add(this.head);
            parser.AddParsedSubObject(headElement);
            parser.AddParsedSubObject(new LiteralControl("\r\n<body>\r\n"));

            HtmlForm form = new HtmlForm();
            this.MainForm = form;
            form.ID = "MainForm";
            this.MainScriptManager = new ScriptManager { ID = "MainScriptManager", EnablePartialRendering = true };
            // A save sent once: Mono's image buttons post back from their click (where the page has validators) and submit the form too.
            this.MainScriptManager.Scripts.Add(new ScriptReference("~/scripts/altavio-ignore-multiple-postbacks.js?rev16382"));
            form.Controls.Add(this.MainScriptManager);
            usercontrols_config_configtabscontrol_ascx tabs = new usercontrols_config_configtabscontrol_ascx();
            this.ConfigTabs = tabs;
            tabs.InitializeAsUserControl(this.Page);
            tabs.ID = "ConfigTabs";
            tabs.Content = new CompiledTemplateBuilder(this.BuildConfigTabsContent);
            form.Controls.Add(tabs);
            parser.AddParsedSubObject(form);
            parser.AddParsedSubObject(new LiteralControl("\r\n</body>\r\n</html>\r\n"));
        }

        private void BuildConfigTabsContent(Control container)
        {
            this.ContentPlaceHolder = this.PlaceHolder("ContentPlaceHolder");
            container.Controls.Add(this.ContentPlaceHolder);
        }

        private ContentPlaceHolder PlaceHolder(string id)
        {
            ContentPlaceHolder placeHolder = new ContentPlaceHolder { ID = id };
            // The pages' content templates, by their ContentPlaceHolderID (ASP.NET keys them in
            // lower case, Mono as written).
            ITemplate content = this.ContentTemplates == null ? null : (ITemplate)(this.ContentTemplates[id] ?? this.ContentTemplates[id.ToLowerInvariant()]);
            if (content != null)
            {
                this.InstantiateInContentPlaceHolder(placeHolder, content);
            }
            return placeHolder;
        }
    }
}
