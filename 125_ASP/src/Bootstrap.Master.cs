/*
 * Master page that passes its page and session to Visi2Helper.SetLastAccessed on every load and
 * returns its ContentPlaceHolder to callers through GetContentPlaceHolder.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using HouseBaseData.Enum;
using HouseBaseData.Actors;

public partial class MasterPages_Bootstrap : MasterPage
{
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
    }
    public ContentPlaceHolder GetContentPlaceHolder()
    {
        return this.ContentPlaceHolder;
    }
    
}
