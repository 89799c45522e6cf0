namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx, which the
    /// switch pages name as a type and which has neither markup nor a generated class in the tree:
    /// the plainest markup for what its code-behind declares (017_ASP/src/WeekControl.ascx.designer.cs):
    /// the hidden list of chosen days and one button per weekday in its panel, each clicking
    /// WeekDayClicked. Served precompiled.
    /// </summary>
    public class panels_computer_assistants_timeswitch_weekcontrol_ascx : global::Panels_Computer_Assistants_TimeSwitch_WeekControl
    {
        public panels_computer_assistants_timeswitch_weekcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.HiddenDaysHelper = new HiddenField { ID = "HiddenDaysHelper" };
            ((IParserAccessor)this).AddParsedSubObject(this.HiddenDaysHelper);
            this.PanelMonday = Day("Monday", out this.Monday);
            this.PanelTuesday = Day("Tuesday", out this.Tuesday);
            this.PanelWednesday = Day("Wednesday", out this.Wednesday);
            this.PanelThursday = Day("Thursday", out this.Thursday);
            this.PanelFriday = Day("Friday", out this.Friday);
            this.PanelSaturday = Day("Saturday", out this.Saturday);
            this.PanelSunday = Day("Sunday", out this.Sunday);
        }

        private Panel Day(string id, out usercontrols_button_ascx button)
        {
            Panel panel = new Panel { ID = "Panel" + id };
            button = new usercontrols_button_ascx { ID = id };
            button.Click += this.WeekDayClicked;
            panel.Controls.Add(button);
            ((IParserAccessor)this).AddParsedSubObject(panel);
            return panel;
        }
    }
}
