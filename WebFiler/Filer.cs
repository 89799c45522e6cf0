using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace WebFiler {
    /// <summary>
    /// Class      : Filer
    ///
    /// The page base of the file manager (~/Panels/Computer/Media/Filer.aspx). It lists the folder the calling page put
    /// in Session["WFRoot"] (URL-encoded; MusicUpdate.aspx sets it to a media store's music folder) through TableEx,
    /// and creates files and folders in it, takes uploads and goes back to Session["WFReturn"].
    /// </summary>
    public class Filer : Page {
        public const int I_ZERO = 0;
        public const int I_ONE = 1;
        public const int I_FIFTY_TWO = 52;
        public const int I_SEVENTY = 70;
        public const int I_EIGHTY_EIGHT = 88;
        public const int I_ONE_HUNDRED_THIRTY_EIGHT = 138;
        public const int W_PX_ONE = 1;
        public const int W_PX_THREE = 3;

        protected ScriptManager smPrimary;
        protected Label lblRoot;
        protected Button btnReturn;
        protected Button btnHome;
        protected Button btnNewFile;
        protected Button btnNewFolder;
        protected Button btnUpload;
        protected PlaceHolder phDisplay;
        protected UpdatePanel upPrimary;
        protected View vView;
        protected Label lblRename;
        protected RequiredFieldValidator rfvRename;
        protected TextBox txtRename;
        protected Button btnRenameCancel;
        protected Button btnRenameSave;
        protected Panel pnlRename;
        protected View vRename;
        protected RequiredFieldValidator rfvNewFile;
        protected TextBox txtNewFile;
        protected Button btnNewFileCancel;
        protected Button btnNewFileSave;
        protected Panel pnlNewFile;
        protected View vNewFile;
        protected RequiredFieldValidator rfvNewFolder;
        protected TextBox txtNewFolder;
        protected Button btnNewFolderCancel;
        protected Button btnNewFolderSave;
        protected Panel pnlNewFolder;
        protected View vFolder;
        protected RequiredFieldValidator rfvUpload;
        protected FileUpload fuUpload;
        protected Button btnUploadCancel;
        protected Button btnUploadSave;
        protected Panel pnlUpload;
        protected View vUpload;
        protected MultiView mvFiler;
        protected ValidationSummary valSummary;
        protected HtmlForm form1;

        /// <summary>
        /// The folder listed: the root the calling page set; empty when no page set one.
        /// </summary>
        protected string Root {
            get {
                return Session["WFRoot"] == null ? string.Empty : HttpUtility.UrlDecode(Session["WFRoot"].ToString());
            }
        }

        protected void Page_Load(object sender, EventArgs e) {
            if (!IsPostBack) {
                mvFiler.SetActiveView(vView);
            }
            btnReturn.Visible = Session["WFReturn"] != null;
            ShowFolder();
        }

        /// <summary>
        /// Lists the root folder in phDisplay; a root that is not there shows no table.
        /// </summary>
        private void ShowFolder() {
            phDisplay.Controls.Clear();
            lblRoot.Text = HttpUtility.HtmlEncode(Root);
            if (string.IsNullOrEmpty(Root) || !Directory.Exists(Root)) {
                return;
            }
            phDisplay.Controls.Add(new TableEx(this, Root, false).Create());
        }

        /// <summary>
        /// The name typed, as a path in the root folder; null when the name leaves the folder.
        /// </summary>
        private string PathInRoot(string name) {
            string path = Path.GetFullPath(Path.Combine(Root, name.Trim()));
            return Path.GetDirectoryName(path) == Path.GetFullPath(Root).TrimEnd(Path.DirectorySeparatorChar) ? path : null;
        }

        protected void btnReturn_Click(object sender, EventArgs e) {
            Response.Redirect(Session["WFReturn"].ToString(), true);
        }

        protected void btnHome_Click(object sender, EventArgs e) {
            mvFiler.SetActiveView(vView);
        }

        protected void btnNewFile_Click(object sender, EventArgs e) {
            txtNewFile.Text = string.Empty;
            mvFiler.SetActiveView(vNewFile);
        }

        protected void btnNewFolder_Click(object sender, EventArgs e) {
            txtNewFolder.Text = string.Empty;
            mvFiler.SetActiveView(vFolder);
        }

        protected void btnUpload_Click(object sender, EventArgs e) {
            mvFiler.SetActiveView(vUpload);
        }

        protected void Cancel(object sender, EventArgs e) {
            mvFiler.SetActiveView(vView);
        }

        protected void btnNewFileSave_Click(object sender, EventArgs e) {
            string path = PathInRoot(txtNewFile.Text);
            if (path != null && !File.Exists(path) && !Directory.Exists(path)) {
                File.WriteAllText(path, string.Empty);
            }
            Done();
        }

        protected void btnNewFolderSave_Click(object sender, EventArgs e) {
            string path = PathInRoot(txtNewFolder.Text);
            if (path != null && !File.Exists(path)) {
                Directory.CreateDirectory(path);
            }
            Done();
        }

        protected void btnRenameSave_Click(object sender, EventArgs e) {
            string from = PathInRoot(lblRename.Text);
            string to = PathInRoot(txtRename.Text);
            if (from != null && to != null && File.Exists(from) && !File.Exists(to)) {
                File.Move(from, to);
            }
            Done();
        }

        protected void btnUploadSave_Click(object sender, EventArgs e) {
            if (fuUpload.HasFile) {
                string path = PathInRoot(Path.GetFileName(fuUpload.FileName));
                if (path != null) {
                    fuUpload.SaveAs(path);
                }
            }
            Done();
        }

        private void Done() {
            mvFiler.SetActiveView(vView);
            ShowFolder();
        }
    }
}
