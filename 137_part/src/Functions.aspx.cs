#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Assistants_Functions_Functions class.
/// </summary>
public class Panels_Computer_Assistants_Functions_Functions : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    
    public const string HBA_PATH = "\\Controls\\Functions\\Functions\\";
    
    /// <summary>
    /// AltaVioStyleSheet control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    
    /// <summary>
    /// MainScriptManager control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    
    /// <summary>
    /// title control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl title;
    
    /// <summary>
    /// PlaceHolderTable control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTable;
    
    /// <summary>
    /// ButtonNew control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonNew;
    
    /// <summary>
    /// tr_new control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_new;
    
    /// <summary>
    /// content control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content;
    
    /// <summary>
    /// UpdatePanel control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    
    /// <summary>
    /// form control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlForm form;
    
    /// <summary>
    /// Profile property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    protected global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    /// <summary>
    /// Access is checked before any row is built, so a refused user never triggers the folder scan
    /// or its directory creation.
    /// </summary>
    protected void Page_Load(object sender, System.EventArgs e) {
        SecurityHelper.CheckRight(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(0), null);
        // Without the second right, the row holding the "new" button gets an attribute set on it,
        // while the list below is still shown.
        if (!SecurityHelper.HasRight(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(30), null)) {
            tr_new.Attributes[QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(58)] = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(72);
        }
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        // Rows are rebuilt on every request, postbacks included. Dynamically added buttons must
        // exist again before their Click events can be raised, so this must not move under an
        // IsPostBack check.
        LoadFunctions();
    }
    
    private void LoadFunctions() {
        // The folder is created when missing because GetDirectories throws on a path that does not
        // exist. A fresh installation therefore shows an empty list.
        if (!System.IO.Directory.Exists(Visi2Helper.HouseBasePath + QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(100))) {
            System.IO.Directory.CreateDirectory(Visi2Helper.HouseBasePath + QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(164));
        }
        foreach (string directory in System.IO.Directory.GetDirectories(Visi2Helper.HouseBasePath + QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(228))) {
            string name = System.IO.Path.GetFileName(directory);
            // Entries with no usable name are skipped, so they get no row and no buttons.
            if (!string.IsNullOrEmpty(name)) {
                AddFunctionRow(directory);
            }
        }
    }
    
    private void AddFunctionRow(string path) {
        string name = System.IO.Path.GetFileName(path);
        System.Web.UI.HtmlControls.HtmlTableRow row = new System.Web.UI.HtmlControls.HtmlTableRow();
        
        System.Web.UI.HtmlControls.HtmlTableCell nameCell = new System.Web.UI.HtmlControls.HtmlTableCell();
        // InnerText HTML-encodes the folder name, so markup in a name is shown as text rather than
        // rendered.
        nameCell.InnerText = name;
        row.Cells.Add(nameCell);
        
        InterfacesAndClasses.HouseBaseAccess access = new InterfacesAndClasses.HouseBaseAccess(path);
        // A function with no stored description gets an empty cell instead of an error.
        string description = access.ReadText(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(292), string.Empty);
        System.Web.UI.HtmlControls.HtmlTableCell descriptionCell = new System.Web.UI.HtmlControls.HtmlTableCell();
        descriptionCell.InnerText = description;
        row.Cells.Add(descriptionCell);
        
        System.Web.UI.HtmlControls.HtmlTableCell buttonCell = new System.Web.UI.HtmlControls.HtmlTableCell();
        // Every row gets a run button. Edit and delete are added only when the matching right is
        // present.
        buttonCell.Controls.Add(CreateRunButton(name));
        System.Web.UI.WebControls.Label spacer = new System.Web.UI.WebControls.Label();
        spacer.Text = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(318);
        buttonCell.Controls.Add(spacer);
        if (SecurityHelper.HasRight(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(334), null)) {
            buttonCell.Controls.Add(CreateEditButton(name));
            // This spacer follows the edit button only, so it is left out whenever edit is not
            // granted.
            System.Web.UI.WebControls.Label editSpacer = new System.Web.UI.WebControls.Label();
            editSpacer.Text = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(364);
            buttonCell.Controls.Add(editSpacer);
        }
        if (SecurityHelper.HasRight(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(380), null)) {
            buttonCell.Controls.Add(CreateDeleteButton(name));
        }
        row.Cells.Add(buttonCell);
        PlaceHolderTable.Controls.Add(row);
    }
    
    private UserControls_Button CreateRunButton(string name) {
        UserControls_Button button = (UserControls_Button)LoadControl(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(414));
        button.Width = 50;
        button.Height = 30;
        button.Text = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(470);
        button.Click += ButtonRunClicked;
        // The function name is carried in the control ID and recovered later by cutting off the
        // prefix. Two folders with the same name would clash, but folder names in one directory
        // are unique.
        button.ID = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(480) + name;
        return button;
    }
    
    private UserControls_Button CreateEditButton(string name) {
        UserControls_Button button = (UserControls_Button)LoadControl(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(490));
        button.Width = 50;
        button.Height = 30;
        button.Text = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(546);
        button.Click += ButtonEditClicked;
        button.ID = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(558) + name;
        return button;
    }
    
    private UserControls_Button CreateDeleteButton(string name) {
        UserControls_Button button = (UserControls_Button)LoadControl(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(570));
        button.Width = 30;
        button.Height = 30;
        button.Symbol = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(626);
        button.Color = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(666);
        button.Click += ButtonDeleteClicked;
        // The client-side script runs in the browser before the postback that raises
        // ButtonDeleteClicked.
        button.OnClientClick = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(682);
        button.ID = QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(816) + name;
        return button;
    }
    
    private void ButtonRunClicked(object sender, System.EventArgs e) {
        // The function is started with its name and five empty arguments.
        Visi2Helper.ScriptRunner.RunFunction(GetFunctionName((System.Web.UI.Control)sender), string.Empty, string.Empty, string.Empty, string.Empty, string.Empty);
    }
    
    protected void ButtonDeleteClicked(object sender, System.EventArgs e) {
        // The right is checked again here because a postback can reach this handler whatever
        // buttons were rendered.
        SecurityHelper.CheckRight(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(832), null);
        string path = GetFunctionPath((System.Web.UI.Control)sender);
        // The existence check keeps a repeated delete for a folder that is already gone from
        // throwing. Delete with true removes the folder and everything inside it.
        if (System.IO.Directory.Exists(path)) {
            System.IO.Directory.Delete(path, true);
        }
        // A startup script is registered on the UpdatePanel so it runs after the partial postback
        // completes. The row for the deleted folder was already built during Page_Load.
        System.Web.UI.ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(866), QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(898), true);
    }
    
    protected void ButtonEditClicked(object sender, System.EventArgs e) {
        SecurityHelper.CheckRight(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(966), null);
        // Stripping the prefix by its length assumes the parent ID starts with that prefix. A
        // shorter ID makes Substring throw.
        string name = ((System.Web.UI.Control)sender).Parent.ID.Substring(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(996).Length);
        // Response.Redirect with one argument ends the current response, so nothing after it runs.
        Response.Redirect(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(1008) + name);
    }
    
    protected void ButtonNewClicked(object sender, System.EventArgs e) {
        SecurityHelper.CheckRight(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(1086), null);
        Response.Redirect(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(1114));
    }
    
    private static string GetFunctionName(System.Web.UI.Control control) {
        // Buttons use different ID prefixes. One prefix is tested and the other is assumed, and
        // its length alone decides how much is cut off.
        if (control.Parent.ID.StartsWith(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(1178))) {
            return control.Parent.ID.Substring(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(1194).Length);
        }
        return control.Parent.ID.Substring(QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(1210).Length);
    }
    
    private static string GetFunctionPath(System.Web.UI.Control control) {
        // The path is built by plain concatenation with the name taken from the control ID, so it
        // points inside the functions folder only for names without path separators.
        return Visi2Helper.HouseBasePath + QVhxwt8lp7n4COHZll.sau06YC6WgaGopNcHE.tDw5CGDNho(1220) + GetFunctionName(control);
    }
}
