/*
 * A popup page checks a store name and an existing folder path, then creates a folder under
 * Visi2Helper.HouseBasePath named after the name and records the path in it through
 * HouseBaseAccess. CustomValidation is the server-side check behind CustomVal, and
 * ButtonSaveClicked does nothing unless Page.IsValid is true. After a save, a startup script is
 * sent back to the browser, built around a query-string value from the request.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using InterfacesAndClasses;
using App.Protection;

public partial class Panels_Computer_Media_Config_PopUpNewMediaStore : Visi2PageBase
{
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // The checks run in order and each failure returns at once, so only the first problem's
        // message is shown; trimming makes whitespace-only input count as empty.
        if (string.IsNullOrEmpty(TextBoxName.Text.Trim()))
        {
            CustomVal.ErrorMessage = RuntimeGuard.DecryptString(16988);
            e.IsValid = false;
            return;
        }
        
        if (string.IsNullOrEmpty(TextBoxMusicFilePath.Text.Trim()))
        {
            CustomVal.ErrorMessage = RuntimeGuard.DecryptString(17034);
            e.IsValid = false;
            return;
        }
        
        // The name goes through MakeCompatibleFileName here, the same conversion the save handler
        // uses for the folder it creates.
        if (Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(17092), RuntimeGuard.DecryptString(17112), RuntimeGuard.DecryptString(17142), InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text))))
        {
            CustomVal.ErrorMessage = RuntimeGuard.DecryptString(17168);
            e.IsValid = false;
            return;
        }

        // This existence check uses the untrimmed text, while the emptiness check above used the
        // trimmed text.
        if (!Directory.Exists(TextBoxMusicFilePath.Text))
        {
            CustomVal.ErrorMessage = RuntimeGuard.DecryptString(17280);
            e.IsValid = false;
            return;
        }
        
        e.IsValid = true;
        
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // в случае если данные в п
        if (Page.IsValid)
        {
            try
            { 
                string filePath = Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(17432), RuntimeGuard.DecryptString(17452), RuntimeGuard.DecryptString(17482), InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
                // Directory.CreateDirectory also creates any missing parent folders and does
                // nothing if the folder already exists.
                Directory.CreateDirectory(filePath);
                HouseBaseAccess newHouseBase = new HouseBaseAccess(filePath);
                // TrimEnd strips every trailing character found in the returned string, however
                // many repeat.
                string musicPath = TextBoxMusicFilePath.Text.TrimEnd(RuntimeGuard.DecryptString(17508).ToCharArray());
                newHouseBase.WriteText(RuntimeGuard.DecryptString(17514), musicPath);

                // перезагружаем конфиг                     
                string script = RuntimeGuard.DecryptString(17544) + HttpUtility.JavaScriptStringEncode(Request.QueryString[RuntimeGuard.DecryptString(17686)]) + RuntimeGuard.DecryptString(17710);

                // JavaScriptStringEncode escapes the query-string value so it can sit inside a
                // JavaScript string literal in the script.
                ClientScript.RegisterStartupScript(GetType(), RuntimeGuard.DecryptString(17764), script, true);
            }
            catch (System.Exception ex)
            {
                // Any failure is rethrown with the original exception kept as the inner exception.
                throw new Exception(RuntimeGuard.DecryptString(17794), ex);
            }
        }

    }
}
