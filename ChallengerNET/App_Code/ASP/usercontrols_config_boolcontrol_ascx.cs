namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/UserControls/Config/BoolControl.ascx, which the pages name as a type
    /// and which has neither markup nor a generated class in the tree: the plainest markup for
    /// what its code-behind declares (042_part/src/BoolControl.ascx.designer.cs): a one-row table
    /// holding the "on" and the "off" button. Served precompiled.
    /// </summary>
    public class usercontrols_config_boolcontrol_ascx : global::UserControls_Config_BoolControl
    {
        public usercontrols_config_boolcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/BoolControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            Table table = new Table { ID = "ConfigTable" };
            this.ConfigTable = table;
            TableRow row = new TableRow();
            TableCell on = new TableCell();
            TableCell off = new TableCell();
            this.ConfigBreak1 = new LiteralControl();
            this.BoolOnButton = new Button { ID = "BoolOnButton" };
            this.ConfigBreak2 = new LiteralControl();
            this.BoolOffButton = new Button { ID = "BoolOffButton" };
            this.ConfigBreak3 = new LiteralControl();
            on.Controls.Add(this.ConfigBreak1);
            on.Controls.Add(this.BoolOnButton);
            on.Controls.Add(this.ConfigBreak2);
            off.Controls.Add(this.BoolOffButton);
            off.Controls.Add(this.ConfigBreak3);
            row.Cells.Add(on);
            row.Cells.Add(off);
            table.Rows.Add(row);
            ((IParserAccessor)this).AddParsedSubObject(table);
        }
    }
}
