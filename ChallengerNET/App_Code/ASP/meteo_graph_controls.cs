namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/UserControls/GraphControl.ascx (094), which the meteo graph names as
    /// a type: what its markup (094_part/src/GraphControl.ascx) holds, built as the generated class
    /// would: the chosen time frame, the update panel with the axis labels and the chart area, the
    /// time-span list in its panel below it and the loading picture, these in the graph's box. Served precompiled.
    /// </summary>
    public class usercontrols_graphcontrol_ascx : global::UserControls_GraphControl
    {
        public usercontrols_graphcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/GraphControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.HiddenSelectedTimeFrame = new HiddenField { ID = "HiddenSelectedTimeFrame" };
            this.LabelX = new Label { ID = "LabelX", CssClass = "labelX" };
            this.LabelY = new Label { ID = "LabelY" };
            this.GraphUpdatePanel = new UpdatePanel { ID = "GraphUpdatePanel", ChildrenAsTriggers = true, UpdateMode = UpdatePanelUpdateMode.Conditional };
            Control content = this.GraphUpdatePanel.ContentTemplateContainer;
            content.Controls.Add(this.LabelX);
            content.Controls.Add(new LiteralControl("<div id=\"chartArea\" style=\"height: 250px; width: 100%; display: inline-flex; min-width: 300px; float: left;\"></div>"));
            content.Controls.Add(this.LabelY);
            this.AnimatedSelectTimeSpan = new usercontrols_animatedlistelements_ascx { ID = "AnimatedSelectTimeSpan" };
            this.AnimatedPanel = new Panel { ID = "AnimatedPanel", CssClass = "AnimatedSlider", Width = 700 };
            this.AnimatedPanel.Controls.Add(this.AnimatedSelectTimeSpan);
            this.AniamtedLoading = new HtmlImage { ID = "AniamtedLoading", Src = "~/Theme/Symbols/loading_animated.gif" };
            foreach (Control control in new Control[] { this.HiddenSelectedTimeFrame, new LiteralControl("<div class=\"graphMain\">"), this.GraphUpdatePanel, new LiteralControl("<div style=\"clear: both; height: 30px;\"></div>"), this.AnimatedPanel, this.AniamtedLoading, new LiteralControl("</div>") })
            {
                ((IParserAccessor)this).AddParsedSubObject(control);
            }
        }
    }

    /// <summary>
    /// The control class of ~/Panels/Computer/Assistants/SetMeteo/MeteoGraph.ascx (151), which the
    /// meteo pop-up's panel names as a type: what its markup holds, the meteo's entry name and the
    /// graph control. Served precompiled.
    /// </summary>
    public class panels_computer_assistants_setmeteo_meteograph_ascx : global::Panels_Computer_Assistants_SetMeteo_MeteoGraph
    {
        public panels_computer_assistants_setmeteo_meteograph_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetMeteo/MeteoGraph.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.HiddenMeteo = new HiddenField { ID = "HiddenMeteo" };
            this.Graph = new usercontrols_graphcontrol_ascx { ID = "Graph" };
            ((IParserAccessor)this).AddParsedSubObject(this.HiddenMeteo);
            ((IParserAccessor)this).AddParsedSubObject(this.Graph);
        }
    }

    /// <summary>
    /// The control class of ~/mobile/UserControls/MobileMapPopupMeteo.ascx, which has neither
    /// markup nor a generated class in the tree: the plainest markup for what its code-behind
    /// (103_UserControls/src/MobileMapPopupMeteo.ascx.cs) declares, the meteo's label and its
    /// graph. Served precompiled.
    /// </summary>
    public class mobile_usercontrols_mobilemappopupmeteo_ascx : global::Mobile_UserControls_MobileMapPopupMeteo
    {
        public mobile_usercontrols_mobilemappopupmeteo_ascx()
        {
            this.AppRelativeVirtualPath = "~/mobile/UserControls/MobileMapPopupMeteo.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.MeteoLabel = new Label { ID = "MeteoLabel" };
            this.MetoDisplayGraph = new panels_computer_assistants_setmeteo_meteograph_ascx { ID = "MetoDisplayGraph" };
            ((IParserAccessor)this).AddParsedSubObject(this.MeteoLabel);
            ((IParserAccessor)this).AddParsedSubObject(this.MetoDisplayGraph);
        }
    }
}
