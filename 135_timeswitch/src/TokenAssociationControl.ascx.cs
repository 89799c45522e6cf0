/*
 * Manages the token list of the identity named by the id query value. Each load hides the master
 * page's config form and fetches the identity so its tokens can be processed. Saving posts a
 * semicolon-separated token list to the service for the identity number held by the hosting
 * ConfigIdentity page, then navigates back to the identity page. RenderTokens can instead rebuild
 * tokens from the name and timestamp text boxes. The remaining methods switch which of the list,
 * new-token and manage panels are visible.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

using System.Web.Configuration;
using Newtonsoft.Json;
using System.Data.SqlClient;

public partial class Panels_Computer_Assistants_IdentityManagement_TokenAssociationControl : System.Web.UI.UserControl
{


    protected void Page_Load(object sender, EventArgs e)
    {
        var configControl = (ConfigForm)Page.Master.FindControl("ConfigForm");

        if (configControl != null)
            configControl.Visible = false;


        GetIdentity();
    }

    protected void ButtonSave_OnClick(object sender, EventArgs e)
    {
        // Reads the raw posted field, so nothing happens when the form posted no tokenName value.
        var tokenList = Request.Form["tokenName"];

        if (tokenList != null)
        {
            var obj = (dynamic)HelperMethods.FindControlIterative(this, "TokenList");

            if (obj != null)
                obj.Visible = false;

            UpdateTokens(tokenList);
        }
    }

    private void UpdateTokens(string tokenList)
    {
        // The cast throws when this control is hosted on any page other than ConfigIdentity.
        var parent = (Panels_Computer_Assistants_IdentityManagement_ConfigIdentity)Page;
        var configForm = (ConfigForm)Page.Master.FindControl("ConfigForm");

        if (configForm != null)
            configForm.Visible = false;

        using (var client = new ControlChannelWebserviceClient())
        using (var router = new PanelNavigation())
        {
            // E.g. "alpha;beta" is sent as two tokens, while an empty string becomes one empty
            // token.
            client.UpdateIdentityTokens(parent.GetIdentityId(), tokenList.Split(';'));
            router.GoToIdentityPage();
        }
    }

    private void GetIdentity()
    {
        Identity identity;

        using (var client = new ControlChannelWebserviceClient())
        {
            identity = client.FetchIdentityById(Int32.Parse(Request.QueryString["id"]));
        }

        if (identity.TokenList.Count > 0)
            RenderTokens(identity.TokenList);
    }

    public void RenderTokens(List<Token> fetchedTokens = null)
    {
        List<Token> tokens;

        if (fetchedTokens == null)
        {
            var tokenObj = (dynamic)HelperMethods.FindControlIterative(this, "TokenName");
            var tokenTimestampsObj = (dynamic)HelperMethods.FindControlIterative(this, "TokenTimestamp");

            // A single match comes back as one TextBox, so it is wrapped in an array so it can be
            // indexed like several matches.
            if (tokenObj is TextBox)
                tokenObj = new[] { tokenObj };

            if (tokenTimestampsObj is TextBox)
                tokenTimestampsObj = new[] { tokenTimestampsObj };

            if (tokenObj == null || tokenTimestampsObj == null)
                return;

            tokens = new List<Token>();
            var itemcount = 0;

            foreach (var name in tokenObj)
            {
                // Names and timestamps are paired by position, and a blank timestamp skips that
                // name.
                if (tokenTimestampsObj[itemcount].Text == string.Empty)
                {
                    itemcount += 1;
                    continue;
                }

                var timestamps = ConvertStringToArray(tokenTimestampsObj[itemcount].Text);
                // The timestamp text must split into at least seven parts, which become the seven
                // values after the trimmed name.
                tokens.Add(new Token(name.Text.Trim(), timestamps[0], timestamps[1], timestamps[2], timestamps[3], timestamps[4], timestamps[5], timestamps[6]));

                itemcount += 1;
            }
        }
        else
        {
            tokens = fetchedTokens;
        }

        var list = new List<string>();

        foreach (var token in tokens)
            list.Add(token.GetTokenCode());
    }

    /// <summary>
    /// Converts a string into an array starting by commas
    /// </summary>
    /// <param name="str"></param>
    /// <returns>Array: array of strings</returns>
    public string[] ConvertStringToArray(string str)
    {
        // E.g. "1,2;3" splits on semicolons into "1,2" and "3", and the commas inside each part
        // become semicolons, giving ["1;2", "3"]. The result has one element per
        // semicolon-separated part.
        var array = str.Split(';');
        var list = new List<string> { string.Join(";", array[0].Split(',')) };

        for (var j = 0; j < array.ToList().Count - 1; j++)
            list.Add(string.Join(";", array[j + 1].Split(',')));

        return list.ToArray();
    }

    public bool GetActiveStatus()
    {
        // Active means the NewToken container has no EntryActive child control.
        return NewToken.FindControl("EntryActive") == null;
    }

    public void AddNewTokenBox()
    {
        var configControl = (ConfigForm)Page.Master.FindControl("ConfigForm");
        if (configControl != null) configControl.Visible = false;

        TokenList.Visible = false;
        NewToken.Visible = true;
        ManageButton.Visible = true;
    }

    public void HideControl()
    {
        var configControl = (ConfigForm)Page.Master.FindControl("ConfigForm");

        if (configControl != null)
            configControl.Visible = false;

        TokenList.Visible = false;
        NewToken.Visible = false;
        ManageButton.Visible = false;
    }
}
