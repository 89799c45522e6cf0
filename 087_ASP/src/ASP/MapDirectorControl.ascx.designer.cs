namespace ASP
{
    public class usercontrols_map_mapdirectorcontrol_ascx : global::UserControls_Map_MapDirectorControl
    {
        private static bool @__initialized;

		private static object @__stringResource;

		[global::System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_map_mapdirectorcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Map/MapDirectorControl.ascx";
			if ((global::ASP.usercontrols_map_mapdirectorcontrol_ascx.@__initialized == false))
			{
				global::ASP.usercontrols_map_mapdirectorcontrol_ascx.@__stringResource = this.ReadStringResource();
				global::ASP.usercontrols_map_mapdirectorcontrol_ascx.@__initialized = true;
			}
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlImage @__BuildControlImg()
        {
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
			global::System.Web.UI.IParserAccessor @__parser;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            this.Img = @__ctrl;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__ctrl.ID = "Img";
            @__ctrl.Src = "";
            @__ctrl.Attributes["style"] = "display:none;";
            @__ctrl.Alt = "";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDirectorContainer()
        {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			global::System.Web.UI.IParserAccessor @__parser;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DirectorContainer = @__ctrl;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__ctrl.ID = "DirectorContainer";
            @__ctrl.Attributes["class"] = "DirectorContainer";
            global::System.Web.UI.HtmlControls.HtmlImage __ctrl1;
            __ctrl1 = this.@__BuildControlImg();
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1231, 316, true));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.usercontrols_map_mapdirectorcontrol_ascx @__ctrl)
        {
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1;
			global::System.Web.UI.IParserAccessor @__parser;
            __ctrl1 = this.@__BuildControlDirectorContainer();
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
			this.SetStringResourcePointer(global::ASP.usercontrols_map_mapdirectorcontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
