/*
 * A popup page that lets an administrator create a new info panel folder under the templates info
 * panel directory. The custom validator and the save handler both confine the entered name to that
 * directory, and the validator also rejects a name that already exists. On save the folder and its
 * description are written, cookies pointing the administration page at the new panel are set, and
 * a startup script makes the parent window navigate there.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using System.IO;

public class Panels_Computer_InfoPanel_PopUpNewInfoPanel : Visi2PageBase
{
    protected TextBox TextBoxName;
    protected RequiredFieldValidator reqName;
    protected TextBox TextBoxDescription;
    protected CustomValidator cusCustom;
    protected ASP.usercontrols_button_ascx ButtonSave;
    protected ASP.usercontrols_button_ascx ButtonClose;

    protected void Page_Load( object sender, EventArgs e )
    {
        // The administration right is checked on every request, before any validation or save
        // handler runs.
        SecurityHelper.CheckRight( SecurityHelper.administration, null );
    }
    
    protected void CustomValidation( object sender, ServerValidateEventArgs e )
    {
        // The short-circuit means Path.Combine and Directory.Exists see only names that have
        // already resolved inside the info panel folder.
        e.IsValid = IsInsideInfoPanelFolder( TextBoxName.Text ) && !Directory.Exists( Path.Combine (Visi2Helper.HouseBasePath, HouseBaseConstants.DIRECTORY_TEMPLATES, HouseBaseConstants.DIRECTORY_INFOPANELS, TextBoxName.Text ) );
    }

    private static bool IsInsideInfoPanelFolder( string name )
    {
        string baseFolder = Path.Combine( Visi2Helper.HouseBasePath, HouseBaseConstants.DIRECTORY_TEMPLATES, HouseBaseConstants.DIRECTORY_INFOPANELS );
        // The trailing separator stops a sibling such as "infopanelsX" from matching the prefix;
        // with base "...\infopanels\", the name "..\other" resolves outside it and fails.
        string basePath = Path.GetFullPath( baseFolder ).TrimEnd( Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar ) + Path.DirectorySeparatorChar;
        try
        {
            string fullPath = Path.GetFullPath( Path.Combine( baseFolder, name ) );
            // The length check rejects names like "" or "." that resolve to the base folder
            // itself.
            return fullPath.Length > basePath.Length && fullPath.StartsWith( basePath, StringComparison.OrdinalIgnoreCase );
        }
        // A name with characters a path may not hold (on Windows e.g. ':', '|' or '<') makes the
        // path calls throw; it is reported invalid as well.
        catch ( ArgumentException )
        {
            return false;
        }
        catch ( NotSupportedException )
        {
            return false;
        }
    }
    
    protected void ButtonSaveClicked( object sender, EventArgs e )
    {
        // The containment check is repeated here; the existence check is left to the validator.
        if ( Page.IsValid && IsInsideInfoPanelFolder( TextBoxName.Text ) )
        {
            try
            {
                HouseBaseAccess houseBaseAccess = new HouseBaseAccess( Path.Combine( Visi2Helper.HouseBasePath, HouseBaseConstants.DIRECTORY_TEMPLATES, HouseBaseConstants.DIRECTORY_INFOPANELS, TextBoxName.Text ) );
                Directory.CreateDirectory( houseBaseAccess.HauseBasePath );

                string description = TextBoxDescription.Text;
                // An empty description falls back to the panel name.
                if (string.IsNullOrEmpty(description))
                    description = TextBoxName.Text;
                houseBaseAccess.WriteText( HouseBaseConstants.INFOPANEL_PROPERTY_DESCRIPTION, description );

                Visi2Helper.WriteCookie( Response, Visi2Constants.COOKIE_PANEL_TEMPLATES, HouseBaseConstants.DIRECTORY_PANELS );
                
                // The id parameter is the slash-joined relative path of the new panel,
                // URL-encoded.
                Visi2Helper.WriteCookie( Response, Visi2Constants.COOKIE_BASEURL, Page.ResolveUrl( Visi2Constants.PATH_CONFIG_ADMINISTRATION ) + "?" + Visi2Constants.ID_PARAMETER + "=" + Visi2Helper.UrlEncode( HouseBaseConstants.DIRECTORY_TEMPLATES + HouseBaseConstants.DIRECTORY_SEPARATOR + HouseBaseConstants.DIRECTORY_INFOPANELS + HouseBaseConstants.DIRECTORY_SEPARATOR + TextBoxName.Text ) );
                Visi2Helper.WriteCookie( Response, Visi2Constants.COOKIE_SECTION, Visi2Constants.ADMINISTRATION_INFOPANEL + Visi2Helper.GetStringWithoutSpecialChars( TextBoxName.Text ) );
                
                // The script runs in the parent frame once the popup page loads.
                string script = "window.parent.NavigateToUrlInMenuByPath( '" + Page.ResolveUrl( PathConstants.pathConfigAdministration ) + "' );";
                Page.ClientScript.RegisterStartupScript( GetType(), string.Empty, ScriptHelper.GetScript( script ) );
            }
            catch ( Exception ex )
            {
                // Any failure is rethrown with a fixed message, keeping the cause as the inner
                // exception.
                throw new Exception( "Couldn't create infopanel!", ex );
            }
        }
    }
}
