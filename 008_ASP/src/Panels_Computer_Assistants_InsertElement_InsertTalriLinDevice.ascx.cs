using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData.Interface;
using static HouseBaseData.Sensors.HBMeteo;
using ASP;

/// <summary>
/// Form panel to insert a QUAMEVEX/EIB device
/// </summary>
public class Panels_Computer_Assistants_InsertElement_InsertTalriLinDevice : System.Web.UI.UserControl
{
   /// <summary>
   /// Form panel that lists the ZALSAZO gateways, fixed device types and meteo value types for
   /// inserting a bus device.
   /// </summary>
   protected Label LabelGateway;
   protected ListBox ListBoxGateway;
   protected Label LabelDescription;
   protected TextBox TextBoxDescription;
   protected Label LabelType;
   protected ListBox ListBoxDeviceType;
   protected ListBox ListBoxMeteoValueType;

   protected System.Web.Profile.DefaultProfile Profile
   {
      get
      {
         return (System.Web.Profile.DefaultProfile)Context.Profile;
      }
   }
   protected global_asax ApplicationInstance
   {
      get
      {
         return (ASP.global_asax)Context.ApplicationInstance;
      }
   }

   /// <summary>
   /// Gets or sets the HbInterface.
   /// </summary>
   public HBZalsazoGatewayInterface HbInterface { get; set; }


   /// <summary>
   /// Gets or sets the map.
   /// </summary>
   public string Map { get; set; }

   /// <summary>
   /// Gets or sets the Pos X.
   /// </summary>
   public string PosX { get; set; }

   /// <summary>
   /// Gets or sets the Pos Y.
   /// </summary>
   public string PosY { get; set; }

   /// <summary>
   /// Gets or sets the ZALSAZO gateway list.
   /// </summary>
   public List<HBZalsazoGatewayInterface> HBZalsazoGatewayInterfaces { get; set; }

   /// <summary>
   /// The lists are filled only on the first request; on postbacks the items come back from view
   /// state, so adding them again would duplicate them.
   /// </summary>
   protected void Page_Load(object sender, EventArgs e)
   {
      if (!IsPostBack)
      {
         try
         {
            // HBZalsazoGatewayInterfaces must be set before load. A null list throws here, and the
            // empty catch then swallows the error, leaving every list empty.
            foreach (HBZalsazoGatewayInterface gateway in this.HBZalsazoGatewayInterfaces)
            {
               this.ListBoxGateway.Items.Add(new ListItem(gateway.Description, gateway.EntryName));
            }

            // The handler returns false so the change stays client side and only the dependent
            // fields are updated.
            this.ListBoxDeviceType.Attributes["onchange"] = "UpdateInsertEibDeviceType($(this), this.value); return false;";

            // Text and value are the same literal, so the posted value is the type name itself.
            this.ListBoxDeviceType.Items.Add(new ListItem("Relais", "Relais"));
            this.ListBoxDeviceType.Items.Add(new ListItem("Dimmer", "Dimmer"));
            this.ListBoxDeviceType.Items.Add(new ListItem("Shutter", "Shutter"));
            this.ListBoxDeviceType.Items.Add(new ListItem("Director", "Director"));
            this.ListBoxDeviceType.Items.Add(new ListItem("Detector", "Detector"));
            this.ListBoxDeviceType.Items.Add(new ListItem("Meteo", "Meteo"));
            this.ListBoxDeviceType.Items.Add(new ListItem("Switch", "Switch"));

            // One entry per MeteoType member, in enum declaration order, with the member name as
            // both text and value.
            foreach (MeteoType meteoItem in Enum.GetValues(typeof(MeteoType)))
            {
               this.ListBoxMeteoValueType.Items.Add(new ListItem(meteoItem.ToString(), meteoItem.ToString()));
            }
         }
         catch
         {
         }
      }
   }
}
