namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/mobile/UserControls/TimeswitchStatus.ascx
    /// (103_UserControls/src/PelleVan/mobile/UserControls/TimeswitchStatus.ascx), which the time and
    /// sun switch entries name as a type; built here from that markup (three columns: last, next
    /// and today's status) and served precompiled.
    /// </summary>
    public class mobile_usercontrols_timeswitchstatus_ascx : global::mobile_Assistants_Timeswitch_TimeswitchStatus
    {
        public mobile_usercontrols_timeswitchstatus_ascx()
        {
            this.AppRelativeVirtualPath = "~/mobile/UserControls/TimeswitchStatus.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            HtmlGenericControl main = Div("w-100 pb-2 b-bot-1-gray");

            this.LastStatus = Div("tmi-off-minimal font-33");
            this.LastStatus.ID = "LastStatus";
            this.LabelLastStatus = new Label { ID = "LabelLastStatus", CssClass = "font-12" };
            this.LabelLastStatusDate = new Label { ID = "LabelLastStatusDate", CssClass = "font-10" };
            main.Controls.Add(Column(global::Resources.Resource.CONFIG_LAST, this.LastStatus, this.LabelLastStatus, this.LabelLastStatusDate));

            this.nextStatus = Div("tmi-clock font-33");
            this.nextStatus.ID = "nextStatus";
            this.LabelStatusNext = new Label { ID = "LabelStatusNext", CssClass = "font-12" };
            this.LabelStatusNextDate = new Label { ID = "LabelStatusNextDate", CssClass = "font-10" };
            main.Controls.Add(Column(global::Resources.Resource.CONFIG_NEXT, this.nextStatus, this.LabelStatusNext, this.LabelStatusNextDate));

            this.ActiveToday = Div("tmi-calendar-1 font-33");
            this.ActiveToday.ID = "ActiveToday";
            this.LabelStatusActive = new Label { ID = "LabelStatusActive", CssClass = "font-12" };
            this.DateFromTo = new Label { ID = "DateFromTo", CssClass = "font-10" };
            main.Controls.Add(Column(global::Resources.Resource.BUTTON_TODAY, this.ActiveToday, this.LabelStatusActive, this.DateFromTo));

            ((IParserAccessor)this).AddParsedSubObject(main);
        }

        private static HtmlGenericControl Div(string cssClass)
        {
            HtmlGenericControl div = new HtmlGenericControl("div");
            div.Attributes["class"] = cssClass;
            return div;
        }

        private static HtmlGenericControl Column(string title, HtmlGenericControl icon, Label value, Label date)
        {
            HtmlGenericControl column = Div("w-33 align-left");
            HtmlGenericControl inner = Div("col-xs-12 inline-center");
            HtmlGenericControl head = Div("col-xs-12 p-0 pb-2 inline-center");
            head.Controls.Add(new Label { CssClass = "font-13", Text = title });
            HtmlGenericControl values = Div("col-xs-12 p-0 pt-2 pb-2 inline-center");
            values.Controls.Add(value);
            values.Controls.Add(new LiteralControl("<br/>"));
            values.Controls.Add(date);
            inner.Controls.Add(head);
            inner.Controls.Add(icon);
            inner.Controls.Add(values);
            column.Controls.Add(inner);
            return column;
        }
    }
}
