/*
 * Handles a button click by sending the command chosen in a list box as a command event over the
 * socket's local connection.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

using UserControls;

using Protocol;
using HouseBaseData;
using HouseBaseClasses;


public partial class Panels_Computer_Assistants_SetRCUSender_ConfigRCUSender : System.Web.UI.Page
{
    void ButtonExecuteCommandClicked(Object source, EventArgs e)
    {
        // With no item selected there is no command to send, so the click is ignored.
        if (ListBoxCommands.SelectedItem == null)
            return;

        // The item's value, not its display text, is the command string that gets sent.
        string text = ListBoxCommands.SelectedItem.Value;

        Socket.Instance.SendEvent(new CommandEvent(text), Socket.Connection.Local);
    }
}
