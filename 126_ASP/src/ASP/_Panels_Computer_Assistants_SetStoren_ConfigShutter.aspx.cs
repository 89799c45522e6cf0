/*
 * Loads and saves the settings of one shutter or blind entry, stored as text values reached
 * through a HouseBaseAccess. Page_Init URL-decodes the HouseLocation query value and places it
 * under a fixed base folder. It rejects any location that resolves outside that folder, then hands
 * one HouseBaseAccess to the five tab controls that take one. On the first request it fills the
 * checkboxes and timing fields from stored values and hides timing subrows whose entries do not
 * exist. SaveClicked, wired to the master page's event in Page_Init, saves the tabs and then
 * writes the page's own values back.
 */
namespace ASP {
    using System;
    using System.IO;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.Profile;
    using InterfacesAndClasses;
    
    
    /// <summary>
    /// Panels_Computer_Assistants_SetStoren_ConfigShutter
    /// </summary>
    public class Panels_Computer_Assistants_SetStoren_ConfigShutter : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
        
        protected global::ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
        
        /// <summary>
        /// Each value control sits inside the subrow control declared after it, and that subrow's
        /// Visible flag decides both whether the value is shown and whether SaveClicked writes it.
        /// </summary>
        protected global::ASP.usercontrols_config_boolcontrol_ascx BoolHeightEnabled;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowHeighEnabled;
        
        protected global::ASP.usercontrols_config_boolcontrol_ascx BoolClosePopUpOnUpStopDown;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowClosePopUpOnUpStopDown;
        
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowHeight;
        
        protected global::ASP.usercontrols_config_boolcontrol_ascx BoolLamPosEnabled;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowLamPosEnabled;
        
        protected global::ASP.usercontrols_config_boolcontrol_ascx BoolLamPos180;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowLamPos180;
        
        protected global::ASP.usercontrols_config_boolcontrol_ascx BoolLamPosManual;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowLamPosManual;
        
        protected global::ASP.usercontrols_config_boolcontrol_ascx BoolLamPosDownTilt;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowLamPosDownTilt;
        
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLamPos;
        
        protected global::ASP.usercontrols_config_floatcontrol_ascx FloatTimeToHeightUp;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowTimeToHeightUp;
        
        protected global::ASP.usercontrols_config_floatcontrol_ascx FloatTimeToHeightDn;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowTimeToHeightDn;
        
        protected global::ASP.usercontrols_config_floatcontrol_ascx FloatTimeToLamPosUp;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowTimeToLamPosUp;
        
        protected global::ASP.usercontrols_config_floatcontrol_ascx FloatTimeToLamPosDn;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowTimeToLamPosDn;
        
        protected global::ASP.usercontrols_config_integercontrol_ascx IntChangeDirTimeInMs;
        
        protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowChangeDirTimeInMs;
        
        /// <summary>
        /// Parent row of the timing subrows; when it is hidden, SaveClicked writes none of the
        /// timing values.
        /// </summary>
        protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowTime;
        
        protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabShutter;
        
        protected global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
        
        protected global::ASP.usercontrols_config_configtabprgcontrol_ascx ConfigTabPrg;
        
        protected global::ASP.usercontrols_config_configtabinterfacecontrol_ascx ConfigTabInterface;
        
        protected global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;
        
        /// <summary>
        /// Stays null when the query string has no HouseLocation or an empty one; Path.Combine in
        /// Page_Init then throws ArgumentNullException.
        /// </summary>
        private System.String _HouseLocation;
        
        /// <summary>
        /// Created anew on every request in Page_Init and shared with the tab controls, so the tabs
        /// and SaveClicked read and write the same entry.
        /// </summary>
        private HouseBaseAccess _Hba;
        
        /// <summary>
        /// Profile property.
        /// </summary>
        protected System.Web.Profile.DefaultProfile Profile {
            get {
                return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
            }
        }
        
        /// <summary>
        /// ApplicationInstance property.
        /// </summary>
        protected new global::ASP.global_asax ApplicationInstance {
            get {
                return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
            }
        }
        
        /// <summary>
        /// Master property.
        /// </summary>
        public new global::ASP.masterpages_config_master Master {
            get {
                return ((global::ASP.masterpages_config_master)(base.Master));
            }
        }
        
