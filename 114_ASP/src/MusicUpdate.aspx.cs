using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using System.IO;
using System.Drawing.Imaging;
using System.Threading;

public partial class Panels_Computer_Media_MusicUpdate : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        FileUpload.Attributes.Add("onchange", "startUploading()");
    }

    protected void ButtonUploadClicked(object sender, EventArgs e)
    {
        String dir = "games";

        // Check if the 'Games' directory exists. If not, create it.
        if (!System.IO.Directory.Exists(Server.MapPath(dir)))
            System.IO.Directory.CreateDirectory(Server.MapPath(dir));

        String Filename = FileUpload.FileName;

        if (!IsMusicFileName(Filename))
        {
            DivInfo.InnerHtml = "***ERROR*** Name must be end with mp3 or m4a or aac or flac";
            return;
        }

        // Check if the file already exists.
        if (File.Exists(Server.MapPath(dir) + "/" + Filename))
        {
            SavedFileName.Value = FileUpload.FileName;

            DivInfo.InnerHtml = "Will overwrite. Please enter a new name:<br/><br/>";
            TextBoxRename.Text = FileUpload.FileName;
            tr_store.Visible = true;
            ButtonUploadFile.Enabled = false;
            return;
        }
        
        FileUpload.PostedFile.SaveAs(Server.MapPath(dir) + "/" + Filename);
        ButtonRenameClicked(sender, e);
    }

    protected void ButtonRenameClicked(object sender, EventArgs e)
    {
        if (TextBoxRename.Text.Length <= 4 ||
                (TextBoxRename.Text.Substring(
                    TextBoxRename.Text.Length - 4).ToLower() != ".mp3" &&
                TextBoxRename.Text.Substring(
                    TextBoxRename.Text.Length - 4).ToLower() != ".m4a" &&
                TextBoxRename.Text.Substring(
                    TextBoxRename.Text.Length - 4).ToLower() != ".aac" &&
                TextBoxRename.Text.Substring(
                    TextBoxRename.Text.Length - 5).ToLower() != ".flac"))
        {
            DivInfo.InnerHtml = "***ERROR*** Name must be end with mp3 or m4a or aac or flac";
            return;
        }

        String dir = Server.MapPath("music");
        if (Directory.Exists(dir + "/" + TextBoxRename.Text))
        {
            DivInfo.InnerHtml = "***ERROR*** Album already exists";
            return;
        }

        String saved_filename = Path.GetFileName(SavedFileName.Value);
        if (System.IO.File.Exists(dir + "/" + saved_filename))
            System.IO.File.Delete(dir + "/" + saved_filename);

        String new_filename = Path.GetFileName(TextBoxRename.Text.Replace(" ", ""));
        FileUpload.SaveAs(dir + "/" + new_filename);

        ButtonUploadFile.Enabled = true;
        TextBoxRename.Text = "";
        ListBoxMediaStore.SelectedValue = null;
        tr_store.Visible = false;

        Thread.Sleep(10);
        UpdatePanelMain.Update();
    }

    protected void ButtonBrowseClicked(object sender, EventArgs e)
    {
    }

    private static bool IsMusicFileName(String name)
    {
        String ext = Path.GetExtension(name ?? "").ToLowerInvariant();
        return ext == ".mp3" || ext == ".m4a" || ext == ".aac" || ext == ".flac";
    }
}
