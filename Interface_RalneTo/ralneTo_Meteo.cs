/*
 * Shows one climate reading (temperature, humidity or CO2) from a sensor folder, using the display
 * logic in Generic_Meteo. Start stores the shared interface and the sensor type, runs the base
 * start, takes the address from the house base when it is still empty, and registers one callback
 * with the interface. The interface then calls the matching handler, which passes the value on to
 * DataReceived.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.Net;
using InterfacesAndClasses;
using BradeTix;
using Interface_Generic;


namespace Interface_RalneTo
{
	public class ralneTo_Meteo : Interface_Generic.Generic_Meteo
	{
		private ralneTo_Interface _ralneto_interface;
		/// <summary>
		/// Set by Start. It decides which callback is registered and which handler accepts data,
		/// and it names the error pointer.
		/// </summary>
		public string TemplateType;
		Container components = null;


		#region ralneTo_Meteo Constructor
		public ralneTo_Meteo()
		{			
			InitializeComponent();
		}
		#endregion


		#region satisfy the template pattern

		protected override ErrorPointer InitErrorPointer()
		{
			// Because this reads TemplateType, a pointer built before Start assigns the type
			// carries a null name.
			return new ErrorPointer(TemplateType, Inter_Interface.MainClassName);
		}


		public void Start(string hbPath, ralneTo_Interface oInterface, string meteoType)
		{
			try
			{
				// House base data
				this.Hba = new HouseBaseData.HouseBaseNode(hbPath);

				// Add interface
				this._ralneto_interface = oInterface;
				// This is assigned before base.Start so that anything built during the base start
				// sees the sensor type.
				TemplateType = meteoType;
				
				// standard start
				base.Start();

				// address  reading
				if (string.IsNullOrEmpty(base.Address))
				{
					// An address set earlier is kept, and the house base value fills it only when
					// it is null or empty.
					base.Address = this.Hba.ReadText(AddressName, string.Empty);
				}

				// register
				string _housebasepath = System.IO.Path.GetFileName(hbPath);
				// The sensor is registered by the folder's last name, for example "Room1" from
				// "C:\HB\SensorMaster\Room1". If the address does not parse, TryParse leaves _ip
				// null and registration still goes ahead.
				IPAddress _ip;
				IPAddress.TryParse(base.Address, out _ip);

				// Only the delegate for this type is passed and the other two are null. A type
				// matching none of the three registers nothing.
				if (TemplateType == "ULUXTEMPERATURESENSOR")
				{
					_ralneto_interface.RegisterEvent_Sensor(_housebasepath, _ip, new ralneTo_Interface.dTemperaturEventFunction(this.TemperatureChangedEvent), null, null);
				}

				if (TemplateType == "ULUXHUMIDITYSENSOR")
				{
					_ralneto_interface.RegisterEvent_Sensor(_housebasepath, _ip, null, new ralneTo_Interface.dHumidityEventFunction(this.HumidityChangedEvent), null);
				}

				if (TemplateType == "ULUXCO2SENSOR")
				{
					_ralneto_interface.RegisterEvent_Sensor(_housebasepath, _ip, null, null, new ralneTo_Interface.dCO2ChangedEventFunction(this.CO2ChangedEvent));
				}

			}
			catch (Exception _ex)
			{
				_errApp.RaiseError(@"Start", 0, _ex.ToString(), _ex.Source);
			}
		}

		#endregion

		#region EventHandler

		public bool TemperatureChangedEvent(object sender, TemperatureChangedEventArgs e)
		{
			// Returns false without touching the display when this control is not a temperature
			// sensor. It also returns false when forwarding the value throws.
			if (TemplateType != @"ULUXTEMPERATURESENSOR") return false;

			try
			{
				base.DataReceived(e.Temperature);
				return true;
			}
			catch (Exception _ex)
			{
				_errApp.RaiseError(@"Temperature Changed Event", 0, _ex.ToString(), _ex.Source);
				return false;
			}
		}

		public bool HumidityChangedEvent(object sender, HumidityChangedEventArgs e)
		{
			// Same pattern as the temperature handler: false for a different type or a failure,
			// true once the value is forwarded.
			if (TemplateType != @"ULUXHUMIDITYSENSOR") return false;

			try
			{
				base.DataReceived(e.Humidity);
				return true;
			}
			catch (Exception _ex)
			{
				_errApp.RaiseError(@"Humidity Changed Event", 0, _ex.ToString(), _ex.Source);
				return false;
			}
		}

		public bool CO2ChangedEvent(object sender, CO2ChangedEventArgs e)
		{
			// Same pattern, except that the CO2 value is converted to float before it is
			// forwarded.
			if (TemplateType != @"ULUXCO2SENSOR") return false;

			try
			{
				base.DataReceived((float)e.CO2);
				return true;
			}
			catch (Exception _ex)
			{
				_errApp.RaiseError(@"CO2 Changed Event", 0, _ex.ToString(), _ex.Source);
				return false;
			}
		}

		#endregion

		#region Vom Komponenten-Designer generierter Code
		/// <summary>
		/// Die verwendeten Ressourcen bereinigen.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// Disposes the container that InitializeComponent created, then the base class.
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// Erforderliche Methode für die Designerunterstützung.
		/// Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Text = "ralneTo_Meteo";
		}
		#endregion
	}
}
