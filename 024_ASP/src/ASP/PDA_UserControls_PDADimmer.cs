/*
 * Shows a mobile control panel for one dimmer entry from the house base store, with on and off
 * buttons, a brightness slider and optional hue and saturation sliders. Page_Load builds the
 * HouseBaseAccess from EntryName, so EntryName must be set before load, and every handler relies
 * on that object. Each handler sends a command through Visi2Helper.ScriptRunner, passing 250 as
 * the last argument. It then redraws the controls from the stored "wert", "r", "g" and "b" values.
 */
namespace ASP
{
    using System;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using InterfacesAndClasses;
    using InterfacesAndClasses2;

    public class PDA_UserControls_PDADimmer : UserControl
    {
        protected HtmlGenericControl pda_map_element_title;

        protected new DefaultProfile Profile
        {
            get
            {
                return (DefaultProfile) this.Context.Profile;
            }
        }

        protected global_asax ApplicationInstance
        {
            get
            {
                return (global_asax) this.Context.ApplicationInstance;
            }
        }

        private string _entryName;
        private HouseBaseAccess hba;
        protected usercontrols_button_ascx ButtonAus;
        protected usercontrols_button_ascx ButtonEin;
        protected usercontrols_slider_ascx Slider;
        protected UpdatePanel UpdatePanel;
        protected Label LabelColorDimmer;
        protected HtmlGenericControl DivColor;
        protected UpdatePanel UpdatePanelColor;
        protected usercontrols_slider_ascx SliderColorHue;
        protected HtmlGenericControl DivColorHue;
        protected UpdatePanel UpdatePanelHue;
        protected usercontrols_slider_ascx SliderColorSaturation;
        protected HtmlGenericControl DivColorSaturation;
        protected UpdatePanel UpdatePanelSaturation;

        protected void Page_Load(object sender, EventArgs e)
        {
            // The store path is HouseBasePath, then "id_", then the URL-decoded entry name.
            this.hba = new HouseBaseAccess(Visi2Helper.HouseBasePath + "id_" + Visi2Helper.UrlDecode(this._entryName));
            string text = this.hba.ReadText("bezeichnung", string.Empty);
            // A missing or whitespace-only "bezeichnung" falls back to the entry's own name for
            // the title.
            if (string.IsNullOrEmpty(text) || (text.Trim() == string.Empty))
            {
                text = this.hba.EntryName;
            }
            this.pda_map_element_title.InnerText = text;
            if (!this.IsPostBack)
            {
                // Colour controls stay visible only when the trimmed, lower-cased
                // "pdakeine_steuerung" equals "neinfarbe". Any other value, including an absent
                // one, hides all three colour blocks.
                if (this.hba.ReadText("pdakeine_steuerung", string.Empty).Trim().ToLower() != "neinfarbe")
                {
                    this.DivColor.Attributes["style"] = "display: none";
                    this.DivColorHue.Attributes["style"] = "display: none";
                    this.DivColorSaturation.Attributes["style"] = "display: none";
                }
                else
                {
                    double num = 0;
                    double num2 = 0;
                    double num3 = 0;
                    // Slider start positions come from the stored RGB. Hue is truncated to int,
                    // and saturation (0 to 1) is scaled to 0 to 255, so 0.5 gives 127.
                    DrawingHelper.ColorToHSV(this.SelectedColor, ref num, ref num2, ref num3);
                    this.SliderColorHue.ActualVal = (int) num;
                    this.SliderColorSaturation.ActualVal = (int) (num2 * 255.0);
                }
                // This runs only on the first load, so postbacks keep the sliders where the user
                // left them.
                UpdateColor(false);
            }
            this.UpdateForm();
            // This runs on every request, tinting the saturation track with the current hue at
            // full saturation and value.
            this.SliderColorSaturation.ProgressColor = DrawingHelper.ConvertColorToRGBHexString(DrawingHelper.ColorFromHSV(this.SliderColorHue.ActualVal, 1.0, 1.0));
        }

