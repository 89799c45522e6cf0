/*
 * Edits one dashboard symbol inside a config tab. Page_Init keys the tab by the symbol's entry
 * name, and Page_Load fills the editor controls from Symbol on the first request only, so a
 * postback keeps the user's edits. Save copies the controls back into Symbol and stores it through
 * HBDashboard. The host must set Symbol before Init, because both handlers dereference it.
 */
using System;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Controls.AlarmZones;

public partial class Panels_Computer_Dashboard_DashboardConfigTopIcon : System.Web.UI.UserControl
{
    #region Properties

    public HBDashboard.DashboardSymbol Symbol { get; set; }

    #endregion

    #region Event-Methods

    protected void Page_Init(object sender, EventArgs e)
    {
        ConfigTab.Tab = Symbol.EntryName;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        ConfigTab.Title = Symbol.EntryName;
        DleteSymbolBtn.OnClientClick += "altavioConfirm(this,'" + Visi2Helper.UrlEncode(Resources.Resource.SYMBOL_DELETE_CONFIRM) + "');return false; ";
        if (!IsPostBack)
        {
            IconSelecter.SelectedIconValue = Symbol.Symbol;
            VisibilityPrg.Program = Symbol.VisibilityPrg;
            IconColor.ColorTextBox.Text = Symbol.Color;
            PriorityDropdown.SelectedValue = Symbol.Index.ToString();
        }
    }

    #endregion

    #region Publix Methods

    public void Save()
    {
        Symbol.Symbol = IconSelecter.SelectedIconValue;
        Symbol.VisibilityPrg = VisibilityPrg.Program;
        Symbol.Color = IconColor.ColorTextBox.Text;
        // int.Parse throws on a non-integer value, which leaves the fields above changed in memory
        // but not stored.
        Symbol.Index = int.Parse(PriorityDropdown.SelectedValue);

        new HBDashboard(false).SetDashbordSymbol(Symbol);
    }

    protected void DleteSymbolBtn_OnClick(Object sender, EventArgs e)
    {
        new HBDashboard(false).DeleteDashboardSymbol(Symbol.EntryName);

        // The redirect goes back to the current URL with selectedTab set to 0, because the deleted
        // symbol's tab no longer exists.
        var rd = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "0");
        Response.Redirect(rd);
    }
    #endregion
}
