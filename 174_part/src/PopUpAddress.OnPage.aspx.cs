/*
 * Code-behind for a popup page with three tabs: direct entry, an address list and a learning tab.
 * On first load the query string picks which tab is shown and the choice is kept in the hidden
 * field selected_tab for later postbacks. Picking a list entry copies it into TextBoxAddress, and
 * the learn button arms a one-second timer whose tick fetches the complete address list. The OK
 * button sends the address and a tab code to the parent window's getValue script.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses2;

public partial class Panels_Computer_Assistants_Common_PopUpAddress : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            // A missing "selected" parameter converts to 0, so the direct tab is shown;
            // out-of-range numbers are clamped, e.g. 7 becomes 2.
            string input_tab = Request.QueryString["selected"];
            int selected_tab = Convert.ToInt32(input_tab);
            if (selected_tab < 0)
                selected_tab = 0;
            if (selected_tab > 2)
                selected_tab = 2;

            switch (selected_tab)
            {
                case 0:
                    // Only the chosen tab loses its hiding style; the other two get display:none.
                    li_tabDirect.Attributes.Remove("style");
                    li_tabAddressList.Attributes["style"] = "display:none";
                    li_tabLearn.Attributes["style"] = "display:none";
                    break;
                case 1:
                    li_tabDirect.Attributes["style"] = "display:none";
                    li_tabAddressList.Attributes.Remove("style");
                    li_tabLearn.Attributes["style"] = "display:none";
                    break;
                case 2:
                    li_tabDirect.Attributes["style"] = "display:none";
                    li_tabAddressList.Attributes["style"] = "display:none";
                    li_tabLearn.Attributes.Remove("style");
                    break;
                default:
                    break;
            }
            this.selected_tab.Value = selected_tab.ToString();
        }
    }

    /// <summary>
    /// Unselected items before the first selected one set the text to empty, so with no selection
    /// the box ends empty; an empty list leaves it unchanged.
    /// </summary>
    protected void Changed(object sender, System.EventArgs e)
    {
        foreach (ListItem lst in ListBoxAddressList.Items)
        {
            if (lst.Selected)
            {
                TextBoxAddress.Text = lst.Value;
                break;
            }
            else
            {
                TextBoxAddress.Text = "";
            }
        }
    }

    protected void ButtonLearnClicked(object sender, EventArgs e)
    {
        TimerHelpLearn.Enabled = true;
        TimerHelpLearn.Interval = 1000;
    }

    protected void TimerTick(Object sender, EventArgs e)
    {
        // Both label writes happen in the same request, so the response renders the empty text
        // from the end of this handler.
        LabelHelpLearn.Text = GetGlobalResourceObject("Resource", "POPUP_ADDRESS_RUN_LEARNING").ToString();
        // Timer should only run once, now disable it
        TimerHelpLearn.Enabled = false;
        TimerHelpLearn.Interval = 1000;

        // Run learning process

        InterfacesAndClasses2.Address addr = new Address();
        addr.GetCompleteAddressList();

        LabelHelpLearn.Text = "";

    }

    protected void CustomValidation(object source, ServerValidateEventArgs args)
    {
    }

    protected void ButtonOkClicked(object sender, System.EventArgs e)
    {
        foreach (ListItem lst in ListBoxAddressList.Items)
        {
            if (lst.Selected)
            {
                TextBoxAddress.Text = lst.Value;
                break;
            }
        }

        object selected_tab;

        // Only tab 1 keeps its number; tabs 0 and 2 both take the branch that passes -1, so tab 2
        // sends -1.
        if (Convert.ToInt32(this.selected_tab.Value) == 1)
            selected_tab = 1;
        else 
            selected_tab = 0;

        if(selected_tab.ToString() == "0")
        {
           // JavaScriptStringEncode escapes the address so that it fits inside the double-quoted
           // script literal.
           ClientScript.RegisterStartupScript(typeof(Page), "onclick", "<script language = 'javascript'>parent.getValue(\"" + HttpUtility.JavaScriptStringEncode(TextBoxAddress.Text) + "\", -1" + "); </script>");
        }
        else
        {
           ClientScript.RegisterStartupScript(typeof(Page), "onclick", "<script language = 'javascript'>parent.getValue(\"" + HttpUtility.JavaScriptStringEncode(TextBoxAddress.Text) + "\", " + selected_tab + " ); </script>");
        }
    }
}