        /// <summary>
        /// Page.Init event handler.
        /// </summary>
        protected void Page_Init(System.Object sender, System.EventArgs e) {
            // Hooked on every request, postbacks included, because event subscriptions do not
            // carry over between requests, and a Save click arrives on a postback.
            this.Master.SaveClicked += new System.EventHandler(this.SaveClicked );
            if (!String.IsNullOrEmpty(this.Request.QueryString[@"HouseLocation"])) {
                this._HouseLocation = Visi2Helper.UrlDecode(this.Request.QueryString[@"HouseLocation"]);
            }
            // On Windows the backslashes in the last segment make it two nested folders below the
            // Computer folder.
            string basePath = Path.Combine(Visi2Helper.HouseBasePath, @"Computer", @"Assistants\SetStoren\ConfigShutter");
            string housePath = Path.Combine(basePath, this._HouseLocation);
            // Example: a HouseLocation of "..\Other" resolves next to the base folder rather than
            // inside it, so the request ends with status 400 and no HouseBaseAccess is created.
            if (!IsInsideFolder(basePath, housePath)) {
                throw new HttpException(400, "Invalid house location.");
            }
            // The five tabs given this instance all read and write through it; ConfigTabShutter
            // receives none.
            this._Hba = new HouseBaseAccess(housePath);
            this.ConfigTabCommon.Hba = this._Hba;
            this.ConfigTabVisu.Hba = this._Hba;
            this.ConfigTabPrg.Hba = this._Hba;
            this.ConfigTabInterface.Hba = this._Hba;
            this.ConfigTabFunctionDesc.Hba = this._Hba;
            // Stored values are loaded only on the first request; on a postback the controls keep
            // what the user posted, and SaveClicked writes those values.
            if (this.IsPostBack) {
                return;
            }
            // The title uses the entry's description, or its entry name through HouseBaseHelper.
            this.ConfigTabShutter.Title = (@"Verwaltung f³r ""Rolladen / Jalousie"": " + HouseBaseHelper.GetDescriptionOrEntryName(this._Hba));
            // The stored key holds the negated setting, so the value read is inverted: a missing
            // entry defaults to "False" and shows height as enabled, while a stored "True" shows
            // it as disabled.
            this.BoolHeightEnabled.BoolValue = !this._Hba.ReadBooleanText(@"DataNoBlindHeight\Data\ReadWrite", @"False");
            this.BoolClosePopUpOnUpStopDown.BoolValue = this._Hba.ReadBooleanText(@"ClosePopUpOnUpStopDown\Data\ReadWrite", @"False");
            // Inverted in the same way as the height flag; the other flags are shown as stored.
            this.BoolLamPosEnabled.BoolValue = !this._Hba.ReadBooleanText(@"DataNoLamellaPosition\Data\ReadWrite", @"False");
            this.BoolLamPos180.BoolValue = this._Hba.ReadBooleanText(@"DataLamellaPosition180Degrees\Data\ReadWrite", @"False");
            this.BoolLamPosManual.BoolValue = this._Hba.ReadBooleanText(@"DataLamellaPositionManual\Data\ReadWrite", @"False");
            this.BoolLamPosDownTilt.BoolValue = this._Hba.ReadBooleanText(@"DataLamellaPositionDownTilt\Data\ReadWrite", @"False");
            // The whole timing row is hidden only when all five recalibration and deviation
            // entries are missing; if any one exists, each timing subrow is then checked against
            // its own entry.
            if ((((!this._Hba.ExistsText(@"DataMovingTimeRecalibrationTimer\Data\ReadWrite") 
                        && !this._Hba.ExistsText(@"DataMovingTimeDeviationHeightUp\Data\ReadWrite")) 
                        && !this._Hba.ExistsText(@"DataMovingTimeDeviationHeightDn\Data\ReadWrite")) 
                        && !this._Hba.ExistsText(@"DataMovingTimeDeviationLamPosUp\Data\ReadWrite")) 
                        && !this._Hba.ExistsText(@"DataMovingTimeDeviationLamPosDn\Data\ReadWrite")) {
                this.ConfigRowTime.Visible = false;
            }
            else {
                if (!this._Hba.ExistsText(@"DataMovingTimeToHeightUp\Data\ReadWrite")) {
                    this.ConfigSubRowTimeToHeightUp.Visible = false;
                }
                else {
                    // Shown only when its entry exists; 0 is the fallback if it cannot be read.
                    this.FloatTimeToHeightUp.FloatValue = this._Hba.ReadFloatText(@"DataMovingTimeToHeightUp\Data\ReadWrite", 0);
                }
                if (!this._Hba.ExistsText(@"DataMovingTimeToHeightDn\Data\ReadWrite")) {
                    this.ConfigSubRowTimeToHeightDn.Visible = false;
                }
                else {
                    this.FloatTimeToHeightDn.FloatValue = this._Hba.ReadFloatText(@"DataMovingTimeToHeightDn\Data\ReadWrite", 0);
                }
                if (!this._Hba.ExistsText(@"DataMovingTimeToLamPosUp\Data\ReadWrite")) {
                    this.ConfigSubRowTimeToLamPosUp.Visible = false;
                }
                else {
                    this.FloatTimeToLamPosUp.FloatValue = this._Hba.ReadFloatText(@"DataMovingTimeToLamPosUp\Data\ReadWrite", 0);
                }
                if (!this._Hba.ExistsText(@"DataMovingTimeToLamPosDn\Data\ReadWrite")) {
                    this.ConfigSubRowTimeToLamPosDn.Visible = false;
                }
                else {
                    this.FloatTimeToLamPosDn.FloatValue = this._Hba.ReadFloatText(@"DataMovingTimeToLamPosDn\Data\ReadWrite", 0);
                }
                if (!this._Hba.ExistsText(@"DataMovingTimeMsStopped\Data\ReadWrite")) {
                    this.ConfigSubRowChangeDirTimeInMs.Visible = false;
                }
                else {
                    // Milliseconds as an integer, falling back to 1000.
                    this.IntChangeDirTimeInMs.IntValue = this._Hba.ReadIntegerText(@"DataMovingTimeMsStopped\Data\ReadWrite", 1000);
                }
                // Flags the last visible subrow, checked from bottom to top. Example: if the
                // change-direction and lamella-down entries are missing, the lamella-up subrow
                // gets IsLastSubRow. If no subrow is visible, none is flagged.
                if (this.ConfigSubRowChangeDirTimeInMs.Visible) {
                    this.ConfigSubRowChangeDirTimeInMs.IsLastSubRow = true;
                }
                else {
                    if (this.ConfigSubRowTimeToLamPosDn.Visible) {
                        this.ConfigSubRowTimeToLamPosDn.IsLastSubRow = true;
                    }
                    else {
                        if (this.ConfigSubRowTimeToLamPosUp.Visible) {
                            this.ConfigSubRowTimeToLamPosUp.IsLastSubRow = true;
                        }
                        else {
                            if (this.ConfigSubRowTimeToHeightDn.Visible) {
                                this.ConfigSubRowTimeToHeightDn.IsLastSubRow = true;
                            }
                            else {
                                if (this.ConfigSubRowTimeToHeightUp.Visible) {
                                    this.ConfigSubRowTimeToHeightUp.IsLastSubRow = true;
                                }
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Both paths are made absolute with Path.GetFullPath, which resolves "..". Trailing
        /// separators are trimmed and exactly one is appended before the prefix test, so "C:\a\b"
        /// does not count as inside "C:\a\bc" but does count as inside "C:\a\b" itself. The
        /// comparison is ordinal and ignores case.
        /// </summary>
        private static bool IsInsideFolder(string basePath, string path) {
            char[] separators = new char[] { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
            string fullBase = Path.GetFullPath(basePath).TrimEnd(separators) + Path.DirectorySeparatorChar;
            string fullPath = Path.GetFullPath(path).TrimEnd(separators) + Path.DirectorySeparatorChar;
            return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
        }
        
        /// <summary>
        /// Clicked event handler.
        /// </summary>
        private void SaveClicked(Object e, EventArgs o) {
            // The tabs save first and the page's own values follow; all of them go through the
            // shared _Hba.
            this.ConfigTabCommon.Save();
            this.ConfigTabVisu.Save();
            this.ConfigTabPrg.Save();
            this.ConfigTabInterface.Save();
            this.ConfigTabFunctionDesc.Save();
            // Negated back to the stored form read in Page_Init. Boolean.ToString yields "True" or
            // "False", the same text used as the read default.
            this._Hba.WriteText(@"DataNoBlindHeight\Data\ReadWrite", (!this.BoolHeightEnabled.BoolValue).ToString());
            this._Hba.WriteText(@"ClosePopUpOnUpStopDown\Data\ReadWrite", this.BoolClosePopUpOnUpStopDown.BoolValue.ToString());
            this._Hba.WriteText(@"DataNoLamellaPosition\Data\ReadWrite", (!this.BoolLamPosEnabled.BoolValue).ToString());
            this._Hba.WriteText(@"DataLamellaPosition180Degrees\Data\ReadWrite", this.BoolLamPos180.BoolValue.ToString());
            this._Hba.WriteText(@"DataLamellaPositionManual\Data\ReadWrite", this.BoolLamPosManual.BoolValue.ToString());
            this._Hba.WriteText(@"DataLamellaPositionDownTilt\Data\ReadWrite", this.BoolLamPosDownTilt.BoolValue.ToString());
            // Timing values are written only for rows and subrows still visible, so an entry that
            // did not exist when the page loaded is not created by saving.
            if (this.ConfigRowTime.Visible) {
                if (this.ConfigSubRowTimeToHeightUp.Visible) {
                    // Concatenating the float with "" formats it through float.ToString with the
                    // current culture.
                    this._Hba.WriteText(@"DataMovingTimeToHeightUp\Data\ReadWrite", this.FloatTimeToHeightUp.FloatValue + "");
                }
				if (this.ConfigSubRowTimeToHeightDn.Visible)
				{
					this._Hba.WriteText(@"DataMovingTimeToHeightDn\Data\ReadWrite", this.FloatTimeToHeightDn.FloatValue + "");
				}
				if (this.ConfigSubRowTimeToLamPosUp.Visible)
				{
					this._Hba.WriteText(@"DataMovingTimeToLamPosUp\Data\ReadWrite", this.FloatTimeToLamPosUp.FloatValue + "");
				}
				if (this.ConfigSubRowTimeToLamPosDn.Visible)
				{
					this._Hba.WriteText(@"DataMovingTimeToLamPosDn\Data\ReadWrite", this.FloatTimeToLamPosDn.FloatValue + "");
				}
				if (this.ConfigSubRowChangeDirTimeInMs.Visible)
				{
					// Written as a plain integer in milliseconds, the form ReadIntegerText reads
					// in Page_Init.
					this._Hba.WriteText(@"DataMovingTimeMsStopped\Data\ReadWrite", this.IntChangeDirTimeInMs.IntValue + "");
				}
            }
        }
    }
}
