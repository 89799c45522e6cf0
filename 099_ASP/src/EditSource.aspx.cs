/*
 * Edits the stored settings of one media source that belongs to a media consumer entry, with both
 * names taken from the query string. On every request Page_Load checks the edit right and
 * validates both names. It then opens a HouseBaseAccess on the source's folder and rebuilds the
 * two panel lists and the symbol list. Stored values are loaded into the controls only on the
 * first request. Saving writes the controls back and redirects to EditConfig.aspx; for a source
 * named "off" only the mixer and program fields are saved, and most rows are hidden. The symbol
 * picker steps through the PNG files of a theme folder and keeps the chosen file name in the
 * CurrentSymbol hidden field across postbacks.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class Panels_Computer_Video_EditSource : Visi2PageBase, IRequiresSessionState
{

	private Visi2Helper _visi2Helper;
	/// <summary>
	/// Opened for each request on the source's folder; every ReadText and WriteText key below is
	/// relative to it.
	/// </summary>
	private HouseBaseAccess _houseBaseAccess;
	/// <summary>
	/// Full paths of the Bt-MediaDist-*.png files, rebuilt by InitSymbols on each request; the
	/// picker works on index positions in this list.
	/// </summary>
	private ArrayList symbols;

	protected void Page_Load(object sender, EventArgs e)
	{
		SecurityHelper.CheckRight("MediaVideo_Edit");
		
		Visi2Helper.SetLastAccessed(Page, Session);
		_visi2Helper = new Visi2Helper(Request);


		string entryName = Request.QueryString["entryname"];
		string source = Request.QueryString["source"];

		// Null or empty names, names with a slash or backslash, and "." or ".." all end the
		// request with 400 before they reach the path on the next lines. This also guarantees that
		// source is not null at the ToLower call.
		if (!IsSingleSegment(entryName) || !IsSingleSegment(source))
			throw new HttpException(400, "Bad Request");

		string rep = Visi2Helper.HouseBasePath+"\\Actors\\MediaConsumer\\" + entryName +"\\Sources\\" + source;
		_houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(rep);

		// The comparison ignores case, so "OFF" and "Off" hide the same rows.
		if (source.ToLower() == "off")
		{
			tr_desc.Attributes["style"] = "display:none";
			tr_allowed_mmis.Attributes["style"] = "display:none";
			tr_deactivate.Attributes["style"] = "display:none";
			tr_forbidden_mmis.Attributes["style"] = "display:none";
			tr_panel.Attributes["style"] = "display:none";
			tr_symbol.Attributes["style"] = "display:none";
		}

		// Alle Panels holen
		InitListBoxPanel(ListBoxPanel);
		// The lists are rebuilt on postbacks too, and before Initialize runs, because Initialize
		// looks up stored values in them and reads symbols[0].
		InitListBoxPanel(ListBoxPanelPDA);
		InitSymbols();

		if (!IsPostBack)
			Initialize();
	}

	/// <summary>
	/// Example: " .. " is rejected because it is trimmed before the compare, while "..a" and "a b"
	/// pass.
	/// </summary>
	private static bool IsSingleSegment(string name)
	{
		return !string.IsNullOrEmpty(name)
			&& name.IndexOfAny(new[] { '\\', '/' }) < 0
			&& name.Trim() != "." && name.Trim() != "..";
	}

	private void Initialize()
	{
		// Abraufquelle
		TextBoxSourceName.Text = Request.QueryString["source"];

		// Beschreibung
		TextBoxDescription.Text = _houseBaseAccess.ReadText("Description", string.Empty);
		
		// Deaktivieren
		bool deactivate;
		// If the stored text does not parse, for example "yes", the checkbox keeps its markup
		// default.
		if (Boolean.TryParse(_houseBaseAccess.ReadText("Disabled", "false"), out deactivate))
		{
			CheckBoxDisabled.Checked = deactivate;
		}
		
		// Zugriff erlaubt von
		TextBoxAllowedMMIs.Text = _houseBaseAccess.ReadText("AllowedMMIs", string.Empty);

		// Zugriff verboten von
		TextBoxForbiddenMMIs.Text = _houseBaseAccess.ReadText("ForbiddenMMIs", string.Empty);

		// Mixer-&-Switch-Props
		TextBoxMixerMixers.Text = _houseBaseAccess.ReadText("MixerMixers", string.Empty);
		TextBoxMixerSwitch.Text = _houseBaseAccess.ReadText("MixerSwitch", string.Empty);

		// Panel für Symbol
		var curPanel = _houseBaseAccess.ReadText("Panel", string.Empty);
		// A stored panel that no longer exists is ignored, so the list keeps its blank first entry
		// unselected.
		if (!string.IsNullOrEmpty(curPanel) && ListBoxPanel.Items.FindByValue(curPanel) != null)
		{
			ListBoxPanel.SelectedValue = ListBoxPanel.Items.FindByValue(curPanel).Value;
		}

		var curPanelPDA = _houseBaseAccess.ReadText("PanelPDA", string.Empty);
		if (!string.IsNullOrEmpty(curPanelPDA) && ListBoxPanelPDA.Items.FindByValue(curPanelPDA) != null)
		{
			ListBoxPanelPDA.SelectedValue = ListBoxPanelPDA.Items.FindByValue(curPanelPDA).Value;
		}

		// PanelVar Panel_P1 - Panel_P9
		TextBoxPanelP1.Text = _houseBaseAccess.ReadText("Panel_P1", string.Empty);
		TextBoxPanelP2.Text = _houseBaseAccess.ReadText("Panel_P2", string.Empty);
		TextBoxPanelP3.Text = _houseBaseAccess.ReadText("Panel_P3", string.Empty);
		TextBoxPanelP4.Text = _houseBaseAccess.ReadText("Panel_P4", string.Empty);
		TextBoxPanelP5.Text = _houseBaseAccess.ReadText("Panel_P5", string.Empty);
		TextBoxPanelP6.Text = _houseBaseAccess.ReadText("Panel_P6", string.Empty);
		TextBoxPanelP7.Text = _houseBaseAccess.ReadText("Panel_P7", string.Empty);
		TextBoxPanelP8.Text = _houseBaseAccess.ReadText("Panel_P8", string.Empty);
		TextBoxPanelP9.Text = _houseBaseAccess.ReadText("Panel_P9", string.Empty);

		// Auswahltext
		TextBoxSelectorText.Text = _houseBaseAccess.ReadText("SelectorText", string.Empty);

		// Auswahlsymbol?
		var curSymbol = _houseBaseAccess.ReadText("SelectorPic", string.Empty);
		if (!string.IsNullOrEmpty(curSymbol))
		{
			CheckBoxSelectorPic.Checked = true;
			// Only the middle part of the name is stored, so it is rebuilt into a full file name
			// ("TV" becomes "Bt-MediaDist-TV.png"); LoadSymbols matches that against the end of
			// each path.
			CurrentSymbol.Value = "Bt-MediaDist-" + curSymbol + ".png";
		}
		else // Voreinstellung
		{
			ImageSymbol.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[0];
		}

		// Needs at least one symbol file; with an empty folder, symbols[0] throws.
		LoadSymbols();

		// Programm zur Auswahl
		Prg_Select.Text = _houseBaseAccess.ReadText("Prg_Select", string.Empty);
	}

	/// <summary>
	/// Remembers the posted selection before clearing the list. It then re-adds a blank item at
	/// index 0 followed by the panels, using the localized description as text and the entry name
	/// as value. The selection is restored only if that entry still exists.
	/// </summary>
	private void InitListBoxPanel(ListBox listBox)
	{
		var selectedPanel = listBox.SelectedValue;
		listBox.Items.Clear();
		listBox.Items.Add(string.Empty);
		foreach (HouseBaseData.Panel.HBPanel panel in HouseBaseData.Panel.HBPanel.FindAll())
		{
			listBox.Items.Add(new ListItem(panel.LocalizedDescription, panel.EntryName));
		}
		
		if (!string.IsNullOrEmpty(selectedPanel) && listBox.Items.FindByValue(selectedPanel) != null)
		{
			listBox.SelectedValue = listBox.Items.FindByValue(selectedPanel).Value;
		}
	}

	protected void ButtonBackClicked(object sender, EventArgs e)
	{
		// Leaves without saving; entryname is passed on exactly as it was read from the query
		// string.
		Response.Redirect("EditConfig.aspx?entryname=" + Request.QueryString["entryname"]);
	}

	protected void ButtonSaveClicked(object sender, EventArgs e)
	{
		if(!ValidateInput())
			return;

		// Mixer_Mixers
		_houseBaseAccess.WriteText("MixerMixers", TextBoxMixerMixers.Text);
		_houseBaseAccess.WriteText("MixerSwitch", TextBoxMixerSwitch.Text);
		_houseBaseAccess.WriteText("Prg_Select", Prg_Select.Text);

		// Rest nur wenn kein Off-Item
		if (Request.QueryString["source"].ToLower() != "off")
		{
			_houseBaseAccess.WriteText("Description", TextBoxDescription.Text);
			_houseBaseAccess.WriteText("Disabled", CheckBoxDisabled.Checked.ToString());
			
			_houseBaseAccess.WriteText("AllowedMMIs", TextBoxAllowedMMIs.Text);
			_houseBaseAccess.WriteText("ForbiddenMMIs", TextBoxForbiddenMMIs.Text);

			// Index 0 is the blank item added by InitListBoxPanel, so choosing it stores an empty
			// string.
			_houseBaseAccess.WriteText("Panel", ListBoxPanel.SelectedIndex > 0 ? ListBoxPanel.SelectedValue : string.Empty);
			_houseBaseAccess.WriteText("PanelPDA", ListBoxPanelPDA.SelectedIndex > 0 ? ListBoxPanelPDA.SelectedValue : string.Empty);
			_houseBaseAccess.WriteText("Panel_P1", TextBoxPanelP1.Text);
			_houseBaseAccess.WriteText("Panel_P2", TextBoxPanelP2.Text);
			_houseBaseAccess.WriteText("Panel_P3", TextBoxPanelP3.Text);
			_houseBaseAccess.WriteText("Panel_P4", TextBoxPanelP4.Text);
			_houseBaseAccess.WriteText("Panel_P5", TextBoxPanelP5.Text);
			_houseBaseAccess.WriteText("Panel_P6", TextBoxPanelP6.Text);
			_houseBaseAccess.WriteText("Panel_P7", TextBoxPanelP7.Text);
			_houseBaseAccess.WriteText("Panel_P8", TextBoxPanelP8.Text);
			_houseBaseAccess.WriteText("Panel_P9", TextBoxPanelP9.Text);
			
			_houseBaseAccess.WriteText("SelectorText", TextBoxSelectorText.Text);

			var curSymbol = string.Empty;
			if (CheckBoxSelectorPic.Checked && !string.IsNullOrEmpty(CurrentSymbol.Value))
			{
				// Reverses the naming used in Initialize: "Bt-MediaDist-TV.png" loses its
				// extension and then its 13-character prefix, leaving "TV". An unchecked box
				// stores an empty value.
				curSymbol =
					System.IO.Path.GetFileNameWithoutExtension(CurrentSymbol.Value).
						Substring(@"Bt-MediaDist-".Length);
			}
			_houseBaseAccess.WriteText("SelectorPic", curSymbol);
		}

		// Runs only after every write above has finished.
		Response.Redirect("EditConfig.aspx?entryname=" + Request.QueryString["entryname"]);
	}

	/// <summary>
	/// Shows the validation row only when LiteralValidation holds text, and returns true only when
	/// it is empty.
	/// </summary>
	private bool ValidateInput()
	{
		LiteralValidation.Text = string.Empty;
		
		tr_validation.Attributes["style"] = !string.IsNullOrEmpty(LiteralValidation.Text) ? string.Empty : "display:none";
		return String.IsNullOrEmpty(LiteralValidation.Text);
	}

	private void InitSymbols()
	{
		symbols = new ArrayList();

		// Only names that start with "Bt-MediaDist-" and end with ".png" are kept, compared
		// case-sensitively, in the order Directory.GetFiles returns them.
		var fileNames = Directory.GetFiles(Server.MapPath(@"~/Theme/Symbols/MediaSources/"));
		foreach (var s in fileNames)
		{
			var fn = Path.GetFileName(s);
			if (!string.IsNullOrEmpty(fn) && fn.StartsWith("Bt-MediaDist-") && fn.EndsWith(".png"))
			{
				symbols.Add(s);
			}
		}
	}

	/// <summary>
	/// Shows the symbol whose path ends with CurrentSymbol together with its neighbours, wrapping
	/// at both ends. With three files and a match at index 0, the previous image is index 2 and the
	/// next is index 1.
	/// </summary>
	protected void LoadSymbols()
	{
		ImageSymbol.ImageUrl = string.Empty;
		for (var i = 0; i < symbols.Count; i++)
		{
			if (!string.IsNullOrEmpty(CurrentSymbol.Value) && ((String)symbols[i]).EndsWith(CurrentSymbol.Value))
			{
				ImageSymbol.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[i];
				ImageSymbol.ToolTip = System.IO.Path.GetFileNameWithoutExtension((String)symbols[i]).Substring(@"Bt-MediaDist-".Length);
				if (i > 0)
				{
					ImageSymbolPrev.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[i - 1];
				}
				else
				{
					ImageSymbolPrev.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[symbols.Count - 1];
				}
				if (i < symbols.Count - 1)
				{
					ImageSymbolNext.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[i + 1];
				}
				else
				{
					ImageSymbolNext.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[0];
				}
			}
		}

		// lädt die Voreinstellung, falls noch nichts gesetzt wurde
		if (string.IsNullOrEmpty(ImageSymbol.ImageUrl))
		{
			CurrentSymbol.Value = Path.GetFileName((String)symbols[0]);
			ImageSymbol.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[0];
			ImageSymbolPrev.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[symbols.Count - 1];
			ImageSymbolNext.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + symbols[symbols.Count > 1 ? 1 : 0];
		}
	}

	protected void ButtonPrevSymbolClicked(object sender, EventArgs e)
	{
		// Any step through the symbols also turns the symbol option on.
		CheckBoxSelectorPic.Checked = true;

		for (var i = 0; i < symbols.Count; i++)
		{
			// An empty CurrentSymbol matches index 0, because every string ends with "", so Prev
			// then jumps to the last file. If nothing matches, the value is left unchanged and
			// LoadSymbols falls back to the first symbol.
			if (((String)symbols[i]).EndsWith(CurrentSymbol.Value))
			{
				if (i > 0)
				{
					CurrentSymbol.Value = Path.GetFileName((String)symbols[i - 1]);
					break;
				}
				CurrentSymbol.Value = Path.GetFileName((String)symbols[symbols.Count - 1]);
				break;
			}
		}

		LoadSymbols();
	}

	protected void ButtonNextSymbolClicked(object sender, EventArgs e)
	{
		CheckBoxSelectorPic.Checked = true;

		for (var i = 0; i < symbols.Count; i++)
		{
			// Same matching as Prev; from the last file, Next wraps to index 0.
			if (((String)symbols[i]).EndsWith(CurrentSymbol.Value))
			{
				if (i < symbols.Count - 1)
				{
					CurrentSymbol.Value = Path.GetFileName((String)symbols[i + 1]);
					break;
				}
				CurrentSymbol.Value = Path.GetFileName((String)symbols[0]);
				break;
			}
		}

		LoadSymbols();
	}

#region instances for designer
	/// <summary>
	/// Typisierter Zugriff auf anwendungsweite Profileigenschaften.
	/// </summary>
	protected DefaultProfile Profile
	{
		// The cast throws InvalidCastException if the context profile is of another type.
		get { return (DefaultProfile)Context.Profile; }
	}

	/// <summary>
	/// Typisierter Zugriff auf anwendungsspezifische Ereignisse.
	/// </summary>
	protected ASP.global_asax ApplicationInstance
	{
		get { return (ASP.global_asax)Context.ApplicationInstance; }
	}
#endregion
}
