using System;
using System.Web.UI;

/// <summary>
/// The rename button of ~/Panels/Computer/Media/Config/ConfigExternalSource.aspx, which the markup wires and the
/// kept code-behind (167) lacks: it opens the common rename pop-up on the source, as the configuration tabs' rename
/// button does (178's ConfigTabCommon).
/// </summary>
public partial class Panels_Computer_Media_Config_ConfigExternalSource
{
    protected void ButtonRenameNodeClicked(object sender, EventArgs e)
    {
        string url = "../../../Computer/Assistants/Common/PopUpRename.aspx?path=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);
        ScriptManager.RegisterStartupScript(Page, GetType(), "rename", "showPopUp('" + url + "', 500, 230);", true);
    }
}
