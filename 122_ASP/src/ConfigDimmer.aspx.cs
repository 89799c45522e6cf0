/*
 * Edits the live configuration entry of one dimmer, named by the "name" query string. Page_Init
 * resolves that entry's folder under the house base live table, rejects names that resolve outside
 * it with HTTP 400, gives one HouseBaseAccess to every tab control, and fills the dimmer fields
 * from stored text values. When the master page raises SaveClicked, each tab saves and the dimmer
 * values are written back, skipping rows that were hidden at init.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.IO;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_SetDimmer_ConfigDimmer : Visi2PageBase
{
    private string m_Name;
    private HouseBaseAccess m_Hba;

    #region Page

    protected void Page_Init ( object sender, EventArgs e )
    {
        ((MasterPages_Config)this.Master).SaveClicked += new EventHandler ( Config_SaveClicked );

        if ( ! string.IsNullOrEmpty ( Request.QueryString [ "name" ] ) )
        {
            m_Name = Visi2Helper.UrlDecode ( Request.QueryString [ "name" ] );
        }

        string liveFolder = Path.Combine ( Visi2Helper.HouseBasePath, HouseBaseHelper.FOLDER_NAME_MH_CONFIG, HouseBaseHelper.TABLE_NAME_LIVE );
        string entryPath  = Path.Combine ( liveFolder, m_Name );

        // The combined path is resolved before use, so a name containing parent-folder segments
        // cannot reach entries outside the live folder.
        if ( ! IsInsideFolder ( liveFolder, entryPath ) )
        {
            throw new HttpException ( 400, "Invalid entry name." );
        }

        m_Hba = new HouseBaseAccess ( entryPath );

        ConfigTabCommon    .Hba = m_Hba;
        ConfigTabVisu      .Hba = m_Hba;
        ConfigTabPrg       .Hba = m_Hba;
        ConfigTabInterface .Hba = m_Hba;
        ConfigTabFunctionDesc.Hba = m_Hba;
        ConfigTabDimmer    .Title = "Dimmer: " + HouseBaseHelper.GetDescriptionOrEntryName ( m_Hba );

        if ( ! m_Hba.ExistsText ( "DoNotFade" ) )
        {
            ConfigRowDotNotFade.Visible = false;
        }
        else
        {
            // The checkbox shows the inverse of DoNotFade, so a stored "true" shows fading as off.
            BoolFading .BoolValue     = ! m_Hba.ReadBooleanText ( "DoNotFade", "false" );
        }

        IntAutoOffSpeed.IntValue      = m_Hba.ReadIntegerText ( "AutoOffSpeed", 250 );

        // The row is hidden only when both keys are missing; if just one exists, the other shows
        // its default of 0 or 255.
        if ( ! m_Hba.ExistsText ( "MinValue" ) && ! m_Hba.ExistsText  ( "MaxValue" ) )
        {
            ConfigRowMinMaxValue.Visible = false;
        }
        else
        {
            IntMinValue   .IntValue       = m_Hba.ReadIntegerText ( "MinValue", 0 );
            IntMaxValue   .IntValue       = m_Hba.ReadIntegerText ( "MaxValue", 255 );
        }
    }

    protected void Page_Load ( object sender, EventArgs e )
    {
    }

    /// <summary>
    /// Compares full paths with trailing separators trimmed; requiring the separator after the base
    /// means base C:\hb\Live rejects C:\hb\Live2\x.
    /// </summary>
    private static bool IsInsideFolder ( string baseFolder, string path )
    {
        string fullBase = Path.GetFullPath ( baseFolder ).TrimEnd ( Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar );
        string fullPath = Path.GetFullPath ( path ).TrimEnd ( Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar );

        return string.Equals ( fullPath, fullBase, StringComparison.OrdinalIgnoreCase )
            || fullPath.StartsWith ( fullBase + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase );
    }

    #endregion

    #region Controls Event Handler

    private void Config_SaveClicked ( object e, EventArgs o )
    {
        ConfigTabCommon     .Save ();
        ConfigTabVisu       .Save ();
        ConfigTabPrg        .Save ();
        ConfigTabInterface  .Save ();
        ConfigTabFunctionDesc.Save ();

        // Visible still holds the decision made in Page_Init, so keys that were absent then are
        // not written.
        if ( ConfigRowDotNotFade.Visible )
        {
            m_Hba.WriteText ( "DoNotFade", (! BoolFading.BoolValue ).ToString () );
        }
        // AutoOffSpeed is always written, so an entry without it gains the shown value, 250 by
        // default.
        m_Hba.WriteText ( "AutoOffSpeed", IntAutoOffSpeed.IntValue + string.Empty );
        
        if ( ConfigRowMinMaxValue.Visible )
        {
            m_Hba.WriteText ( "MinValue", IntMinValue.IntValue + string.Empty );
            m_Hba.WriteText ( "MaxValue", IntMaxValue.IntValue + string.Empty );
        }
    }

    #endregion
}
