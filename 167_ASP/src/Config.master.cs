/*
 * Master page for configuration pages; it exposes its tabs control and lets pages give web
 * controls the "text" CSS class, with optional extra class text.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Security.Permissions;


using UserControlResources;
using InterfacesAndClasses;
using HouseBaseData;

public partial class MasterPages_Config : System.Web.UI.MasterPage
{
  #region Properties

  public ConfigTabsControl TabsControl
  {
    get { return this.tabsControl; }
  }//panalsTabsControl

  #endregion


  protected void ApplyTextCssTo(WebControl control)
  {
    // An empty suffix sets the class to exactly "text".
    ApplyTextCssTo(control, String.Empty);
  }//applyTextCssTo(control)


  protected void ApplyTextCssTo(WebControl control, String additionalCssEntries)
  {
    // The suffix is appended without a separator, so " wide" gives "text wide" but "wide" gives
    // "textwide".
    control.Attributes.Add("class", "text" + additionalCssEntries);
  }//applyTextCssTo(control, cssStyles)
}// Class MasterPages_Config
