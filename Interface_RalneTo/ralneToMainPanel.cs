/*
 * Builds the RalneTo interface panel and hangs one control under it for each matching house base
 * folder. Start must run once: it creates and starts the shared ralneTo_Interface first, then
 * scans the SwitchMaster and SensorMaster subfolders and passes that interface to every control it
 * creates. A folder gets a control only if it is not marked Clean, its TypeOfAddInWeb equals the
 * interface name and its TemplateType is one of the four handled types. Any exception is reported
 * through the shared error pointer and ends the whole scan.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using InterfacesAndClasses;
using HouseBaseData;


namespace Interface_RalneTo
{
	/// <summary>
	/// Zusammenfassung für MainPanel.
	/// </summary>
	public class ralneToMainPanel : System.Windows.Forms.UserControl
	{
		#region ErrorPointer
		/// <summary>
		/// Static, so every instance of this panel reports errors through the same pointer.
		/// </summary>
		static ErrorPointer _error = new ErrorPointer("ralneToInterface", "ralneToMainPanel");
		#endregion


		/// <summary>
		/// Stays null until Start runs, and is shared with every child control Start creates.
		/// </summary>
		private ralneTo_Interface _ralneto_interface;
		/// <summary>
		/// Erforderliche Designervariable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public ralneToMainPanel()
		{
			//
			// Erforderlich für die Windows Form-Designerunterstützung
			//
			InitializeComponent();
		}

		/// <summary>
		/// houseBasePath must hold SwitchMaster and SensorMaster subfolders, because
		/// Directory.GetDirectories throws on a missing folder. If SwitchMaster is missing, the
		/// sensors are never scanned either.
		/// </summary>
		public void Start(string houseBasePath, string interfacename)
		{
			try
			{
				_ralneto_interface = new ralneTo_Interface();
				_ralneto_interface.Dock = System.Windows.Forms.DockStyle.Top;
				this.Controls.Add(_ralneto_interface);
				// The interface is started before any child registers with it, so it is ready when
				// the children call into it.
				this._ralneto_interface.Start(houseBasePath, interfacename);

				// switches
				foreach (string _path in Directory.GetDirectories(houseBasePath + @"\SwitchMaster"))
				{
					// Each subfolder is read through its own HouseBaseAccess.
					HouseBaseAccess _hba = new HouseBaseAccess(_path);
					// Folders marked Clean are skipped. The add-in name is compared trimmed and
					// case-insensitively, so " ralneto " matches "RALNETO".
					if (!_hba.ReadBooleanText(@"Clean", string.Empty))
						if (_hba.ReadText(@"TypeOfAddInWeb", "").ToUpper().Trim() == interfacename.ToUpper().Trim())
							if (_hba.ReadText(@"TemplateType", string.Empty).ToUpper().Trim() == @"BRADETIX4D")
							{
								bradeTix_4D _uses = new bradeTix_4D();
								_uses.Dock = System.Windows.Forms.DockStyle.Top;
								this.Controls.Add(_uses);
								// A new control sits at the back of the z-order, and BringToFront
								// moves it forward, which for controls docked to the top places it
								// beneath the ones already docked and keeps the interface panel
								// uppermost.
								_uses.BringToFront();
								_uses.Start(_path, ref this._ralneto_interface);
							}
				}

				// sensor master
				foreach (string _path in Directory.GetDirectories(houseBasePath + @"\SensorMaster"))
				{
					// This one reader serves all three checks below. A folder has a single
					// TemplateType, so it yields at most one sensor control.
					HouseBaseAccess _hba = new HouseBaseAccess(_path);
					if (!_hba.ReadBooleanText(@"Clean", string.Empty))
						if (_hba.ReadText(@"TypeOfAddInWeb", "").ToUpper().Trim() == interfacename.ToUpper().Trim())
							if (_hba.ReadText(@"TemplateType", string.Empty).ToUpper().Trim() == @"ULUXTEMPERATURESENSOR")
							{
								ralneTo_Meteo _tempUC = new ralneTo_Meteo();
								_tempUC.Dock = System.Windows.Forms.DockStyle.Top;
								this.Controls.Add(_tempUC);
								_tempUC.BringToFront();
								// The type string is passed on so that ralneTo_Meteo registers for
								// the matching reading only.
								_tempUC.Start(_path, _ralneto_interface, @"ULUXTEMPERATURESENSOR");
							}

					if (!_hba.ReadBooleanText(@"Clean", string.Empty))
						if (_hba.ReadText(@"TypeOfAddInWeb", "").ToUpper().Trim() == interfacename.ToUpper().Trim())
							if (_hba.ReadText(@"TemplateType", string.Empty).ToUpper().Trim() == @"ULUXHUMIDITYSENSOR")
							{
								ralneTo_Meteo _tempUC = new ralneTo_Meteo();
								_tempUC.Dock = System.Windows.Forms.DockStyle.Top;
								this.Controls.Add(_tempUC);
								_tempUC.BringToFront();
								_tempUC.Start(_path, _ralneto_interface, @"ULUXHUMIDITYSENSOR");
							}

					if (!_hba.ReadBooleanText(@"Clean", string.Empty))
						if (_hba.ReadText(@"TypeOfAddInWeb", "").ToUpper().Trim() == interfacename.ToUpper().Trim())
							if (_hba.ReadText(@"TemplateType", string.Empty).ToUpper().Trim() == @"ULUXCO2SENSOR")
							{
								ralneTo_Meteo _tempUC = new ralneTo_Meteo();
								_tempUC.Dock = System.Windows.Forms.DockStyle.Top;
								this.Controls.Add(_tempUC);
								_tempUC.BringToFront();
								_tempUC.Start(_path, _ralneto_interface, @"ULUXCO2SENSOR");
							}
				}
			}
			catch (Exception _ex)
			{
				// The error is reported and not rethrown, so controls added before the failure
				// stay on the panel.
				_error.RaiseError(@"Start", 0, _ex.ToString(), _ex.Source);
			}
		}

		/// <summary>
		/// The manager calls this before Start to tick the panel's log box. This panel keeps no
		/// log list, so there is nothing to tick.
		/// </summary>
		public void setLogChkBox()
		{
		}

		/// <summary>
		/// Die verwendeten Ressourcen bereinigen.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// Managed parts are disposed only on an explicit Dispose, not from the finalizer.
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}

		#region Vom Komponenten-Designer generierter Code
		/// <summary>
		/// Erforderliche Methode für die Designerunterstützung.
		/// Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
		/// </summary>
		private void InitializeComponent()
		{
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.AutoScroll = true;
			this.AutoScrollMinSize = new System.Drawing.Size(0, 1000);
			this.Name = "InterfaceRalnetoMainPanel";
			this.Size = new System.Drawing.Size(668, 560);
			this.ResumeLayout(false);

		}
		#endregion
	}
}
