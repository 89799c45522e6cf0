namespace altaVio.Graphics {
    using System;
    using System.Globalization;

    /// <summary>Representiert eine RGBW / RGBWV Farbe</summary>
    public class Color {
        private byte _red;
        private byte _green;
        private byte _blue;
        private byte _alpha;

        /// <summary>
        /// The altaVioLogik fields hold the controller form: a colour scaled to full strength plus
        /// a separate brightness byte, all 0 to 255.
        /// </summary>
        private bool _hasaltaVioLogik;
        private byte _redaltaVioLogik;
        private byte _greenaltaVioLogik;
        private byte _bluealtaVioLogik;
        private byte _valuealtaVioLogik;

        private double _hue;
        private double _saturation;
        private double _value;

        public Color() {
        }

        public Color(System.Drawing.Color color)
            : this(color.R, color.G, color.B, color.A) {
        }

        public Color(byte red, byte green, byte blue, byte alpha = 255) {
            this.SetFromArgb(red, green, blue, alpha);
        }

        /// <summary>Setzt die HSV Farbwerte</summary>
        /// <param name="hue">0-360</param>
        /// <param name="saturation">0-1</param>
        /// <param name="value">0-1</param>
        public Color(double hue, double saturation, double value, bool hasAltaVioLogik = false) {
            this._hasaltaVioLogik = hasAltaVioLogik;

            // With the controller flag on, a brightness near zero would lose the hue, because
            // every RGB channel becomes 0. The colour is therefore built at full brightness so hue
            // and saturation survive in the controller channels; the controller brightness is then
            // set to 0, and RGB and the HSV brightness follow it to black.
            if (hasAltaVioLogik && Math.Abs(value) < 0.01) {
                this.SetFromHsv(hue, saturation, 1);
                this._valuealtaVioLogik = 0;
                this.CalculateRgbvToRgb();
                this._value = value;
            }
            else {
                this.SetFromHsv(hue, saturation, value);
            }
        }

        /// <summary>
        /// The ints are cast to byte without a range check, so values outside 0 to 255 wrap, for
        /// example 256 becomes 0.
        /// </summary>
        public Color(int red, int green, int blue, int value) {
            this.SetFromRgbv((byte)red, (byte)green, (byte)blue, (byte)value);
        }

        public Color(string color) {
            this._alpha = 255;
            this.SetFromRgbHexString(color);
        }


        public byte Red {
            get { return this._red; }

            set {
                this._red = value;
                this.CalculateArgbToHsv();
                // Each setter recomputes HSV from RGB first and then the controller values, so all
                // three views stay in step after any single change.
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        public byte Green {
            get { return this._green; }

            set {
                this._green = value;
                this.CalculateArgbToHsv();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        public byte Blue {
            get { return this._blue; }

            set {
                this._blue = value;
                this.CalculateArgbToHsv();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        public byte Alpha {
            get { return this._alpha; }

            set {
                this._alpha = value;
                this.CalculateArgbToHsv();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        /// <summary>
        /// Splits the colour into RGB plus a white channel. The coloured share is S*V at full
        /// saturation and the white share is (1-S)*V; for example S 0.25 and V 0.8 gives an RGB
        /// brightness of 0.2 and white = round(255 * 0.6) = 153.
        /// </summary>
        public byte[] GetRGBW() {
            double h = this.Hue;
            double s = 1d;
            double v = this.Saturation0to1 * this.Value0to1;
            System.Drawing.Color RGB = ColorCalculations.ColorFromHSV(h, s, v);
            double w = (1 - this.Saturation0to1) * this.Value0to1;
            return new byte[] { RGB.R, RGB.G, RGB.B, (byte)Math.Round(255 * w) };
        }

        // ==================================================================
        // altaVioLogik zugehörige Eigenschaften
        // ==================================================================

        /// <summary>Sagt aus ob der Color altaVioLogik RGBV Werte enthält</summary>
        public bool HasaltaVioLogik {
            get { return this._hasaltaVioLogik; }

            set {
                this._hasaltaVioLogik = value;
                // Turning the flag off leaves the controller fields as they are. Turning it on
                // derives them from the current RGB.
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        public byte RedaltaVioLogik {
            get { return this._redaltaVioLogik; }

            set {
                this._redaltaVioLogik = value;
                // RGB is derived from the controller values first, because HSV is computed from
                // RGB in the next step.
                this.CalculateRgbvToRgb();
                this.CalculateArgbToHsv();
            }
        }

        public byte GreenaltaVioLogik {
            get { return this._greenaltaVioLogik; }

            set {
                this._greenaltaVioLogik = value;
                this.CalculateRgbvToRgb();
                this.CalculateArgbToHsv();
            }
        }

        public byte BluealtaVioLogik {
            get { return this._bluealtaVioLogik; }

            set {
                this._bluealtaVioLogik = value;
                this.CalculateRgbvToRgb();
                this.CalculateArgbToHsv();
            }
        }

        public byte ValuealtaVioLogik {
            get { return this._valuealtaVioLogik; }

            set {
                this._valuealtaVioLogik = value;
                this.CalculateRgbvToRgb();
                this.CalculateArgbToHsv();
            }
        }

        // ==================================================================
        // HSV Eigenschaften
        // ==================================================================
        /// <summary>Ermöglicht die Hue Eigenschaft zu setzen
        /// (Wertebereich 0-360)</summary>
        public double Hue {
            get { return this._hue; }

            set {
                // Only the upper bound is checked; negative values are not rejected here.
                if (value > 360) {
                    throw new Exception("Color: Der Hue Wert darf nicht grösser wie 360 sein");
                }
                this._hue = value;
                this.CalculateHsvToArgb();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        /// <summary>Ermöglicht die Saturation Eigenschaft im 0-1 Bereich zu setzen</summary>
        public double Saturation0to1 {
            get { return this._saturation; }

            set {
                if (value > 1) {
                    throw new Exception("Color: Der Saturation0to1 Wert darf nicht grösser wie 1.0 sein");
                }
                this._saturation = value;
                this.CalculateHsvToArgb();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        /// <summary>Ermöglicht die Saturation Eigenschaft im 0-100 Bereich zu setzen</summary>
        public double Saturation0to100 {
            get { return this._saturation * 100; }

            set {
                if (value > 100) {
                    throw new Exception("Color: Der Saturation0to100 Wert darf nicht grösser wie 100 sein");
                }
                // Stored internally in the 0 to 1 range, so 50 becomes 0.5.
                this._saturation = value / 100;
                this.CalculateHsvToArgb();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        /// <summary>Ermöglicht die Value/Brightness Eigenschaft im 0-1 Bereich zu setzen</summary>
        public double Value0to1 {
            get { return this._value; }

            set {
                if (value > 1) {
                    throw new Exception("Color: Der Value0to1 Wert darf nicht grösser wie 1.0 sein");
                }
                this._value = value;
                this.CalculateHsvToArgb();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        /// <summary>Ermöglicht die Brightness Eigenschaft im 0-100 Bereich zu setzen</summary>
        public double Value0to100 {
            get { return this._value * 100; }

            set {
                if (value > 100) {
                    throw new Exception("Color: Der Value0to100 Wert darf nicht grösser wie 100 sein");
                }
                this._value = value / 100;
                this.CalculateHsvToArgb();
                if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
            }
        }

        public override bool Equals(object obj) {
            // If parameter is null return false.
            if (obj == null) {
                return false;
            }

            // If parameter cannot be cast to Color return false.
            Color p = obj as Color;
            if ((object)p == null) {
                return false;
            }

            // Return true if the fields match:
            return (this.Red == p.Red) && (this.Green == p.Green) && (this.Blue == p.Blue);
        }

        // !!! Wenn Equals überschrieben wird muss auch GetHashCode überschrieben werden !!!
        public override int GetHashCode() {
            unchecked {
                // The hash mixes the same fields that Equals compares, with the factor 397, and the
                // unchecked block lets the multiplications overflow without an exception.
                return (this._red.GetHashCode() * 397 ^ this._green.GetHashCode()) * 397
                    ^ this._blue.GetHashCode();
            }
        }

        // Return true if the fields match:
        public bool Equals(Color p) {
            // If parameter is null return false.
            if ((object)p == null) {
                return false;
            }

            // Return true if the fields match:
            return (this.Red == p.Red) && (this.Green == p.Green) && (this.Blue == p.Blue);
        }

        public static bool operator ==(Color a, Color b) {
            // If both are null, or both are same instance, return true.
            if (ReferenceEquals(a, b)) {
                return true;
            }

            // If one is null, but not both, return false.
            if (((object)a == null) || ((object)b == null)) {
                return false;
            }

            // Return true if the fields match:
            return (a.Red == b.Red) && (a.Green == b.Green) && (a.Blue == b.Blue);
        }

        public static bool operator !=(Color a, Color b) {
            return !(a == b);
        }

        public System.Drawing.Color SystemColor {
            get {
                return System.Drawing.Color.FromArgb(this.Alpha, this.Red, this.Green, this.Blue);
            }

            set {
                this.SetFromArgb(value.R, value.G, value.B, value.A);
            }
        }

        /// <summary>Setzt die HSV Farbwerte</summary>
        /// <param name="hue">0-360</param>
        /// <param name="saturation">0-1</param>
        /// <param name="value">0-1</param>
        public void SetFromHsv(double hue, double saturation, double value) {
            this._hue = hue;
            this._saturation = saturation;
            this._value = value;
            this.CalculateHsvToArgb();
            if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
        }

        /// <summary>Setzt die ARGB Farbwerte</summary>
        /// <param name="red">0-255</param>
        /// <param name="green">0-255</param>
        /// <param name="blue">0-255</param>
        /// <param name="alpha">0-255</param>
        public void SetFromArgb(byte red, byte green, byte blue, byte alpha = 255) {
            this._red = red;
            this._green = green;
            this._blue = blue;
            this._alpha = alpha;
            this.CalculateArgbToHsv();
            if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
        }

        /// <summary>Setzt die RGBV Farbwerte für altaVioLogik</summary>
        /// <param name="red">0-255</param>
        /// <param name="green">0-255</param>
        /// <param name="blue">0-255</param>
        /// <param name="value">0-255</param>
        public void SetFromRgbv(byte red, byte green, byte blue, byte value) {
            // Setting controller values always turns the flag on.
            this._hasaltaVioLogik = true;
            this._redaltaVioLogik = red;
            this._greenaltaVioLogik = green;
            this._bluealtaVioLogik = blue;
            this._valuealtaVioLogik = value;
            this.CalculateRgbvToRgb();
            this.CalculateArgbToHsv();
        }

        /// <summary>Initialisiert die RGB Farbwerte</summary>
        /// <param name="color">"RRGGBB"</param>
        public void SetFromRgbHexString(string color) {
            // Six characters are read as RRGGBB and leave alpha unchanged. Eight characters are
            // read as AARRGGBB. Any other length gives opaque black. A pair that is not valid hex
            // becomes 0, or 255 for alpha. A null string throws on Length.
            if (color.Length == 6) {
                string rs = color.Substring(0, 2);
                string gs = color.Substring(2, 2);
                string bs = color.Substring(4, 2);
                if (!byte.TryParse(rs, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out this._red)) {
                    this._red = 0;
                }

                if (!byte.TryParse(gs, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out this._green)) {
                    this._green = 0;
                }

                if (!byte.TryParse(bs, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out this._blue)) {
                    this._blue = 0;
                }
            }
            else if (color.Length == 8) {
                string acs = color.Substring(0, 2);
                string rs = color.Substring(2, 2);
                string gs = color.Substring(4, 2);
                string bs = color.Substring(6, 2);

                if (!byte.TryParse(acs, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out this._alpha)) {
                    this._alpha = 255;
                }

                if (!byte.TryParse(rs, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out this._red)) {
                    this._red = 0;
                }

                if (!byte.TryParse(gs, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out this._green)) {
                    this._green = 0;
                }

                if (!byte.TryParse(bs, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out this._blue)) {
                    this._blue = 0;
                }
            }
            else {
                this._alpha = 255;
                this._red = 0;
                this._green = 0;
                this._blue = 0;
            }

            this.CalculateArgbToHsv();
            if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
        }

        public void SetBlack() {
            this._red = 0;
            this._green = 0;
            this._blue = 0;
            // Unlike SetWhite, this also sets alpha to 0, so the result is transparent black.
            this._alpha = 0;
            this.CalculateArgbToHsv();
            if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
        }

        public void SetWhite() {
            this._red = 255;
            this._green = 255;
            this._blue = 255;
            this._alpha = 255;
            this.CalculateArgbToHsv();
            if (this._hasaltaVioLogik) { this.CalculateRgbToRgbv(); }
        }

        /// <summary>RRGGBB</summary>
        public string ToStringRgbHex() {
            // Alpha is left out, so the result can be read back through the six-character form of
            // SetFromRgbHexString.
            return this._red.ToString("X2") + this._green.ToString("X2") + this._blue.ToString("X2");
        }

        /// <summary>Berechnet die HSV Farbwerte
        /// anhand der aktuellen RGB Werten</summary>
        private void CalculateArgbToHsv() {
            double s;
            double h;
            double v;
            ColorCalculations.ColorToHSV(System.Drawing.Color.FromArgb(this.Alpha, this.Red, this.Green, this.Blue), out h, out s, out v);
            this._saturation = s;
            this._hue = h;
            this._value = v;
        }

        /// <summary>Berechnet die RGB Farbwerte
        /// anhand der aktuellen HSV Werten</summary>
        private void CalculateHsvToArgb() {
            System.Drawing.Color rgb = ColorCalculations.ColorFromHSV(this._hue, this._saturation, this._value);
            // Alpha is taken from the HSV conversion result, so it does not survive an HSV change.
            this._alpha = rgb.A;
            this._red = rgb.R;
            this._green = rgb.G;
            this._blue = rgb.B;
        }

        /// <summary>Berechnet die RGB Farbwerte
        /// anhand der aktuellen RGBV Werten</summary>
        private void CalculateRgbvToRgb() {
            // The controller colour is scaled by brightness/255 and truncated toward zero; for
            // example red 200 at brightness 128 gives 200 * 0.502 = 100.
            this._red = (byte)(this._redaltaVioLogik * (this._valuealtaVioLogik / 255f));
            this._green = (byte)(this._greenaltaVioLogik * (this._valuealtaVioLogik / 255f));
            this._blue = (byte)(this._bluealtaVioLogik * (this._valuealtaVioLogik / 255f));
        }

        /// <summary>Berechnet die altaVioLogik Werte
        /// anhand der aktuellen RGB Werten</summary>
        private void CalculateRgbToRgbv() {
            // Brightness is only ever raised to the largest RGB channel and never lowered here, so
            // each scaled channel stays at or below 255. An earlier, higher brightness is kept.
            if (this._valuealtaVioLogik < this._red) { this._valuealtaVioLogik = this._red; }
            if (this._valuealtaVioLogik < this._green) { this._valuealtaVioLogik = this._green; }
            if (this._valuealtaVioLogik < this._blue) { this._valuealtaVioLogik = this._blue; }

            // With brightness 0 the division is skipped and the old controller colour is left
            // unchanged.
            if (this._valuealtaVioLogik > 0) {
                // For example red 100 at brightness 128 gives 100 / 128 * 255 = 199 after
                // truncation, so a round trip through both conversions can lose one step.
                this._redaltaVioLogik = (byte)(this._red / (float)this._valuealtaVioLogik * 255);
                this._greenaltaVioLogik = (byte)(this._green / (float)this._valuealtaVioLogik * 255);
                this._bluealtaVioLogik = (byte)(this._blue / (float)this._valuealtaVioLogik * 255);
            }
        }

        public int FindNearestColor(Color[] map) {
            return ColorCalculations.FindNearestColor(map, this);
        }
    }
}
