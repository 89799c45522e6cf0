/*
 * Handles a form that creates a new subfolder inside a fixed tree under the house base path,
 * optionally storing a description in it. Page_Load checks a right and reads the parent folder
 * name from a query value into folderName. CustomValidation rejects an empty name, a path that
 * resolves outside the tree, or a folder that already exists. ButtonSaveClicked builds the path
 * again, creates it when the page is valid, and registers a startup script containing another
 * query value, JavaScript-encoded.
 */
#pragma warning disable 1591

using App.Protection;

public class Panels_Computer_Media_Config_PopUpNewSource : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    
    protected System.Web.UI.WebControls.TextBox TextBoxName;
    
    protected System.Web.UI.WebControls.TextBox TextBoxDescription;
    
    protected System.Web.UI.WebControls.CustomValidator CustomVal;
    
    protected ASP.usercontrols_button_ascx ButtonSave;
    
    protected ASP.usercontrols_button_ascx ButtonClose;
    
    /// <summary>
    /// Stays null when the query value is missing. Path.Combine(string[]) then throws
    /// ArgumentNullException in both validation and save.
    /// </summary>
    private string folderName;
    
    protected System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected ASP.global_asax ApplicationInstance {
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    protected void Page_Load(object sender, System.EventArgs e) {
        // Security check
        SecurityHelper.CheckRight(VisiRight.ADD_REMOVE_ITEM);
        if (!string.IsNullOrEmpty(this.Request.QueryString[RuntimeGuard.DecryptString(30422)])) {
            this.folderName = Visi2Helper.UrlDecode(this.Request.QueryString[RuntimeGuard.DecryptString(30444)]);
        }
    }
    
    protected void CustomValidation(object sender, System.Web.UI.WebControls.ServerValidateEventArgs e) {
        if (string.IsNullOrEmpty(this.TextBoxName.Text.Trim())) {
            this.CustomVal.ErrorMessage = RuntimeGuard.DecryptString(30466);
            e.IsValid = false;
            return;
        }
        // Combines the base path, two fixed segments, folderName, another fixed segment and the
        // typed name after MakeCompatibleFileName.
        string directory = System.IO.Path.Combine(new string[] {
            Visi2Helper.HouseBasePath,
            RuntimeGuard.DecryptString(30512),
            RuntimeGuard.DecryptString(30528),
            this.folderName,
            RuntimeGuard.DecryptString(30552),
            InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(this.TextBoxName.Text) });
        // GetFullPath resolves segments such as .. in folderName, so a combined path that leaves
        // the fixed tree fails here.
        if (!IsInsideDirectory(System.IO.Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(30512), RuntimeGuard.DecryptString(30528)), directory)) {
            e.IsValid = false;
            return;
        }
        if (System.IO.Directory.Exists(directory)) {
            this.CustomVal.ErrorMessage = RuntimeGuard.DecryptString(30570);
            e.IsValid = false;
            return;
        }
        e.IsValid = true;
    }
    
    protected void ButtonSaveClicked(object sender, System.EventArgs e) {
        // Reflects all validators, CustomValidation included, so an invalid name never reaches
        // CreateDirectory.
        if (this.Page.IsValid) {
            try {
                string directory = System.IO.Path.Combine(new string[] {
                    Visi2Helper.HouseBasePath,
                    RuntimeGuard.DecryptString(30684),
                    RuntimeGuard.DecryptString(30700),
                    this.folderName,
                    RuntimeGuard.DecryptString(30724),
                    InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(this.TextBoxName.Text) });
                if (!IsInsideDirectory(System.IO.Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(30684), RuntimeGuard.DecryptString(30700)), directory)) {
                    // Caught by the catch below and rethrown wrapped, like every other failure in
                    // this block.
                    throw new System.ArgumentException();
                }
                // Also creates any missing intermediate folders, including folderName and the
                // fixed segment under it.
                System.IO.Directory.CreateDirectory(directory);
                // An empty description writes nothing, so the new folder gets no description
                // entry.
                if (!string.IsNullOrEmpty(this.TextBoxDescription.Text)) {
                    InterfacesAndClasses.HouseBaseAccess entry = new InterfacesAndClasses.HouseBaseAccess(directory);
                    entry.WriteText(RuntimeGuard.DecryptString(30742), this.TextBoxDescription.Text);
                }
                // JavaScriptStringEncode escapes quotes, backslashes and line breaks in the query
                // value so it stays inside the script's string literal.
                string script = RuntimeGuard.DecryptString(30768) + System.Web.HttpUtility.JavaScriptStringEncode(this.Request.QueryString[RuntimeGuard.DecryptString(30910)]) + RuntimeGuard.DecryptString(30934);
                this.ClientScript.RegisterStartupScript(this.GetType(), RuntimeGuard.DecryptString(30988), script, true);
            }
            catch (System.Exception ex) {
                throw new System.Exception(RuntimeGuard.DecryptString(31018), ex);
            }
        }
    }
    
    /// <summary>
    /// Requires the path to lie strictly below the base: the base itself returns false. For
    /// example, base C:\H\m gives the root C:\H\m\, so C:\H\m\x passes, while C:\H\mx and
    /// C:\H\m\..\x (resolved to C:\H\x) fail. The comparison ignores case.
    /// </summary>
    private static bool IsInsideDirectory(string baseDirectory, string path) {
        string root = System.IO.Path.GetFullPath(baseDirectory).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) + System.IO.Path.DirectorySeparatorChar;
        string full = System.IO.Path.GetFullPath(path);
        return full.StartsWith(root, System.StringComparison.OrdinalIgnoreCase);
    }
}

#pragma warning restore 1591
