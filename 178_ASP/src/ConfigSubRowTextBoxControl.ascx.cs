using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

// <summary>
// Reihe mit einem TextBox
// </summary>
public partial class UserControls_Config_ConfigSubRowTextBoxControl : System.Web.UI.UserControl
{
  private string _key;
  private string _value;

  /// <summary>
  /// Key and Value set before Init are applied here; the Value setter skips TextBox while it is
  /// still null.
  /// </summary>
  protected void Page_Init(object sender, System.EventArgs e)
  {
    ConfigSubRow.Title = _key;
    TextBox.Text = _value;
  }

  protected void Page_Load(object sender, System.EventArgs e)
  {
  }

  /// <summary>
  /// Gibt den Schlüssel zurück oder setzt diesen
  /// </summary>
  public string Key
  {
    get { return _key; }
    set { _key = value; }
  }

  /// <summary>
  /// Gibt den Wert zurück oder setzt diesen
  /// </summary>
  public string Value
  {
    // Reads the TextBox, so after a postback this returns the entered text, not _value.
    get { return TextBox.Text; }
    set
    {
      _value = value;
      if (null != TextBox)
      {
        TextBox.Text = _value;
      }
    }
  }

  /// <summary>
  /// Gibt die Kontrolle des Zeilen-Controls zurück
  /// </summary>
  public UserControls_Config_ConfigSubRowControl Control
  {
    get { return ConfigSubRow; }
  }
}
