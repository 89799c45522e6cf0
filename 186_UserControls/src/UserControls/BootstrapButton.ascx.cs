/*
 * A button control styled with Bootstrap. On each load, its label element gets the Symbol, a fixed
 * "tmi" series and SymbolSize as data attributes.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

namespace UserControls
{
    public partial class BootstrapButton : System.Web.UI.UserControl
    {
        public event System.EventHandler Click;
        public string Label { get; set; }
        public string LabelColor { get; set; }
        public string Color { get; set; }
        public string OnClick { get; set; }
        public string Symbol { get; set; }
        public System.Drawing.Color SymbolColor { get; set; }
        public int SymbolSize { get; set; }
        public string Tooltip { get; set; }
        public string Class { get; set; }

        protected void Page_Init(object sender, EventArgs e)
        {
        }

        protected void Page_Load(object sender, EventArgs e)
        {
            LabelAnzeige.Attributes["data-symbol"] = Symbol;
            LabelAnzeige.Attributes["data-series"] = "tmi";
            // An unset SymbolSize is 0 and is written as "0"; concatenating with "" turns the
            // number into text.
            LabelAnzeige.Attributes["data-size"] = SymbolSize+"";
        }

    }
}
