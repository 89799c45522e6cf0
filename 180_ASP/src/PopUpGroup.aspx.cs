/*
 * Lets a user build or edit a group of map elements laid out on a 4x4 grid of cells in a popup. On
 * first load, Page_Load fills the cells either from the group list held in session under
 * "map|group", or, for a new group, from two element directories given in the query string,
 * placing each in a free cell found by GetContainerByXY. ButtonOkClicked reads the placed and
 * removed elements from two hidden fields. It writes the group name and cell coordinates into each
 * placed element's PosG, PosGy and PosGx entries and deletes those entries for removed ones. It
 * then clears the cached map elements and reloads the parent page.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using InterfacesAndClasses;
using System.Web.UI.WebControls.Expressions;

public partial class Panels_Computer_Map_PopUpGroup : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    #region "Members"
    /// <summary>
    /// Set only while the first load runs; on postback they stay empty, so ButtonOkClicked takes
    /// the name from TextBoxGroupName instead.
    /// </summary>
    private string _groupname = string.Empty;
    private string _map = string.Empty;
    /// <summary>
    /// The element from "elem2", which is added to the group.
    /// </summary>
    private HouseBaseAccess _hbaElement;
    /// <summary>
    /// The element from "elem1", whose PosG and PosP entries decide whether an existing group is
    /// opened.
    /// </summary>
    private HouseBaseAccess _hbaGroup;
    #endregion

    #region "Properties"
    protected new DefaultProfile Profile
    {
        get { return (DefaultProfile)HttpContext.Current.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)HttpContext.Current.ApplicationInstance; }
    }
    #endregion

    protected void Page_Load(object sender, System.EventArgs e)
    {
        // The grid is built only on first load; a postback relies only on the hidden fields and
        // the textbox.
        if (IsPostBack) return;

        // move default close button, because we need own Ok button
        HtmlContainerControl btnClose = (HtmlContainerControl)Master.FindControl("DivButtonClose");
        btnClose.Attributes["style"] = "position:absolute;bottom:0px;right:55px";

        HtmlContainerControl popup_title = (HtmlContainerControl)Master.FindControl("popup_title");
        if (!string.IsNullOrEmpty(Request.QueryString["group"]))
        {
            // Edit mode: the group's members come from the session cache and not from the query
            // string.
            _groupname = Visi2Helper.UrlDecode(Request.QueryString["group"]);
            _map = Visi2Helper.UrlDecode(Request.QueryString["map"]);
            popup_title.InnerText = string.Format(Resources.Resource.CONFIG_GROUP_EDIT_0, _groupname);
            InitElementsFromGroup(_map, _groupname);
        }
        else // neue Gruppe!
        {
            popup_title.InnerText = Resources.Resource.CONFIG_GROUP_EDIT;

            if (!string.IsNullOrEmpty(Request.QueryString["elem1"]))
            {
                // The leading backslash is trimmed because Path.Combine returns the second
                // argument unchanged when it is rooted, which would drop HouseBasePath.
                string elem1Dir = Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.UrlDecode(Request.QueryString["elem1"]).TrimStart('\\'));
                if (!Visi2Helper.IsPathWithinHouseBasePath(elem1Dir))
                    throw new ArgumentException(Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_1);
                _hbaGroup = new HouseBaseAccess(elem1Dir);
                _groupname = _hbaGroup.ReadText("PosG", string.Empty);
                _map = _hbaGroup.ReadText("PosP", string.Empty);
                // If elem1 already belongs to a group, that group is opened; otherwise a new group
                // is named after elem1 and elem1 takes cell 0,0.
                if (!string.IsNullOrEmpty(_groupname))
                {
                    InitElementsFromGroup(_map, _groupname);
                }
                else
                {
                    _groupname = _hbaGroup.GetDescOrEntryName();
                    // add 1st Element to Container 0,0
                    AddElementToContainer(_hbaGroup, 0, 0);
                }
            }
            else
            {
                throw new ArgumentException(Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_1);
            }

            if (!string.IsNullOrEmpty(Request.QueryString["elem2"]))
            {
                string elem2Dir = Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.UrlDecode(Request.QueryString["elem2"]).TrimStart('\\'));
                if (!Visi2Helper.IsPathWithinHouseBasePath(elem2Dir))
                    throw new ArgumentException(Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_2);
                _hbaElement = new HouseBaseAccess(elem2Dir);
                // elem2 is added only if it is not already in this group (it would have been
                // loaded from session) and is not elem1 itself. Starting the search at 0,0 puts it
                // in the first free cell, e.g. 1,0 when elem1 holds 0,0.
                String groupTemp = _hbaElement.ReadText("PosG", string.Empty);
                // groupTemp muss leer sein (sonst wird das element auch einer anderen group zugewiesen) oder
                // ungleich groupname
                if ((string.IsNullOrEmpty(groupTemp) || _groupname != groupTemp) && _hbaGroup.EntryName != _hbaElement.EntryName)
                    AddElementToContainer(_hbaElement, 0, 0);
            }
            else
            {
                throw new ArgumentException(Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_2);
            }
        }

        TextBoxGroupName.Text = _groupname;
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // Always passes, so Page.IsValid depends only on the page's other validators.
        e.IsValid = true;
    }

    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        if (!Page.IsValid) return;

        String data = HiddenFieldData.Value;
        // Entries have the form "dir|cellid" and are separated by ';'; pieces without '|', such as
        // the empty one after a trailing ';', are skipped.
        foreach (String xyData in data.Split(';'))
        {
            if (!xyData.Contains("|")) continue;

            String[] xyArray = xyData.Split('|');
            var hba = new HouseBaseAccess(xyArray[0]);
            if (Visi2Helper.IsPathWithinHouseBasePath(xyArray[0]) && hba.Exists())
            {
                hba.WriteText("PosG", TextBoxGroupName.Text);
                // Coordinates are single characters from the end of the cell id: for "_2_3", y is
                // '2' and x is '3'. This works because cell indices are 0 to 3.
                hba.WriteText("PosGy", xyArray[1].Substring(xyArray[1].Length - 3, 1));
                hba.WriteText("PosGx", xyArray[1].Substring(xyArray[1].Length - 1, 1));
            }
        }

        // Removing the three entries detaches each listed element from its group; empty pieces
        // between separators are skipped.
        String trash = HiddenFieldTrash.Value;
        if (trash.Split(';') != null)
        {
            foreach (String hbaDir in trash.Split(';'))
            {
                if (String.IsNullOrEmpty(hbaDir)) continue;

                var hba = new HouseBaseAccess(hbaDir);
                if (Visi2Helper.IsPathWithinHouseBasePath(hbaDir) && hba.Exists())
                {
                    hba.DeleteText("PosG");
                    hba.DeleteText("PosGx");
                    hba.DeleteText("PosGy");
                }
            }
        }

        // force reload SMAP File, so that new subtemplate will be created
        Session["MapElements"] = null;

        // reload Map
        String script = "parent.location.href = parent.location.href;";
        // The startup script reloads the page that hosts the popup, so the map is redrawn with the
        // new grouping.
        ScriptManager.RegisterStartupScript(Page, GetType(), "reloadTopo", script, true);
    }

    private void InitElementsFromGroup(String posP, String groupname)
    {
        // Keys are "map|group", and each value is a list of "dir;x;y" strings; when the key is
        // absent, nothing is added.
        Hashtable mapGroups = (Hashtable)Session["MapGroups"];
        if (mapGroups.ContainsKey(posP + "|" + groupname))
        {
            List<String> groupElements = (List<String>)mapGroups[posP + "|" + groupname];
            foreach (String groupItem in groupElements)
            {
                String[] groupElementXY = groupItem.Split(';');
                String hbDirectory = groupElementXY[0];
                var hba = new HouseBaseAccess(hbDirectory);
                if (hba.Exists())
                {
                    int posGx, posGy;
                    // A coordinate that fails to parse stays 0.
                    int.TryParse(groupElementXY[1], out posGx);
                    int.TryParse(groupElementXY[2], out posGy);
                    AddElementToContainer(hba, posGx, posGy);
                }
             }
        }
    }

    private void AddElementToContainer(HouseBaseAccess hba, int posGx, int posGy)
    {
        // When all 16 cells are taken, container is null and the element is not shown.
        HtmlControl container = GetContainerByXY(posGx, posGy);
        if (container != null)
        {
            container.Controls.Add(CreateSmartIcon(hba.HauseBasePath));
            // Stores the last four characters of the cell id, e.g. "_2_3", which hold the cell's y
            // and x.
            container.Attributes["xy"] = container.ClientID.Substring(container.ClientID.Length - 4);
        }
    }

    private HtmlControl GetContainerByXY(int x, int y)
    {
        // Only the upper bound is clamped; the search below wraps within 0 to 3.
        if (x > 3) x = 3;
        if (y > 3) y = 3;

        // Each of the 16 passes tests one cell, in row order from the start cell, wrapping from
        // 3,3 to 0,0. Example: with 3,1 taken, the next cell tried is 0,2.
        for (int i = 0; i < 16; i++)
        {
            // find first free item for here direct use x+y
            foreach (Control c in UlContainer.Controls)
            {
              // position not used
                if ((c != null) && (c is HtmlControl) && ((c.ClientID.EndsWith((y) + "_" + (x)))) && (c.Controls.Count == 0))
                {
                   // A cell matches when its client id ends with "y_x" and it has no child
                   // controls yet.
                   return (HtmlControl)c;
                }
            }

            // dann nächste hier erstmal "rechts"
            x++;
            if (x > 3)
            {
                x = 0;
                y++;
            }

            if (y > 3)
            {
                y = 0;
                x = 0;
            }
            // continue with next cell
            // dh wenn zu ende, dann springe wieder auf anfang 
        }

        return null;
    }

    private HtmlControl CreateSmartIcon(string dir)
    {
        var hba = new HouseBaseAccess(dir);
        var img = new HtmlGenericControl("img");
        string sURL = SmartIconHelper.CreateUrl(hba, Application);
        // "&CPPS=0" is appended to the icon URL when the CPPS check returns false.
        if (!CPPS.YesOrNoAdvanced(Application)) sURL += "&CPPS=0";
        img.Attributes["src"] = sURL;
        img.Attributes["width"] = "30";
        img.Attributes["height"] = "30";
        img.Attributes["class"] = "draggable tooltip";
        string desc = hba.GetDescOrEntryName();
        img.Attributes["title"] = desc;
        // The hbpath attribute keeps the element's directory on the image.
        img.Attributes["hbpath"] = dir;

        return img;
    }
}