        protected void ButtonAusClicked(object sender, EventArgs e)
        {
            Visi2Helper.ScriptRunner.DimmerOff(this.hba.EntryName, 250);
            this.UpdateForm();
        }

        protected void ButtonEinClicked(object sender, EventArgs e)
        {
            // Switching on restores the last stored level "letzter_wert", or 255 when none is
            // stored.
            int newValue = this.hba.ReadIntegerText("letzter_wert", 0xff);
            Visi2Helper.ScriptRunner.SetDimmerValue(this.hba.EntryName, newValue, 250);
            this.UpdateForm();
        }

        protected void SliderClicked(object sender, EventArgs e)
        {
            Visi2Helper.ScriptRunner.SetDimmerValue(this.hba.EntryName, this.Slider.ActualVal, 250);
            this.UpdateForm();
        }

        private void UpdateForm()
        {
            // "wert" is read as a float and truncated for the slider, so 37.8 shows as 37. The
            // buttons compare the raw text, so only the exact text "0" counts as off.
            this.Slider.ActualVal = (int) this.hba.ReadFloatText("wert", 0f);
            this.ButtonEin.Pressed = this.hba.ReadText("wert", "0") != "0";
            this.ButtonAus.Pressed = this.hba.ReadText("wert", "0") == "0";
        }

        /// <summary>
        /// Each missing channel defaults to 255, so an entry with no colour stored reads as white.
        /// </summary>
        private Color SelectedColor
        {
            get
            {
                int red = this.hba.ReadIntegerText("r", 0xff);
                int green = this.hba.ReadIntegerText("g", 0xff);
                int blue = this.hba.ReadIntegerText("b", 0xff);
                return Color.FromArgb(red, green, blue);
            }
        }

        /// <summary>
        /// The delayed flag chooses between UpdateImageUrlDelayed and UpdateImageUrl for the
        /// saturation track. The hue handler passes true and the saturation handler passes false.
        /// </summary>
        private void UpdateColor(bool delayed = false)
        {
            Color selectedColor = this.SelectedColor;
            this.LabelColorDimmer.Text = "R: " + selectedColor.R + "; G: " + selectedColor.G + "; B: " + selectedColor.B;
            this.LabelColorDimmer.BackColor = selectedColor;
            this.SliderColorSaturation.ProgressColor = DrawingHelper.ConvertColorToRGBHexString(DrawingHelper.ColorFromHSV(this.SliderColorHue.ActualVal, 1.0, 1.0));
            if (delayed)
            {
                this.SliderColorSaturation.UpdateImageUrlDelayed();
            }
            else
            {
                this.SliderColorSaturation.UpdateImageUrl();
            }
            this.ButtonAus.Pressed = this.hba.ReadText("wert", "0") == "0";
            this.ButtonAus.UpdateImageUrl();
            this.ButtonEin.Pressed = this.hba.ReadText("wert", "0") != "0";
            this.ButtonEin.UpdateImageUrl();
        }

        public string EntryName
        {
            get
            {
                return this._entryName;
            }
            set
            {
                this._entryName = value;
            }
        }

        /// <summary>
        /// The colour is sent first, then the label, track and buttons are redrawn from the store.
        /// </summary>
        protected void SliderColorHueClicked(object sender, EventArgs e)
        {
            this.SetDimmerRGBValue();
            this.UpdateColor(true);
        }

        protected void SliderColorSaturationClicked(object sender, EventArgs e)
        {
            this.SetDimmerRGBValue();
            this.UpdateColor(false);
        }

        private void SetDimmerRGBValue()
        {
            // Value is fixed at 1.0, so only hue and saturation change the colour. The saturation
            // slider's 0 to 255 range maps back to 0 to 1, so 128 becomes about 0.502.
            Color color = DrawingHelper.ColorFromHSV(this.SliderColorHue.ActualVal, ((double) this.SliderColorSaturation.ActualVal) / 255.0, 1.0);
            Visi2Helper.ScriptRunner.DimmerRGBFarbe(this.hba.EntryName, color.R, color.G, color.B, 250);
        }
    }
}
