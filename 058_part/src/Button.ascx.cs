/*
 * Sizes and styles the ButtonIcon control from public fields set by the host page. The fields are
 * applied in Page_PreRender, so values assigned earlier in the page lifecycle still take effect.
 * Symbol becomes the icon's CSS class and SymbolColor a named fore color.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// Description of the button
/// </summary>
public partial class UserControls_Button : System.Web.UI.UserControl
{
    public String Symbol;
    public int Height;
    public int Width;
    public String SymbolColor;

    public event EventHandler Click;

    #region EVENTS
    
    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {
        
    }
    #endregion
    
    //-----------------------------------------
    protected void Page_PreRender(object sender, EventArgs e)
    {
        if (Width == 0)
        {
            Width = 100;
        }

        if (Height == 0)
        {
            // Zero width becomes 100 first, so with neither size set the icon renders as a 100×100
            // pixel square.
            Height = Width;
        }

        ButtonIcon.Height = new Unit(Height, UnitType.Pixel);
        ButtonIcon.Width = new Unit(Width, UnitType.Pixel);

        if (Symbol != null)
        {
            ButtonIcon.Attributes.Add("class", Symbol);
        }

        if (SymbolColor != null)
        {
            ButtonIcon.ForeColor = System.Drawing.Color.FromName(SymbolColor);
        }
    }
}
