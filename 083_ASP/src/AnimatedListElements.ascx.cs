/*
 * Renders a list of clickable entries inside MainPanel by loading one AnimatedListElement control
 * per item in Elements during Page_Load. The current selection is held in the ActValue field, so
 * it survives postbacks; SetSelected and GetSelectedElement go through the private Selected
 * property. Entry IDs swap "_" for "PlaceHolder" and Selected swaps it back, so each entry's
 * control ID can be compared with the selection. Button clicks reach subscribers through the
 * ElementClicked delegate.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.Configuration;
using System.Web.UI;
using System.Web.UI.WebControls;
using Resources;

public partial class UserControls_AnimatedListElements : System.Web.UI.UserControl
{
    public struct ControlELement
    {
        public ControlELement(string text, string controlId)
            : this()
        {
            Text = text;
            ControlID = controlId;
        }

        public string Text { get; set; }
        public string TextSize { get; set; }
        public string Symbol { get; set; }
        public string Width { get; set; }
        public string ControlID { get; set; }
    }

    public EventHandler ElementClicked;

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack && this.HandleBindingAndPostBackForMe)
        {
            // The client-side list script is started only on the first request, and only when this
            // control handles its own binding.
            ScriptManager.RegisterStartupScript(
                Page, Page.GetType(),
                "init" + this.MainPanel.ClientID,
                "InitAnimatedList(" + this.MainPanel.ClientID + ",false,true);",
                true);
        }

        if (this.Elements != null && this.Elements.Any())
        {
            var hasSymbol = false;
            foreach (var controlElement in this.Elements)
            {
                var anEntry = (UserControls_AnimatedListElement)this.LoadControl("~/UserControls/AnimatedListElement.ascx");
                anEntry.Text = controlElement.Text;
                anEntry.TextSize = controlElement.TextSize;
                anEntry.Symbol = controlElement.Symbol;
                // Underscores become "PlaceHolder" in the entry ID, and the Selected getter
                // reverses this. For example, "a_b" becomes entry "aPlaceHolderb" and reads back
                // as "a_b".
                anEntry.ID = controlElement.ControlID.Replace("_", "PlaceHolder");
                anEntry.IsSlim = IsSlim;
                // Any entry with a symbol sets both panels to 90. The slim height of 57 applies
                // only while no earlier entry had a symbol, so slim entries after a symbol entry
                // keep the taller height.
                if (!string.IsNullOrWhiteSpace(controlElement.Symbol))
                {
                    MainPanel.Height = new Unit(90)  ;
                    hasSymbol = true;
                    ElementPanel.Height = new Unit(90);
                }
                else if (IsSlim && !hasSymbol)
                {
                    MainPanel.Height = new Unit(57);
                    ElementPanel.Height = new Unit(57);
                }

                anEntry.Selected = this.Selected == controlElement.ControlID;
                this.PlaceHolderElements.Controls.Add(anEntry);
            }
        }
    }

    public string GetSelectedElement()
    {
        return this.Selected;
    }

    public void SetSelected(string selected)
    {
        this.Selected = selected;
    }

    public bool HandleBindingAndPostBackForMe { get; set; }

    private string Selected
    {
        get
        {
            // A null or empty hidden value is set to an empty string, so the Replace below never
            // runs on null.
            if (string.IsNullOrEmpty(this.ActValue.Value))
            {
                this.ActValue.Value = string.Empty;
            }
            return this.ActValue.Value.Replace("PlaceHolder", "_");
        }
        set
        {
            this.ActValue.Value = value;
        }
    }

    public string MainPanelClientID()
    {
        return this.MainPanel.ClientID;
    }

    public List<ControlELement> Elements { get; set; }

    public bool IsSlim { get; set; }

    protected void ButtonClick_OnClick(object sender, EventArgs e)
    {
        if (this.ElementClicked != null)
        {
            this.ElementClicked(this, e);
        }
    }
}
