using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Data.SqlClient;
using System.Data;

public partial class Panels_Computer_Video_EditSource : System.Web.UI.Page {

	protected HtmlLink AltaVioStyleSheet;
	protected ScriptManager MainScriptManager;
	protected System.Web.UI.UpdatePanel UpdatePanel;
	protected HtmlForm Daten;
	protected HtmlGenericControl title;
	protected HtmlGenericControl content;

	protected TextBox TextBoxSourceName;
	protected TextBox TextBoxDescription;
	protected TextBox TextBoxSelectorText;
	protected CheckBox CheckBoxSelectorPic;
	protected HiddenField CurrentSymbol;
	protected UserControls_Button ButtonPrev;
	protected Image ImageSymbolPrev;
	protected Image ImageSymbol;
	protected Image ImageSymbolNext;
	protected UserControls_Button ButtonNext;
	protected CheckBox CheckBoxDisabled;
	protected TextBox TextBoxAllowedMMIs;
	protected TextBox TextBoxForbiddenMMIs;
	protected TextBox TextBoxMixerMixers;
	protected TextBox TextBoxMixerSwitch;
	protected ListBox ListBoxPanel;
	protected ListBox ListBoxPanelPDA;
	protected TextBox TextBoxPanelP1;
	protected TextBox TextBoxPanelP2;
	protected TextBox TextBoxPanelP3;
	protected TextBox TextBoxPanelP4;
	protected TextBox TextBoxPanelP5;
	protected TextBox TextBoxPanelP6;
	protected TextBox TextBoxPanelP7;
	protected TextBox TextBoxPanelP8;
	protected TextBox TextBoxPanelP9;
	protected TextBox Prg_Select;
	protected UserControls_Button ButtonAssistent;
	protected Literal LiteralValidation;
	protected UserControls_Button ButtonBack;
	protected UserControls_Button ButtonSave;

	protected HtmlTableRow tr_desc;
	protected HtmlTableRow tr_symbol;
	protected HtmlTableRow tr_deactivate;
	protected HtmlTableRow tr_allowed_mmis;
	protected HtmlTableRow tr_forbidden_mmis;
	protected HtmlTableRow tr_panel;
	protected HtmlTableRow tr_prg_select;
	protected HtmlTableRow tr_validation;

	protected override void FrameworkInitialize () {
		base.FrameworkInitialize();
		BuildPage();
		Request.ValidateInput();
	} // FrameworkInitialize

