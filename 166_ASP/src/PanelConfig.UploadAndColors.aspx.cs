/*
 * Saves an uploaded .jpg into the TableImages folder only when a .swf with the same base name is
 * already there, and records the chosen color from color buttons. Each request redirects to the
 * login page while the session has no admin entry.
 */
using System;
using System.IO;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : System.Web.UI.Page
{
	protected void Page_Load(object sender, EventArgs e)
	{
		if (this.Session["admin"] == null)
            this.Response.Redirect("/login.aspx");
	}

	protected void ButtonUploadClicked(object sender, System.EventArgs e)
	{
		if (FileUpload.HasFile)
		{
			string filename = Path.GetFileName(FileUpload.FileName).ToLower();
			if (ValidateFileName(filename))
			{
                // The base name is the text before the first dot, so "a.b.jpg" looks for "a.swf"
                // and is saved as "a.jpg".
                if (
                System.IO.File.Exists(
                    Server.MapPath("~/panels/computer_assistants/TableImages/" +
                    filename.Substring(0, filename.IndexOf(".")) + ".swf"))
                )
                {
                    LabelUpload.Text = "Uploaded successfully";
                    LabelUpload.ForeColor = System.Drawing.Color.Green;

                    FileUpload.SaveAs(
                        Server.MapPath("~/panels/computer_assistants/TableImages/" +
                        filename.Substring(0, filename.IndexOf(".")) + ".jpg"));
                }
                else
                {
                    LabelUpload.Text = "Upload suppose to come for .swf file first";
                    LabelUpload.ForeColor = System.Drawing.Color.Red;
                }
            }
		}
		else
		{
			LabelUpload.Text = "No file was selected !";
		}
	}

	// secure the filename
	private bool ValidateFileName(string filename)
	{
        // Needs at least one character before a final ".jpg".
        return (System.Text.RegularExpressions.Regex.IsMatch(filename, "(.+)\\.(jpg)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase));
	}

	protected void ButtonColorClicked(System.Object sender, System.EventArgs e)
	{
		UserControls_Button Button = ((UserControls_Button)sender);
		PanelData.Credentials.Set("Color", Button.Color);

        // Every listed button is re-enabled before the clicked one is disabled, so only the
        // current color's button stays disabled.
        for (int i = 0; i < PanelConfig.color_buttons_IDs.Length; i++)
        {
            ((UserControls_Button)this.Page.FindControl(
                PanelConfig.color_buttons_IDs[i])).Enabled = true;
        }

        Button.Enabled = false;
	}
}
