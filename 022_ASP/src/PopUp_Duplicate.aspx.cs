/*
 * Handles the server side of a duplicate-object popup. The duplicate button only registers a
 * client script that closes the popup. A custom validator checks the proposed new name against
 * naming rules and existing variable names, then reports the result to a client function.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Xml.Linq;
using System.Data;

////////////////////////////////////////////////////////////////////////////////////
///Purpose: Duplicate Object
////////////////////////////////////////////////////////////////////////////////////

/// <summary>
/// Panels_Computer_Assistants_Common_PopUp_Duplicate
/// </summary>
public partial class Panels_Computer_Assistants_Common_PopUpDuplicate : Visi2PageBase
{
    #region EventHandler
    /// <summary>
    /// verarbeitet den Click-Event des Buttons Duplizieren
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonDuplicateClicked(object sender, EventArgs e)
    {
        // Only asks the browser to run ClosingDuplicateAfterClick; this handler does nothing else
        // on the server.
        Javascript.ScriptRegister((Page)this, this.GetType(), "btnDuplicate", "<script type='text/javascript'>ClosingDuplicateAfterClick();</script>", false);
    }
    /// <summary>
    /// Eventhandler neuen Namen verifizieren
    /// </summary>
    /// <param name="sender">Sender</param>
    /// <param name="e">Eventwerte</param>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        ///ueberpruefe, ob der Name schon vergeben ist
        string value = TextBoxNewName.Text;
        try
        {
            // Rejects empty names, names of 150 or more characters, names failing IsNameOK and
            // names starting with an underscore. The empty check comes first, so Substring(0, 1)
            // never sees an empty string.
            if (string.IsNullOrEmpty(value) || (value.Length >= 150) || !Variablen.VariableDefinition.IsNameOK(value) || (value.Substring(0, 1) == "_")) { e.IsValid = false; }
            else if (ApplicationInstance.VariablenListe.ContainsKey(value)) { e.IsValid = false; }
            else
            {
                // LiteralOldName holds the id of the object being duplicated. Its Name is the
                // prefix of its variable keys.
                ObjectBase ParrentObject = ApplicationInstance.Karte.GetObjectById(LiteralOldName.Text);
                string fullname = ParrentObject.Name + ".";
                //ueberpruefen, ob der name schon existiert
                foreach (string key in ApplicationInstance.VariablenListe.Keys.Where(X => X.StartsWith(fullname)))
                {
                    // Compares only the last dot segment: with parent Room1 and key
                    // Room1.Light.Dim, the new name Dim is rejected. Returning here skips the
                    // client notification below.
                    if (key.Split('.')[key.Split('.').Count() - 1].ToString() == (value)) { e.IsValid = false; return; }
                }
                //ueberpruefen, ob der Name rein alphanumerisch ist
                if (ParrentObject.IsValidOMSName(value))
                {
                    e.IsValid = true;
                }
                else
                {
                    e.IsValid = false;
                }
            }

            // The lowercased bool becomes the JavaScript literal true or false.
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "CustomValidation", "OMSValidationClientSide(" + e.IsValid.ToString().ToLower() + ", 'ContentPlaceHolder_cusCustom');", true);

        }
        catch
        {
            // Any exception, including one from the object lookup, leaves the name invalid, and
            // the client script is not registered.
            e.IsValid = false;
        }
    }
    #endregion

}
