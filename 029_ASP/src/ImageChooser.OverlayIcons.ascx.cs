/*
 * An ASP.NET user control that shows icons for picking and accepts new icon image uploads. On
 * every load it collects nodes under "Extensions" whose Icon attribute is "uploaded", plus
 * internal icons matching the overlay file name. It turns each set into icon objects with one
 * FiveIcons loader and binds them to two repeaters inside PlaceHolderIcons. The upload handler
 * checks the extension, saves the file to the loader's upload path unless a file of that name
 * already exists, then builds an icon from the saved file. Host pages read the hidden selection
 * field and the help label through the two getters.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.IO;
using System.Drawing;
using System.Xml.Serialization;
using Resources;
using HouseBaseData;
using HouseBaseData.Maps;
using HouseBaseData.Icons;
public class UserControls_ImageChooser : System.Web.UI.UserControl {
	protected HiddenField SelectedImage;
	protected PlaceHolder PlaceHolderIcons;
	protected HtmlGenericControl DivPictures;
	protected Label LabelHelpAddress;
	protected System.Web.UI.WebControls.FileUpload FileUpload;
	protected Button ButtonUploadFile;
	protected Label LabelUpload;
	protected RegularExpressionValidator RegularExpressionValidator1;

	protected const String overlayIconName = "iconOverlay.png";
	/// <summary>
	/// Resolves the app-relative icon path into a URL the browser can use.
	/// </summary>
	protected string overlayIconUrl{ get{ return Page.ResolveUrl("~/Images2/Icons/"+overlayIconName); } }

	private static readonly string[] imageExtensions = { ".jpg", ".jpeg", ".png", ".gif" };

	/// <summary>
	/// Only the last extension counts, compared case-insensitively: "photo.PNG" passes, "a.png.exe"
	/// fails, and a name with no dot gives an empty extension and fails.
	/// </summary>
	private static bool IsImageFileName(string fileName) {
		string extension = System.IO.Path.GetExtension(fileName);
		return !String.IsNullOrEmpty(extension) && imageExtensions.Contains(extension, StringComparer.OrdinalIgnoreCase);
	}




	/**
	 * Load and construct the controls
	 */
	[System.Diagnostics.DebuggerStepThrough]
	protected void Page_Load(object sender, EventArgs e) {
		HBNode[] extensions = HBNodePool.GetAllNodes("Extensions", "RefExisting");

		Collection<HBNode> held = new Collection<HBNode>();
		foreach( HBNode extension in extensions ) {
			// The Icon value must equal "uploaded" exactly, because == is case-sensitive; nodes
			// without the attribute are skipped before reading it.
			Collection<HBNode> holders = new Collection<HBNode>(extension.AllNodes.Where( o => { return (o.HasAttribute("Icon") && o.ReadAttribute("Icon") == "uploaded"); } ).ToList());
			held.CombineWith(holders);
		}



		// The wildcard pattern selects icons whose names end with the overlay file name.
		Collection<HBNode> overlayIcons = HBNodePool.GetAllNodes(HBNode.ImageLocationEnum.INTERNAL, "Icons", "*"+overlayIconName);



		// The markup must contain a Repeater with ID Repeater_list, because the "as" cast yields
		// null otherwise and setting DataSource would then throw.
		Repeater ParentRepeater_list = PlaceHolderIcons.FindControl("Repeater_list") as Repeater;
		HouseBaseData.Icons.HouseIconLoader loader = new HouseBaseData.Icons.HouseIconLoader(HouseBaseData.Icons.HouseIconLoader.LoadTypes.FiveIcons);
		ParentRepeater_list.DataSource = loader.ConstructHouseIconObjectList(held);
		ParentRepeater_list.DataBind();

		Repeater ParentRepeater_overlay = PlaceHolderIcons.FindControl("Repeater_overlay") as Repeater;
		ParentRepeater_overlay.DataSource = loader.ConstructHouseIconObjectList(overlayIcons);
		ParentRepeater_overlay.DataBind();



		// Both repeaters are rebound on every request, postbacks included, before the selection
		// highlight is applied.
		if( Page.IsPostBack ) {
			string selectedImage = SelectedImage.Value;

			// Only Image controls that are direct children of PlaceHolderIcons are searched.
			foreach( System.Web.UI.WebControls.Image image in PlaceHolderIcons.Controls.OfType<System.Web.UI.WebControls.Image>() ) {
				if( image.ImageUrl.Equals(selectedImage, StringComparison.CurrentCultureIgnoreCase) ) {
					// Appends the class so existing CSS classes on the image are kept.
					image.CssClass += " thumbnail-center";
				}
			}
		}
	}
	protected void ButtonUploadClicked(object sender, EventArgs e) {

		// The extension is checked on the sanitized name, the same name later used for saving, and
		// a rejected file reuses the validator's error text.
		if( FileUpload.HasFile && !IsImageFileName(Visi2Helper.MakeValidFileForAnyOS(FileUpload.FileName)) ) {
			LabelUpload.Text = RegularExpressionValidator1.ErrorMessage;
		}
		else if( FileUpload.HasFile ) {
			if( LoggingThread.Enabled ) LoggingThread.Add("Control_ImageChooser:UploadStarted:FileName=["+FileUpload.FileName+"]");

			string uploadPath = HouseBaseData.Icons.HouseIconLoader.UploadPath;
			// From here the label is built up step by step, and later steps append lines with "<br
			// />".
			LabelUpload.Text = Convert.ToString(GetGlobalResourceObject("Resource", "UPLOADING"), System.Globalization.CultureInfo.CurrentCulture) +" "+FileUpload.FileName;

			string path = Server.MapPath(uploadPath);
			// A missing upload directory is created and then checked again below before any save.
			if( !Directory.Exists(path) ) {
				if( LoggingThread.Enabled ) LoggingThread.Add("Control_ImageChooser:Upload:DrectoryDidNotExist:[path]");
				LabelUpload.Text += "<br />"+Convert.ToString(GetGlobalResourceObject("Resource", "UPLOADING_DIRECTORY_DID_NOT_EXIST_0"), System.Globalization.CultureInfo.CurrentCulture)+" "+path;
				Directory.CreateDirectory(path);
			}
			if( Directory.Exists(path) ) {
				string testName = path + System.IO.Path.DirectorySeparatorChar+Visi2Helper.MakeValidFileForAnyOS(FileUpload.FileName);
				if( LoggingThread.Enabled ) LoggingThread.Add("Control_ImageChooser:Upload:CheckExists:[testName]");
				// An existing file is never overwritten; the user only gets a message naming the
				// path.
				if( System.IO.File.Exists(testName) ) {
					if( LoggingThread.Enabled ) LoggingThread.Add("Control_ImageChooser:Upload:ExistsRADIO:[testName]");
					LabelUpload.Text += "<br />"+Convert.ToString(GetGlobalResourceObject("Resource", "UPLOADING_FILE_EXISTS_0"), System.Globalization.CultureInfo.CurrentCulture)+" "+testName;
				}
				else {
					if( LoggingThread.Enabled ) LoggingThread.Add("Control_ImageChooser:Upload:SAVE:[path+\\+Visi2Helper.MakeValidFileForAnyOS(FileUpload.FileName)]");
					FileUpload.SaveAs(path + System.IO.Path.DirectorySeparatorChar+Visi2Helper.MakeValidFileForAnyOS(FileUpload.FileName));

					Button bControl = sender as Button;
					HouseBaseData.Icons.HouseIconLoader iconLoader = new HouseBaseData.Icons.HouseIconLoader(HouseBaseData.Icons.HouseIconLoader.LoadTypes.FiveIcons);
					// testName is the same path the file was just saved to, so the icon is built
					// from the new file.
					iconLoader.ConstructHouseIcon(testName, this);

					if( LoggingThread.Enabled ) LoggingThread.Add("Control_ImageChooser:Upload:CONFIRM_UPLOADED["+Visi2Helper.MakeValidFileForAnyOS(FileUpload.FileName)+"]");
					LabelUpload.Text += "<br />"+Convert.ToString(GetGlobalResourceObject("Resource", "UPLOADED"), System.Globalization.CultureInfo.CurrentCulture)+" "+Visi2Helper.MakeValidFileForAnyOS(FileUpload.FileName);

					// Disables the upload controls so the user cannot submit another upload after
					// a successful one.
					RegularExpressionValidator1.Enabled = false;
					FileUpload.Enabled = false;
				}
			}
		}
		else {
			// Reached when the request carries no posted file.
			if( LoggingThread.Enabled ) LoggingThread.Add("Control_ImageChooser:Upload:FILE_NOT_FOUND");
			LabelUpload.Text = Convert.ToString(GetGlobalResourceObject("Resource", "UPLOADING_FILE_NOT_FOUND_UI"), System.Globalization.CultureInfo.CurrentCulture);
		}
	}

	public delegate void SelectionDelegate();
	public event SelectionDelegate Selection;
	/// <summary>
	/// Lets a host page read the selected image URL that the client stored in the hidden field.
	/// </summary>
	public HiddenField getSelectedImage() {
		return SelectedImage as HiddenField;
	}
	public Label getLabelHelpAddress() {
		return LabelHelpAddress as Label;
	}
}
