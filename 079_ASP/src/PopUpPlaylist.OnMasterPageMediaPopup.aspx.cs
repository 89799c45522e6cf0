/*
 * Each button handler passes the playlist name in ListName to the matching Process method on top.
 * Before posting back, the empty and delete buttons call the parent frame's
 * controlTextboxEmptyList with ListName's client id and then ask the user to confirm.
 */
using System;
using Resources;

public partial class Panels_Computer_Media_PopUpPlaylist : MasterPageMediaPopup
{
    /// <summary>
    /// Returning confirm's result cancels the postback on refusal, so ButtonEmptyClicked and
    /// ButtonDeleteClicked run only after the user agrees.
    /// </summary>
    public override void AfterInitializeComponent()
    {
        ButtonEmpty.OnClientClick = String.Format("parent.controlTextboxEmptyList('{0}');return confirm('{1}');", ListName.ClientID, Resource.BUTTON_ASK_CLEAR_LIST);
        ButtonDelete.OnClientClick = String.Format("parent.controlTextboxEmptyList('{0}'); return confirm('{1}');", ListName.ClientID, Resource.BUTTON_ASK_DELETE_LIST);
    }

    protected void ButtonSelectClicked(object sender, EventArgs e)
    {
        top.ProcessListSelected(ListName.Value);
    }

    protected void ButtonPlayClicked(object sender, EventArgs e)
    {
        top.ProcessListPlay(ListName.Value);
    }

    protected void ButtonPlayPlusClicked(object sender, EventArgs e)
    {
        top.ProcessListPlayPlus(ListName.Value);
    }

    protected void ButtonRenameClicked(object sender, EventArgs e)
    {
        top.ProcessListRename(ListName.Value);
    }

    protected void ButtonCopyClicked(object sender, EventArgs e)
    {
        top.ProcessListCopy(ListName.Value);
    }

    protected void ButtonEmptyClicked(object sender, EventArgs e)
    {
        top.ProcessListEmpty(ListName.Value);
    }

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        top.ProcessListDelete(ListName.Value);
    }

    protected void ButtonRandomClicked(object sender, EventArgs e)
    {
        top.ProcessListRandom(ListName.Value);
    }

    protected void ButtonLoopClicked(object sender, EventArgs e)
    {
        top.ProcessListLoop(ListName.Value);
    }
}
