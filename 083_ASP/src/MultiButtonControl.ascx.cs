/*
 * Renders a row of clickable buttons, each wrapped in a floated panel inside PlaceHolderControl,
 * and tracks which are pressed as a comma-separated ID list in Selected.Value. Assigning Buttons
 * or ButtonCollection builds the controls at once, so sizing, margin, colour and symbol properties
 * must be set before that assignment. Each click toggles the button, edits the ID list according
 * to AllowMultipleSelection and raises ButtonWasClicked. Before rendering, and whenever
 * SetSelected is assigned, the pressed state of every button is reapplied from an ID list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_MultiButtonControl : UserControl
{

	/// <summary>
	/// Must be assigned before it is read, because the ViewState entry is unboxed straight to bool.
	/// </summary>
	public bool AllowMultipleSelection
	{
		get { return (bool)ViewState["MultipleSelection"]; }

		set { ViewState["MultipleSelection"] = value; }
	}
	/// <summary>
	/// Describes one button for the Buttons list; Name becomes the button ID and the panel suffix,
	/// and Description becomes the text.
	/// </summary>
	public class ButtonElement
	{
		public string Name;
		public string Description;
		public string Symbol;
		public string Color;
		public string BGColor;
		public string BGPressedColor;
		public string TextColor;
		public string TextPressedColor;
		public string Tooltip;
		/// <summary>
		/// By default only the vertical text offset (OffsetY) is applied; OffsetX is used only when
		/// UseOffsetX is set.
		/// </summary>
		public bool UseOffsetX = false;
		public bool UseOffsetY = true;
	}

	/// <summary>
	/// Raised after Selected.Value has been updated for the click, and only if something is
	/// subscribed.
	/// </summary>
	public event EventHandler ButtonWasClicked;

	public int Margin { get; set; }
	public bool UseInitialMargin { get; set; }
	public int Size { get; set; }
	public int Width { get; set; }
	public int OffsetY { get; set; }
	public int OffsetX { get; set; }
	public int SymbolOffsetY { get; set; }
	public string SymbolColor { get; set; }
	public string Color { get; set; }
	public string FontSize { get; set; }

	/// <summary>
	/// Returns the IDs in the order they were selected, for example "A,C".
	/// </summary>
	public string GetSelected { get { return Selected.Value; } }
	/// <summary>
	/// Writes the list and then presses the matching buttons; in single-selection mode,
	/// non-matching buttons are released.
	/// </summary>
	public string SetSelected
	{
		set { 
			Selected.Value = value;
			SetButtonPressedState(value);
		}
	}
	private Dictionary<string, string> _buttonCollection;
	/// <summary>
	/// Each key is the button text and each value is the button ID.
	/// </summary>
	public Dictionary<string, string> ButtonCollection
	{
		get { return _buttonCollection; }
		set
		{
			_buttonCollection = value;
			CreateButtons();
		}
	}

	/// <summary>
	/// Keyed by button ID, which is a ButtonCollection value, and holds the symbol path for that
	/// button.
	/// </summary>
	public Dictionary<string, string> SymbolCollection { get;  set; }

	private List<ButtonElement> _buttons;
	public List<ButtonElement> Buttons
	{
		get { return _buttons; }
		set
		{
			_buttons = value;
			CreateButtons();
		}
	}
	private List<string> _visibleIds;
	/// <summary>
	/// A button is shown only if its ID is in the list; every other button's panel is hidden.
	/// </summary>
	public List<string> VisibleIds
	{
		get { return _visibleIds; }
		set
		{
			_visibleIds = value;
			SetButtonVisibility();
		}
	}

	/// <summary>
	/// Looks up each panel by the "Panel" + ID naming that CreateButtons uses. It reads the
	/// dictionary only when it is set, and the Buttons list otherwise.
	/// </summary>
	private void SetButtonVisibility()
	{
		if (_buttonCollection == null && Buttons != null)
		{
			foreach (var button in Buttons)
			{
				var isVisible = false;
				foreach (var id in _visibleIds)
				{
					if (button.Name == id)
					{
						isVisible = true;
					}
				}
				try
				{
					var multibuttonControl = FindControl("Panel" + button.Name);
					if (multibuttonControl != null)
					{
						multibuttonControl.Visible = isVisible;
					}
				}
				catch (Exception)
				{
					
				}
			}
		}
		else if (_buttonCollection != null)
		{
			foreach (var display in _buttonCollection)
			{
				var isVisible = false;
				foreach (var id in _visibleIds)
				{
					if (display.Value == id)
					{
						isVisible = true;
					}
				}
				try
				{
					var multibuttonControl = FindControl("Panel" + display.Value);
					if (multibuttonControl != null)
					{
						multibuttonControl.Visible = isVisible;
					}
				}
				catch (Exception)
				{
					
				}
			}
		}
	}

	/// <summary>
	/// Builds from the Buttons list when it is set, and falls back to ButtonCollection only when it
	/// is not.
	/// </summary>
	private void CreateButtons()
	{
		// If UseInitialMargin is false, the first panel gets no left padding and every later one
		// does; if it is true, all panels are padded.
		var first = !UseInitialMargin;
		if (Buttons != null)
		{
			foreach (var button in _buttons)
			{
				var panel = new Panel();
				SetupPanel(panel, !first);
				first = false;
				panel.ID = "Panel" + button.Name;
				panel.CssClass = "timeswitch-TypeButton";
				if (!string.IsNullOrWhiteSpace(button.Tooltip))
				{
					panel.ToolTip = button.Tooltip;
				}
				panel.Controls.Add(AddCustomButton(button));

				PlaceHolderControl.Controls.Add(panel);
			}
		}
		else if (_buttonCollection != null)
		{
			foreach (var display in _buttonCollection)
			{
				var panel = new Panel();
				SetupPanel(panel);
				panel.ID = "Panel" + display.Value;
				panel.CssClass = "timeswitch-TypeButton";
				var found = false;
				if (SymbolCollection != null && SymbolCollection.Any())
				{
					// Dictionary keys are unique, so at most one symbol matches and at most one
					// button is added here.
					foreach (var symbol in SymbolCollection.Where(symbol => symbol.Key == display.Value))
					{
						panel.Controls.Add(AddCustomButton(display.Key, display.Value, Color, symbol.Value));
						found = true;
					}
				}
				if (!found)
				{
					panel.Controls.Add(AddCustomButton(display.Key, display.Value, Color));
				}
				PlaceHolderControl.Controls.Add(panel);
			}
		}
		
	}
	/// <summary>
	/// Builds one button from a ButtonCollection entry, with an optional symbol placed at
	/// SymbolOffsetY.
	/// </summary>
	public UserControls_Button AddCustomButton(string text, string value, string color, string symbolPath = "")
	{
		var tempTimeSwitch = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
		SetUpButton(tempTimeSwitch, text, value);
		tempTimeSwitch.Attributes["Css"] = "timeswitch-TypeButton";
		if (!string.IsNullOrEmpty(color))
		{
			tempTimeSwitch.Color = color;
		}
		if (!string.IsNullOrEmpty(symbolPath))
		{
			tempTimeSwitch.Symbol = symbolPath;
			tempTimeSwitch.SymbolY = SymbolOffsetY;
		}
		if (!string.IsNullOrEmpty(SymbolColor))
		{
			tempTimeSwitch.SymbolColor = SymbolColor;
		}
		tempTimeSwitch.Text = text;
		tempTimeSwitch.ID = value;
		return tempTimeSwitch;
	}
	/// <summary>
	/// Background colour takes precedence: BGColor is applied after Color and overwrites it, and
	/// the control's own Color is used only when both are empty.
	/// </summary>
	public UserControls_Button AddCustomButton(ButtonElement button)
	{
		var tempTimeSwitch = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
		SetUpButton(tempTimeSwitch, button.Description, button.Name, button.UseOffsetX, button.UseOffsetY);
		tempTimeSwitch.Attributes["Css"] = "timeswitch-TypeButton";
		if (!string.IsNullOrEmpty(button.Color))
		{
			// Quotes and '#' are stripped, so "\"#FF0000\"" becomes "FF0000".
			tempTimeSwitch.Color = button.Color.Replace("\"", "").Replace("#", "");
		}
		if (!string.IsNullOrEmpty(button.BGColor))
		{
			tempTimeSwitch.Color = button.BGColor.Replace("\"", "").Replace("#", "");
		}
		if (string.IsNullOrEmpty(button.Color) && string.IsNullOrEmpty(button.BGColor))
		{
			tempTimeSwitch.Color = Color;
		}
		if (!string.IsNullOrEmpty(button.TextColor))
		{
			tempTimeSwitch.TextColor = button.TextColor.Replace("\"", "").Replace("#", "");
		}
		if (!string.IsNullOrEmpty(button.BGPressedColor))
		{
			tempTimeSwitch.PressColor = button.BGPressedColor.Replace("\"", "").Replace("#", "");
		}
		if (!string.IsNullOrEmpty(button.TextPressedColor))
		{
			tempTimeSwitch.PressTextColor = button.TextPressedColor.Replace("\"", "").Replace("#", "");
		}
		if(!String.IsNullOrWhiteSpace(FontSize))
		{
			tempTimeSwitch.TextSize = FontSize;
		}
		if (!string.IsNullOrEmpty(button.Symbol))
		{
			tempTimeSwitch.Symbol = button.Symbol;
			tempTimeSwitch.SymbolY = SymbolOffsetY;
			// Symbols for ButtonElement buttons are always drawn fully opaque.
			tempTimeSwitch.SymbolOpaque = 100;
		}
		if (!string.IsNullOrEmpty(SymbolColor))
		{
			tempTimeSwitch.SymbolColor = SymbolColor;
		}
		tempTimeSwitch.Text = button.Description;
		tempTimeSwitch.ID = button.Name;
		return tempTimeSwitch;
	}

	/// <summary>
	/// With Width=40, Size=30 and Margin=5, a padded panel is 50 wide and 40 high with padding-left
	/// 5px, while an unpadded one is 45 wide.
	/// </summary>
	private void SetupPanel(Panel panel, bool applypadding = true)
	{
		panel.Visible = true;
		panel.Width = ((Width + (2 * Margin)));
		panel.Height = ((Size + (2 * Margin)));
		if (applypadding)
		{
			panel.Width = ((Width + (2 * Margin)));
			panel.Attributes["style"] = "float:left;padding-left:" + Margin + "px;";
		}
		else
		{
			panel.Width = ((Width + Margin));
			panel.Attributes["style"] = "float:left;";
		}
	}

	/// <summary>
	/// The button's width comes from Width and its height from Size, and every button's Click is
	/// wired to ButtonClicked.
	/// </summary>
	private void SetUpButton(object button, string text, string value, bool useOffsetX = false, bool useOffsetY = true)
	{
		((UserControls_Button)button).Width = (Size == Width ? Size : Width);
		((UserControls_Button)button).Height = (Size);
		((UserControls_Button)button).Text = text;
		if (useOffsetX)
		{
			((UserControls_Button)button).TextX = OffsetX;
		}
		if (useOffsetY)
		{
			((UserControls_Button)button).TextY = OffsetY;
		}
		((UserControls_Button)button).Attributes["OnClick"] = "ButtonClicked";
		((UserControls_Button)button).Click += new EventHandler(ButtonClicked);
	}

	private void ButtonClicked(object sender, EventArgs e)
	{
		// The sender is a child of the button, so its Parent is the button whose ID is recorded.
		var buttonOfSender = (UserControls_Button)((Control)sender).Parent;
		buttonOfSender.Pressed = !buttonOfSender.Pressed;
		if (buttonOfSender.Pressed)
		{
			//add button id to hiddenfield
			if (!AllowMultipleSelection)
			{
				// In single-selection mode, pressing a button replaces the whole list with just
				// its ID.
				Selected.Value = string.Empty;
			}
			// The comma-separated list is split so only whole IDs match; an ID that is part of
			// another selected ID (e.g. "A" inside "AB") is still added.
			if (!Selected.Value.Split(',').Contains(buttonOfSender.ID))
			{
				Selected.Value += (String.IsNullOrEmpty(Selected.Value) ? string.Empty : ",") + buttonOfSender.ID;
			}
		}
		else
		{
			//remove button id from hiddenfield
			if (!Selected.Value.Contains(buttonOfSender.ID))
			{
				// This is a substring test, so if the ID appears nowhere in the list the handler
				// leaves early and ButtonWasClicked is not raised.
				return;
			}
			// Only list entries equal to the ID are removed, so longer IDs containing it are kept;
			// e.g. removing "A" from "A,AB" gives "AB".
			Selected.Value = string.Join(",", Selected.Value.Split(',').Where(id => id != buttonOfSender.ID));
			// Collapses any double comma in the list, e.g. "X,,Z" becomes "X,Z".
			Selected.Value = Selected.Value.Replace(",,", ",");
		}
		// A stray separator at either end is removed; these two trims keep
		// the stored value as "id,id,...".
		if (Selected.Value.StartsWith(","))
		{
			Selected.Value=Selected.Value.Substring(1);
		}
		if(Selected.Value.EndsWith(","))
		{
			Selected.Value=Selected.Value.Remove(Selected.Value.Length-1);
		}

		if (ButtonWasClicked != null)
		{
			ButtonWasClicked(this, e);
		}
	}

	/// <summary>
	/// On the first request an empty list is passed, so no button is touched; on postback the
	/// posted list is reapplied.
	/// </summary>
	protected void Page_PreRender(object sender, EventArgs e)
	{
		var selectedValue = IsPostBack ? Selected.Value : string.Empty;
		SetButtonPressedState(selectedValue);
	}
	/// <summary>
	/// Each non-empty ID is checked against every built button. In single-selection mode, "A,B"
	/// first presses A, and then the pass for B releases A and presses B, so the last ID wins. In
	/// multiple-selection mode, buttons are only pressed and never released here.
	/// </summary>
	protected void SetButtonPressedState(string currentlySelected)
	{
		var currSelected = currentlySelected;
		foreach (var buttonpressed in currSelected.Split(','))
		{
			if (string.IsNullOrEmpty(buttonpressed))
			{
				continue;
			}
			// The dictionary is used when it is set, and the Buttons list is used otherwise.
			if (_buttonCollection != null)
			{
				foreach (var display in _buttonCollection)
				{
					var multibuttonControl = FindControl("Panel" + display.Value);
					if (multibuttonControl == null)
					{
						continue;
					}
					try
					{
						// Exceptions raised while finding or casting a button are caught and
						// ignored, and the loop moves on.
						var button = (UserControls_Button)FindControl(display.Value);
						if (buttonpressed == button.ID)
						{
							button.Pressed = true;
						}
						else if (buttonpressed != button.ID && !AllowMultipleSelection)
						{
							button.Pressed = false;
						}
					}
					catch (Exception)
					{
						
					}
				}
			}
			else if (_buttons != null)
			{
				foreach (var button in _buttons)
				{
					
					var multibuttonControl = FindControl("Panel" + button.Name);
					if (multibuttonControl == null)
					{
						continue;
					}
					try
					{
						var buttonControl = (UserControls_Button)FindControl(button.Name);
						if (buttonpressed == buttonControl.ID)
						{
							buttonControl.Pressed = true;
						}
						else if (buttonpressed != buttonControl.ID && !AllowMultipleSelection)
						{
							buttonControl.Pressed = false;
						}
					}
					catch (Exception)
					{
						
					}
				}
			}
		}
	}
}
