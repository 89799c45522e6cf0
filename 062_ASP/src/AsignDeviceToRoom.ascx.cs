/*
 * Fills the device row's labels from the Node property on load, then passes the node and its map
 * value to the RoomAssign control.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;

public class Panels_Computer_Assistants_Rooms_AsignDeviceToRoom : System.Web.UI.UserControl
{
    protected ASP.usercontrols_roomassign_ascx RoomAssign;
    protected Label IdentifierType;
    protected Label IdentifierDisplayName;
    protected Label IdentifierLong;

    /// <summary>
    /// Must be set before Page_Load, which reads it without a null check.
    /// </summary>
    public HBNode Node { get; set; }
    public UserControls_RoomAssign RoomControl { get { return this.RoomAssign; } }

    protected void Page_Load(object sender, EventArgs e)
    {
        var map = Node.ReadText("PosP", "", false);
        var identifierDisplayName = Node.DisplayName;
        var identifierLong = Node.EntryName;
        
        IdentifierType.Text= "["+ HBNode.GetResourcedType(Node.HouseBaseType) +"] ";
        IdentifierDisplayName.Text = identifierDisplayName + " | ";
        // The entry name is left out when it matches the display name ignoring case. For example,
        // display Lamp, entry lamp and map M1 give " (M1)".
        IdentifierLong.Text = (identifierDisplayName.Equals(identifierLong, StringComparison.CurrentCultureIgnoreCase) ? "" : identifierLong) + " (" + map + ")";

        RoomAssign.LimitToMap = map;
        RoomAssign.Node = Node;
        
    }
}