	/* __ Seitenaufbau */
	private void BuildPage () {
		InitializeCulture();

		HtmlHead head = new HtmlHead();
		head.Controls.Add(new HtmlTitle());
		AltaVioStyleSheet = new HtmlLink();
		AltaVioStyleSheet.ID = "AltaVioStyleSheet";
		head.Controls.Add(AltaVioStyleSheet);
		head.Controls.Add(new HtmlLink());
		Controls.Add(head);

		Daten = new HtmlForm();
		Daten.ID = "Daten";

		MainScriptManager = new ScriptManager();
		MainScriptManager.ID = "MainScriptManager";
		Daten.Controls.Add(MainScriptManager);

		UpdatePanel = new System.Web.UI.UpdatePanel();
		UpdatePanel.ContentTemplate = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildUpdatePanelContent));
		UpdatePanel.ID = "UpdatePanel";
		Daten.Controls.Add(UpdatePanel);

		Controls.Add(Daten);
	} // BuildPage

	private void BuildUpdatePanelContent (Control container) {
		title = new HtmlGenericControl("div");
		title.TemplateControl = this;
		title.ID = "title";
		container.Controls.Add(title);

		content = new HtmlGenericControl("div");
		content.TemplateControl = this;
		content.ID = "content";

		TextBoxSourceName = CreateTextBox("TextBoxSourceName", 400, false);
		TextBoxSourceName.Enabled = false;
		content.Controls.Add(TextBoxSourceName);

		TextBoxDescription = CreateTextBox("TextBoxDescription", 400, true);
		tr_desc = CreateRow("tr_desc", TextBoxDescription);
		content.Controls.Add(tr_desc);

		TextBoxSelectorText = CreateTextBox("TextBoxSelectorText", 200, false);
		CheckBoxSelectorPic = CreateCheckBox("CheckBoxSelectorPic");
		CurrentSymbol = new HiddenField();
		CurrentSymbol.ID = "CurrentSymbol";
		ButtonPrev = CreateButton("ButtonPrev", 35, 40, ButtonPrevSymbolClicked);
		ImageSymbolPrev = CreateImage("ImageSymbolPrev");
		ImageSymbol = CreateImage("ImageSymbol");
		ImageSymbolNext = CreateImage("ImageSymbolNext");
		ButtonNext = CreateButton("ButtonNext", 35, 40, ButtonNextSymbolClicked);
		tr_symbol = CreateRow("tr_symbol", TextBoxSelectorText, CheckBoxSelectorPic, CurrentSymbol,
			ButtonPrev, ImageSymbolPrev, ImageSymbol, ImageSymbolNext, ButtonNext);
		content.Controls.Add(tr_symbol);

		CheckBoxDisabled = CreateCheckBox("CheckBoxDisabled");
		tr_deactivate = CreateRow("tr_deactivate", CheckBoxDisabled);
		content.Controls.Add(tr_deactivate);

		TextBoxAllowedMMIs = CreateTextBox("TextBoxAllowedMMIs", 400, true);
		tr_allowed_mmis = CreateRow("tr_allowed_mmis", TextBoxAllowedMMIs);
		content.Controls.Add(tr_allowed_mmis);

		TextBoxForbiddenMMIs = CreateTextBox("TextBoxForbiddenMMIs", 400, true);
		tr_forbidden_mmis = CreateRow("tr_forbidden_mmis", TextBoxForbiddenMMIs);
		content.Controls.Add(tr_forbidden_mmis);

		TextBoxMixerMixers = CreateTextBox("TextBoxMixerMixers", 400, true);
		content.Controls.Add(TextBoxMixerMixers);
		TextBoxMixerSwitch = CreateTextBox("TextBoxMixerSwitch", 400, true);
		content.Controls.Add(TextBoxMixerSwitch);

		ListBoxPanel = CreateListBox("ListBoxPanel");
		ListBoxPanelPDA = CreateListBox("ListBoxPanelPDA");
		TextBoxPanelP1 = CreateTextBox("TextBoxPanelP1", 200, false);
		TextBoxPanelP2 = CreateTextBox("TextBoxPanelP2", 200, false);
		TextBoxPanelP3 = CreateTextBox("TextBoxPanelP3", 200, false);
		TextBoxPanelP4 = CreateTextBox("TextBoxPanelP4", 200, false);
		TextBoxPanelP5 = CreateTextBox("TextBoxPanelP5", 200, false);
		TextBoxPanelP6 = CreateTextBox("TextBoxPanelP6", 200, false);
		TextBoxPanelP7 = CreateTextBox("TextBoxPanelP7", 200, false);
		TextBoxPanelP8 = CreateTextBox("TextBoxPanelP8", 200, false);
		TextBoxPanelP9 = CreateTextBox("TextBoxPanelP9", 200, false);
		tr_panel = CreateRow("tr_panel", ListBoxPanel, ListBoxPanelPDA,
			TextBoxPanelP1, TextBoxPanelP2, TextBoxPanelP3, TextBoxPanelP4, TextBoxPanelP5,
			TextBoxPanelP6, TextBoxPanelP7, TextBoxPanelP8, TextBoxPanelP9);
		content.Controls.Add(tr_panel);

		Prg_Select = CreateTextBox("Prg_Select", 400, true);
		ButtonAssistent = CreateButton("ButtonAssistent", 100, 30, null);
		tr_prg_select = CreateRow("tr_prg_select", Prg_Select, ButtonAssistent);
		content.Controls.Add(tr_prg_select);

		LiteralValidation = new Literal();
		LiteralValidation.ID = "LiteralValidation";
		tr_validation = CreateRow("tr_validation", LiteralValidation);
		content.Controls.Add(tr_validation);

		ButtonBack = CreateButton("ButtonBack", 105, 30, ButtonBackClicked);
		content.Controls.Add(ButtonBack);
		ButtonSave = CreateButton("ButtonSave", 105, 30, ButtonSaveClicked);
		content.Controls.Add(ButtonSave);

		container.Controls.Add(content);
	} // BuildUpdatePanelContent

	private HtmlTableRow CreateRow (string id, params Control[] controls) {
		HtmlTableRow row = new HtmlTableRow();
		row.ID = id;
		row.Cells.Add(new HtmlTableCell());

		HtmlTableCell cell = new HtmlTableCell();
		foreach (Control control in controls)
			cell.Controls.Add(control);
		row.Cells.Add(cell);

		return row;
	} // CreateRow

	private TextBox CreateTextBox (string id, int width, bool multiLine) {
		TextBox textBox = new TextBox();
		textBox.ApplyStyleSheetSkin(this);
		textBox.ID = id;
		if (multiLine) {
			textBox.TextMode = TextBoxMode.MultiLine;
			textBox.Rows = 5;
		}; // if
		textBox.Width = Unit.Pixel(width);
		return textBox;
	} // CreateTextBox

	private CheckBox CreateCheckBox (string id) {
		CheckBox checkBox = new CheckBox();
		checkBox.ApplyStyleSheetSkin(this);
		checkBox.ID = id;
		return checkBox;
	} // CreateCheckBox

	private ListBox CreateListBox (string id) {
		ListBox listBox = new ListBox();
		listBox.ApplyStyleSheetSkin(this);
		listBox.ID = id;
		listBox.Rows = 1;
		listBox.SelectionMode = ListSelectionMode.Single;
		listBox.Width = Unit.Pixel(200);
		return listBox;
	} // CreateListBox

	private Image CreateImage (string id) {
		Image image = new Image();
		image.ApplyStyleSheetSkin(this);
		image.ID = id;
		image.Width = Unit.Pixel(40);
		image.Height = Unit.Pixel(40);
		return image;
	} // CreateImage

	private UserControls_Button CreateButton (string id, int width, int height, EventHandler click) {
		ASP.usercontrols_button_ascx button = new ASP.usercontrols_button_ascx();
		button.InitializeAsUserControl(Page);
		button.ID = id;
		button.Width = width;
		button.Height = height;
		if (click != null)
			button.Click += click;
		return button;
	} // CreateButton

	/* __ Symbol auswählen */
	protected void ButtonNextSymbolClicked (Object sender, EventArgs e) { /* next symbol */
		List<ListItem> mean_listitems = new List<ListItem>();

		for (int i = 0; i < ListBoxPanelPDA.Items.Count; ++i)
			mean_listitems.Add(ListBoxPanelPDA.Items[i]);

		ListBoxPanel.Items.Clear();
		ListBoxPanelPDA.Items.Clear();
		ListBoxPanel.Items.AddRange(mean_listitems.ToArray());
		lock (bbDatabase.AsyncLock) {

			ListItem SiS_LBItem = new ListItem();

			using (SqlCommand SiS_SQLCommand = new SqlCommand("SELECT symbol, description FROM symbols " +
				"WHERE symbol > @val1 " +
				"ORDER BY symbol ASC OFFSET 0 ROWS FETCH FIRST 1 ROWS ONLY",
				bbDatabase.Connection)) {

				SiS_SQLCommand.Parameters.AddWithValue("val1", (TextBoxSelectorText.Text != "") ? Convert.ToInt32(TextBoxSelectorText.Text, 16) : -1);

				using (SqlDataReader SiS_SQLReader = SiS_SQLCommand.ExecuteReader(CommandBehavior.SequentialAccess)) {

					/* Hole den nächsten freien Eintrag */
					if (SiS_SQLReader.Read()) {
						SiS_LBItem.Value = SiS_SQLReader.GetInt32(0).ToString("x4");
						SiS_LBItem.Text = SiS_SQLReader.GetInt32(0).ToString("x4") + ": " + SiS_SQLReader.GetString(1);
						ListBoxPanelPDA.Items.Add(SiS_LBItem);

						ImageSymbolNext.ImageUrl = (SiS_LBItem.Value == "0000") ? "/images/CSBlue.svg" : "/images/Symbols/Symbol_" + SiS_LBItem.Value + ".svg";
					} else {
						if (mean_listitems.Count >= ListBoxPanelPDA.Rows) {

							ImageSymbolPrev.ImageUrl = "/images/CSBlack.svg";
							ImageSymbol.ImageUrl = "/images/CSBlack.svg";
							ImageSymbolNext.ImageUrl = "/images/CSBlack.svg";
						} else {
							ButtonNext.Disabled = true;
						};
					}; // if
				}; // using

				SiS_SQLCommand.Parameters.Clear();
				SiS_SQLCommand.CommandText = "SELECT symbol, description FROM symbols " +
					"WHERE symbol > @val1 " +
					"ORDER BY symbol ASC OFFSET 0 ROWS FETCH FIRST 1 ROWS ONLY";

				SiS_SQLCommand.Parameters.AddWithValue("val1", (SiS_LBItem.Value != "") ? Convert.ToInt32(SiS_LBItem.Value, 16) : 9999);
				using (SqlDataReader SiS_SQLReader = SiS_SQLCommand.ExecuteReader(CommandBehavior.SequentialAccess)) {
					if (SiS_SQLReader.Read()) {
						ImageSymbol.ImageUrl = "/images/Symbols/Symbol_" + SiS_SQLReader.GetInt32(0).ToString("x4") + ".svg";
					} else {

						ImageSymbol.ImageUrl = "/images/CSBlack.svg";
					}; // if
				}; // using

				SiS_SQLCommand.Parameters.Clear();
				SiS_SQLCommand.CommandText = "SELECT symbol FROM symbols " +
					"WHERE symbol < @val1 " +
					"ORDER BY symbol DESC OFFSET 0 ROWS FETCH FIRST 1 ROWS ONLY";
				SiS_SQLCommand.Parameters.AddWithValue("val1", (SiS_LBItem.Value != "") ? Convert.ToInt32(SiS_LBItem.Value, 16) : 0);
				using (SqlDataReader SiS_SQLReader = SiS_SQLCommand.ExecuteReader(CommandBehavior.SequentialAccess)) {
					if (SiS_SQLReader.Read()) {
						ImageSymbolPrev.ImageUrl = "/images/Symbols/Symbol_" + SiS_SQLReader.GetInt32(0).ToString("x4") + ".svg";
					} else {

						ImageSymbolPrev.ImageUrl = "/images/CSBlack.svg";
					}; // if
				}; // using

				SiS_SQLCommand.Parameters.Clear();

				using (SqlTransaction SiS_SQLTransaction_E = bbDatabase.Connection.BeginTransaction (IsolationLevel.RepeatableRead)) {
					SiS_SQLCommand.Transaction = SiS_SQLTransaction_E;
					SiS_SQLCommand.CommandText = "UPDATE panel SET omi_text = @val1 WHERE ziel = @val2";
					SiS_SQLCommand.Parameters.AddWithValue("val1", SiS_LBItem.Value);
					SiS_SQLCommand.Parameters.AddWithValue("val2", TextBoxSelectorText.Text);
					SiS_SQLCommand.ExecuteNonQuery();

					SiS_SQLCommand.Parameters.Clear();
#if LOG_SQL
					bbDatabase.CommitUpdate();
#else
					SiS_SQLTransaction_E.Commit();
#endif
				}; // using SQLTransaction

			} // using SQLCommand

		}; // lock

	} // ButtonNextSymbolClicked

	protected void ButtonPrevSymbolClicked (Object sender, EventArgs e) { /* previous symbol */
		List<ListItem> mean_listitems = new List<ListItem>();

		for (int i = 0; i < ListBoxPanelPDA.Items.Count; ++i)
			mean_listitems.Add(ListBoxPanelPDA.Items[i]);

		ListBoxPanel.Items.Clear();
		ListBoxPanelPDA.Items.Clear();
		ListBoxPanel.Items.AddRange(mean_listitems.ToArray());
		lock (bbDatabase.AsyncLock) {

			ListItem SiS_LBItem = new ListItem();

			using (SqlCommand SiS_SQLCommand = new SqlCommand("SELECT symbol, description FROM symbols " +
				"WHERE symbol < @val1 " +
				"ORDER BY symbol DESC OFFSET 0 ROWS FETCH FIRST 1 ROWS ONLY",
				bbDatabase.Connection)) {

				SiS_SQLCommand.Parameters.AddWithValue("val1", (TextBoxSelectorText.Text != "") ? Convert.ToInt32(TextBoxSelectorText.Text, 16) : 10000);

				using (SqlDataReader SiS_SQLReader = SiS_SQLCommand.ExecuteReader(CommandBehavior.SequentialAccess)) {

					/* Hole den vorherigen freien Eintrag */
					if (SiS_SQLReader.Read()) {
						SiS_LBItem.Value = SiS_SQLReader.GetInt32(0).ToString("x4");
						SiS_LBItem.Text = SiS_SQLReader.GetInt32(0).ToString("x4") + ": " + SiS_SQLReader.GetString(1);
						ListBoxPanelPDA.Items.Add(SiS_LBItem);

						ImageSymbolPrev.ImageUrl = (SiS_LBItem.Value == "0000") ? "/images/CSBlue.svg" : "/images/Symbols/Symbol_" + SiS_LBItem.Value + ".svg";
					} else {
						if (mean_listitems.Count >= ListBoxPanelPDA.Rows) {

							ImageSymbolPrev.ImageUrl = "/images/CSBlack.svg";
							ImageSymbol.ImageUrl = "/images/CSBlack.svg";
							ImageSymbolNext.ImageUrl = "/images/CSBlack.svg";
						} else {
							ButtonPrev.Disabled = true;
						};
					}; // if
				}; // using

				SiS_SQLCommand.Parameters.Clear();
				SiS_SQLCommand.CommandText = " SELECT symbol, description FROM symbols " +
					"WHERE symbol > @val1 " +
					"ORDER BY symbol ASC OFFSET 0 ROWS FETCH FIRST 1 ROWS ONLY";

				SiS_SQLCommand.Parameters.AddWithValue("val1", (SiS_LBItem.Value != "") ? Convert.ToInt32(SiS_LBItem.Value, 16) : 9999);

				using (SqlDataReader SiS_SQLReader = SiS_SQLCommand.ExecuteReader(CommandBehavior.SequentialAccess)) {
					if (SiS_SQLReader.Read()) {
						ImageSymbolNext.ImageUrl = "/images/Symbols/Symbol_" + SiS_SQLReader.GetInt32(0).ToString("x4").ToUpper() + ".svg";
					} else {

						ImageSymbolNext.ImageUrl = "/images/CSBlack.svg";
					}; // if
				}; // using

				SiS_SQLCommand.Parameters.Clear();
				SiS_SQLCommand.CommandText = "SELECT symbol FROM symbols " +
					"WHERE symbol < @val1 " +
					"ORDER BY symbol DESC OFFSET 1 ROWS FETCH FIRST 1 ROWS ONLY";
				SiS_SQLCommand.Parameters.AddWithValue("val1", (SiS_LBItem.Value != "") ? Convert.ToInt32(SiS_LBItem.Value, 16) : 0);

				using (SqlDataReader SiS_SQLReader = SiS_SQLCommand.ExecuteReader(CommandBehavior.SequentialAccess)) {
					if (SiS_SQLReader.Read()) {
						ImageSymbol.ImageUrl = "/images/Symbols/Symbol_" + SiS_SQLReader.GetInt32(0).ToString("x4").ToUpper() + ".svg";
					} else {

						ImageSymbol.ImageUrl = "/images/CSBlack.svg";
					}; // if
				}; // using

				SiS_SQLCommand.Parameters.Clear();

				using (SqlTransaction SiS_SQLTransaction_E = bbDatabase.Connection.BeginTransaction(IsolationLevel.RepeatableRead)) {
					SiS_SQLCommand.Transaction = SiS_SQLTransaction_E;
					SiS_SQLCommand.CommandText = "UPDATE panel SET omi_text = @val1 WHERE ziel = @val2";
					SiS_SQLCommand.Parameters.AddWithValue("val1", SiS_LBItem.Value);
					SiS_SQLCommand.Parameters.AddWithValue("val2", TextBoxSelectorText.Text);
					SiS_SQLCommand.ExecuteNonQuery();

					SiS_SQLCommand.Parameters.Clear();
#if LOG_SQL
					bbDatabase.CommitUpdate();
#else
					SiS_SQLTransaction_E.Commit();
#endif
				}; // using SQLTransaction

			} // using

		}; // lock

	} // ButtonPrevSymbolClicked

	protected void ButtonBackClicked (Object sender, EventArgs e) {
		tr_panel.Visible = true;
		tr_prg_select.Visible = false;
		tr_validation.Visible = false;

		FieldDefinition_Dispose();
	} // ButtonBackClicked

	protected void ButtonSaveClicked (Object sender, EventArgs e) {
		string SiS_ZuweisungDaten;

		switch (TextBoxSourceName.Text.ToLower()) {
			case "empty":
			case "cs2":
			case "cs3":
			case "master":
				return;
		} // switch

		LiteralValidation.Text = ValidateFields();

		if (LiteralValidation.Text != "") {
			tr_validation.Visible = true;
		} else {
			SiS_ZuweisungDaten = PanelSpeichern();
			if (SiS_ZuweisungDaten != "") {
				tr_validation.Visible = true;
				LiteralValidation.Text = SiS_ZuweisungDaten;
			} else {
				UpdatePanel.Update();
				ButtonBackClicked(this, System.EventArgs.Empty);
			}; // if
		}; // if

		FieldDefinition_Dispose();
	} // ButtonSaveClicked

} // Panels_Computer_Video_EditSource
