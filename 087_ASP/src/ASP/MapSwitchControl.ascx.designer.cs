namespace ASP
{
    public class usercontrols_map_mapswitchcontrol_ascx : global::UserControls_Map_MapSwitchControl
    {
        private static bool @__initialized;

		private static object @__stringResource;

		[global::System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_map_mapswitchcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Map/MapSwitchControl.ascx";
			if ((global::ASP.usercontrols_map_mapswitchcontrol_ascx.@__initialized == false))
			{
				global::ASP.usercontrols_map_mapswitchcontrol_ascx.@__stringResource = this.ReadStringResource();
				global::ASP.usercontrols_map_mapswitchcontrol_ascx.@__initialized = true;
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
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSwitchContainer()
        {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			global::System.Web.UI.IParserAccessor @__parser;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.SwitchContainer = @__ctrl;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__ctrl.ID = "SwitchContainer";
            @__ctrl.Attributes["class"] = "FunctionalElementContainer Switch";
            global::System.Web.UI.HtmlControls.HtmlImage __ctrl1;
            __ctrl1 = this.@__BuildControlImg();
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(289, 300, true));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.usercontrols_map_mapswitchcontrol_ascx @__ctrl)
        {
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1;
			global::System.Web.UI.IParserAccessor @__parser;
            __ctrl1 = this.@__BuildControlSwitchContainer();
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
			this.SetStringResourcePointer(global::ASP.usercontrols_map_mapswitchcontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
