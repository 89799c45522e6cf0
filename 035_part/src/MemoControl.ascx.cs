/*
 * Shows one memo as an entry row titled with its name and last-change time, with a text box
 * holding its value. Users with the "HouseStatus_Prg" right get an editable box and a delete
 * button guarded by a confirm prompt; others get a read-only box and no button. Memory must be set
 * before Page_Load reads it.
 */
using System;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using HouseBaseData.Controls;
using Resources;

public partial class Panels_Computer_Assistants_Memo_MemoControl : UserControl
{
    public HBMemo.Memory Memory { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (SecurityHelper.HasRight("HouseStatus_Prg", null))
        {
            // The client handler returns false, so the server delete only runs if altavioConfirm
            // posts back itself.
            DeleteMemory.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_MEMO_CONFIRM_DELETE) + "'); return false;";
            // Concatenating the bool yields the string 'True' here and 'False' below.
            ScriptManager.RegisterStartupScript(Page, GetType(), "init", "InitMemo('" + true + "');", true);
        }
        else
        {
            DeleteMemory.Visible = false;
            ScriptManager.RegisterStartupScript(Page, GetType(), "init", "InitMemo('" + false + "');", true);
            TextBoxValue.ReadOnly = true;
        }

        TextBoxValue.Attributes["data-memo-name"] = Memory.Name;
        EntryRow.Title = Memory.Name;
        EntryRow.Subtitle = Resource.LAST_CHANGE + ": " + Memory.LastWrite.ToString("dd.MM.yyyy HH:mm:ss");
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Runs after postback events, so the box shows the stored value rather than the posted
        // text.
        TextBoxValue.Text = Memory.Value;
    }

    protected void DeleteMemory_OnClick(object sender, EventArgs e)
    {
        HBMemo.RemoveMemory(Memory.Name);
        // Reloading the same URL renders the page without the removed memo.
        Response.Redirect(Request.RawUrl);
    }
}
