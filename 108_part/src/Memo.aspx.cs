/*
 * Builds the memo page: each request adds one MemoControl per stored memory, and a two-textbox
 * popup adds new memos. Two page methods called from client script save an edited memo value or
 * return the stored value to discard an edit. Each entry point checks the HouseStatus_Show right
 * first.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls;
using Resources;
using Newtonsoft.Json.Linq;
using System.Web.Services;

public partial class Panels_Computer_Assistants_Memo_Memo : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("HouseStatus_Show", null);

        // Dynamic controls are not kept in view state, so the list is rebuilt on every request,
        // postbacks included.
        foreach(HouseBaseData.Controls.HBMemo.Memory memory in HouseBaseData.Controls.HBMemo.FindAll())
        {
            Panels_Computer_Assistants_Memo_MemoControl memoControl = (Panels_Computer_Assistants_Memo_MemoControl) LoadControl("~/Panels/Computer/Assistants/Memo/MemoControl.ascx");
            memoControl.Memory = memory;
            PlaceHolderEntries.Controls.Add(memoControl);
        }
    }
    protected void ButtonNewMemo_OnClick(object sender, EventArgs e)
    {
        PopUpNewMemo.PopUpVisible = true;
    }
    protected void PopUpNewMemo_OnEventSaveClicked(object sender, EventArgs e)
    {
        if(HouseBaseData.Controls.HBMemo.AddMemory(PopUpNewMemo.TextBoxText, PopUpNewMemo.TextBoxText2))
        {
            // Redirecting to the same URL reloads the page so the new memo appears in the list.
            Response.Redirect(Request.RawUrl);
        }
        else
        {
            // A false result from AddMemory is shown as the memo-already-exists message.
            ScriptManager.RegisterStartupScript(Page, GetType(), "init", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_MEMO_MSG_ERR_MEMO_ALREADY_EXISTS) + "');", true);
        }
    }

    [WebMethod]
    public static string SaveMemoChange(object memoData)
    {
        SecurityHelper.CheckRight("HouseStatus_Show", null);
        // The JSON must contain memoName and memoValue; a missing key yields a null token and
        // ToString then throws.
        JToken token = JObject.Parse(memoData.ToString());
        JToken memoName = token["memoName"];
        JToken memoValue = token["memoValue"];
        HouseBaseData.Controls.HBMemo.ChangeMemory(memoName.ToString(), "", memoValue.ToString());
        return "success";
    }

    [WebMethod]
    public static string DiscardMemoChange(object memoData)
    {
        SecurityHelper.CheckRight("HouseStatus_Show", null);
        JToken token = JObject.Parse(memoData.ToString());
        JToken memoName = token["memoName"];
        // Returns the stored value so the client can restore the unsaved text.
        return HouseBaseData.Controls.HBMemo.FindMemoryByName(memoName.ToString()).Value;
    }
}
