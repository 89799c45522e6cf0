using System;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Identity;
using HouseBaseData.Sensors;
using Resources;

/// <summary>
/// Code-behind for one token row: shows the token's labels, one association toggle per key whose
/// compatibility matches, and the readers sharing the token's compatibility key. Token and
/// Compatability must be set before Page_Load runs.
/// </summary>
public class Panels_Computer_Assistants_IdentityManagement_TokenEntry : System.Web.UI.UserControl
{
	protected System.Web.UI.WebControls.Label LabelTokenName;
	protected System.Web.UI.WebControls.Label LabelTokenCompatability;
	protected System.Web.UI.WebControls.Label LabelType;
	protected System.Web.UI.WebControls.Panel TokenInformation;
	protected ASP.usercontrols_button_ascx ConfigToken;
	protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow1;
	protected System.Web.UI.WebControls.PlaceHolder PlaceHolderAssociation;
	protected System.Web.UI.WebControls.PlaceHolder PlaceHolderCompatableReader;
	protected ASP.usercontrols_config_configrowcontrol_ascx EntryRow;

	public string IdentityHouseBase;
	public HBIdentity.Token Token;
	public string Title { get; set; }

	public string SubTitle { get; set; }

	/// <summary>
	/// Gets or sets the compatability.
	/// </summary>
	/// <value>The compatability.</value>
	public string Compatability { get; set; }

	/// <summary>
	/// Gets or sets the type.
	/// </summary>
	/// <value>The type.</value>
	public string Type { get; set; }

	protected DefaultProfile Profile
	{
		// The cast only succeeds when the site's profile type is DefaultProfile.
		get { return (DefaultProfile)Context.Profile; }
	}

	/// <summary>
	/// Gets the application instance.
	/// </summary>
	/// <value>The application instance.</value>
	protected ASP.global_asax ApplicationInstance
	{
		get { return (ASP.global_asax)Context.ApplicationInstance; }
	}

	protected void Page_Load(object sender, EventArgs e)
	{
		// Build up Entry Row
		EntryRow.Title = Title;
		// EntryRow.Title is written again below from the token itself, so this first value never
		// reaches the page.
		EntryRow.Subtitle = SubTitle;

		LabelTokenName.Text = Title;
		LabelTokenCompatability.Text = Compatability;
		LabelType.Text = Type;
		
		// Get the name of the token to display.
		EntryRow.Title = !string.IsNullOrWhiteSpace(Token.Description) ? Token.Description : Token.Name;

		// Add the boolean for the associated, later save and load from this list!
		foreach (HBKey key in HBKey.FindAll())
		{
			// Check if the compatibility is met.
			if (key.CompatibilityKey.Equals(Compatability, StringComparison.CurrentCultureIgnoreCase))
			{
				// Load config row.
				var temp = (Panels_Computer_Assistants_IdentityManagement_TokenAssociationControl) LoadControl("TokenAssociationControl.ascx");

				// Add it to the Token name place holder.			
				PlaceHolderAssociation.Controls.Add(temp);

				// Set values
				temp.KeyName = key.DisplayName;
				// Every association row gets the same subtitle; only KeyName differs per key.
				temp.SubTitle = Resources.Resource.CONFIG_IDENTITIES_TOKEN_ASSOCIATE_WITH_KEY;

				// Check if assosiated
				bool assosiated;
				// A key with no entry for this token leaves assosiated false, so unlinked keys
				// show as not associated.
				key.Association.TryGetValue(Token.Name, out assosiated);
				// Only on the first request: on a postback the switch keeps what the user set, which
				// Save stores.
				if (!IsPostBack)
				{
					temp.Assosiated = assosiated;
				}

				// Pass the key, this is used when the value is returned, so we later can save the values.
				temp.KeyForSaving = key;
			}
		}

		// Add compatible readers
		bool firstReader = true;
		Panel readerContainer;
		Label readerLabel;
		// One shared sub-row collects every reader, so all readers render under a single heading.
		var temp3 = (UserControls_Config_ConfigSubRowControl) LoadControl("~/UserControls/Config/ConfigSubRowControl.ascx");
		// Find Compatible readers
		var readers = HBReader.FindAll().Where(o => o.CompatibilityKey.Equals(Token.CompatibilityKey, StringComparison.CurrentCultureIgnoreCase));

		// Add each of the readers
		foreach(var reader in readers) {
			// The heading is set on the first matching reader only; with no matching reader the
			// sub-row gets no title.
			if(firstReader) {
				temp3.Title = Resource.CONFIG_IDENTITY_TOKEN_COMPATIBLE_READERS;
				firstReader = false;
			}

			// Create container panel
			readerContainer = new Panel { Attributes = { ["style"] = "clear:both;float:right;" } };

			// Create Label
			readerLabel = new Label();
			// Shown as "DisplayName (EntryName)", for example a reader named Front with entry R1
			// shows "Front (R1)".
			readerLabel.Text = reader.DisplayName + " (" + reader.EntryName + ")";

			// Attach
			readerContainer.Controls.Add(readerLabel);
			// Each reader panel goes into the shared sub-row, not into the placeholder directly.
			temp3.Controls.Add(readerContainer);

			// Show the panel only when there is a reader
			PlaceHolderCompatableReader.Controls.Add(temp3);
		}
	}

	protected void ConfigToken_OnClick(object sender, EventArgs e)
	{
		// ID is the text after the last backslash, for example "Site\Home\Id7" gives "Id7". Only
		// the BackAds value is URL-encoded.
		var url = "ConfigToken.aspx?Identity=" + (IdentityHouseBase) + "&ID=" +
		          (IdentityHouseBase.Substring(IdentityHouseBase.LastIndexOf("\\")).Replace("\\", "")) +
		          "&Token=" + Token.Name + "&BackAds=ConfigIdentity.aspx?Identity=" + Visi2Helper.UrlEncode(IdentityHouseBase);
		// Response.Redirect ends the current request, so nothing after this call runs.
		Response.Redirect(url);
	}

	/// <summary>
	/// Writes each association toggle back to its key under this token's name. It depends on the
	/// rows added in Page_Load being present, and it casts every child of the placeholder to the
	/// association control.
	/// </summary>
	public void Save()
	{
		foreach (var control in PlaceHolderAssociation.Controls)
		{
			// Create var to save.
			var temp =
				(Panels_Computer_Assistants_IdentityManagement_TokenAssociationControl) control;
			// The association map is read, changed and assigned back so the key's setter receives
			// the updated map.
			var temp2 = temp.KeyForSaving.Association;

			// Set value.
			temp2[Token.Name] = temp.Assosiated;

			// Save state
			temp.KeyForSaving.Association = temp2;
		}
	}
}
