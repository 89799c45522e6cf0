namespace ASP
{
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Map/MapControl.ascx (162), which the
    /// visualisation tab names as a type; built here from the plainest markup its code-behind
    /// declares (one place holder) and served precompiled.
    /// </summary>
    public class usercontrols_map_mapcontrol_ascx : global::UserControls_Map_MapControl
    {
        public usercontrols_map_mapcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Map/MapControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.PlaceHolderSmartIcon = new PlaceHolder { ID = "PlaceHolderSmartIcon" };
            ((System.Web.UI.IParserAccessor)this).AddParsedSubObject(this.PlaceHolderSmartIcon);
        }
    }
}
