/*
 * Bridges a network device controller to per-device callbacks inside a WinForms user control.
 * Start creates the Connector, subscribes one handler for each event kind and then starts its UDP
 * listener, while the two RegisterEvent methods add DeviceEntry records to a shared list keyed by
 * IP address. Each connector event arrives on another thread, so a thin handler marshals it with
 * Control.Invoke to a matching Invoke… method. That method lights an LED, walks the list and calls
 * every set callback whose address matches. Start must run before RegisterEvent_Switch, which uses
 * the Connector, and GetIPAddress gives the reverse lookup from device name to address.
 */
using System;
using System.IO;
using System.Drawing;
using System.Windows.Forms;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Net.Sockets;
using System.Net;
using ErrorPointer = InterfacesAndClasses.ErrorPointer;


namespace Interface_RalneTo
{
     /// <summary>
     /// WinForms panel that receives device events from a BradeTix.Controller, finds each
     /// registered device by IP address and calls its callbacks on the UI thread.
     /// </summary>
     public class ralneTo_Interface :  UserControl
     {
     
       /// <summary>
       /// Static, so all instances share it; every catch block in this class reports through it
       /// instead of rethrowing, tagging the report with the string passed as the first argument.
       /// </summary>
       private static InterfacesAndClasses.ErrorPointer ErrorPointer = new InterfacesAndClasses.ErrorPointer("RalneTo-Interface", "Interface_RalneTo.Interface_RalneTo");
       /// <summary>
       /// Stays null until Start runs. RegisterEvent_Switch dereferences it, so a switch registered
       /// before Start raises an exception that its catch block reports.
       /// </summary>
       public BradeTix.Controller Connector;
       /// <summary>
       /// Holds DeviceEntry objects in registration order, with no de-duplication by name or
       /// address. The dispatch methods and GetIPAddress only read it, and every dispatch calls all
       /// entries that match, not just the first.
       /// </summary>
       private ArrayList _UDPEntrys;
       public bool AudioBusy;
       /// <summary>
       /// Designer container; Dispose releases it only when it is not null.
       /// </summary>
       private System.ComponentModel.IContainer components = null;
       private InterfacesAndClasses.ModulBackground ModulBackground;
       internal System.Windows.Forms.Label statusLabel;
       internal InterfacesAndClasses.LED keyLed;
       private System.Windows.Forms.ListView UserList;
       private System.Windows.Forms.ColumnHeader Spalte;
       private System.Windows.Forms.ColumnHeader UserName;
       internal InterfacesAndClasses.LED auxLed;
       private System.Windows.Forms.ColumnHeader IPAddress;
       private System.Windows.Forms.ColumnHeader Time;
       internal InterfacesAndClasses.LED sensorLed;
       private System.Windows.Forms.Label label2;
       private System.Windows.Forms.Label label1;
     
         /// <summary>
         /// The layout is built first, then the device list starts empty; no event can be
         /// dispatched before Start creates and subscribes the Connector.
         /// </summary>
         [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
          public  ralneTo_Interface()
        {
           //---------------------------------------
           // This call is required by the Windows.Forms Designer.
           InitializeComponent();

           // Assigned only here and never replaced, so the dispatch loops enumerate it without a
           // null check.
           _UDPEntrys = new ArrayList();
        }
    


         /// <summary>
         /// Brings the module online: status text, optional firewall rule, a new Connector, event
         /// subscriptions and finally the UDP listener, in that order.
         /// </summary>
         [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
          public  void Start(string HBPath, string ModulName)
        {
           try
           {
              // Replaces the placeholder text set by InitializeComponent with a fixed prefix
              // followed by ModulName.
              statusLabel.Text = "RalneTo-Interface V8.12.17 for " + ModulName;

              //Erstelle die Firewall-Regeln
              try
              {
                 // Wrapped in its own try so that a failure is only written to the module's event
                 // log and start-up still goes on to create the connector.
                 InterfacesAndClasses2.NetworkHelper.AddIncomingFirewallRule("RalneTo-Interface", "RalneTo-Interface Incoming Rule", ProtocolType.Udp, Assembly.GetEntryAssembly().Location, "", "Firewall group");
              }
              catch (Exception er)
              {
                 // The node is fetched only on this failure path, to write the log entry; if the
                 // lookup or the cast throws, the outer catch reports it and no connector is
                 // created.
                 HouseBaseData.HouseBaseNode currnode = (HouseBaseData.HouseBaseNode)HouseBaseData.Interface.HBInterface.Create(ModulName);

                 // The inner exception message is added when one exists, otherwise an empty string
                 // follows "inner: ".
                 currnode.WriteEventLog("Could not create Firewall-Rule: " + er.Message + " inner: " + (er.InnerException != null ? er.InnerException.Message : ""));
              }   // catch


              // Each call builds a fresh connector; the handlers below are attached to this
              // instance only.
              Connector = new BradeTix.Controller();


              //Registriere Events
              Connector.KeyPressedEvent += new BradeTix.Controller.KeyStateChangedEventHandler(Connector_KeyPressed);
              Connector.KeyReleasedEvent += new BradeTix.Controller.KeyStateChangedEventHandler(Connector_KeyReleased);

              // Proximity, light, motion and I2C events go to callbacks set by
              // RegisterEvent_Switch; temperature, humidity and CO2 events go to those set by
              // RegisterEvent_Sensor.
              Connector.ProximityChangedEvent += new BradeTix.Controller.ProximityChangedEventHandler(Connector_ProximityChanged);
              Connector.LightSensorChangedEvent += new BradeTix.Controller.LightSensorChangedEventHandler(Connector_LightSensorsChanged);
              Connector.MotionChangedEvent += new BradeTix.Controller.MotionChangedEventHandler(Connector_MotionSensorChanged);
              Connector.I2CIN2ChangedEvent += new BradeTix.Controller.I2CIN2ChangedEventHandler(Connector_I2CIN2SensorChanged);
              Connector.TemperatureChangedEvent += new BradeTix.Controller.TemperatureChangedEventHandler(Connector_TemperaturChanged);
              Connector.HumidityChangedEvent += new BradeTix.Controller.HumidityChangedEventHandler(Connector_HumidityChanged);
              Connector.CO2ChangedEvent += new BradeTix.Controller.CO2ChangedEventHandler(Connector_CO2Changed);

              // Listening starts last, after every handler is attached, so the first event
              // received already has its subscriber.
              Connector.StartUdpListener();
           }
           catch (Exception ex)
           {
              // Start returns normally after reporting, which can leave Connector null or created
              // but not listening, depending on where the failure happened.
              ErrorPointer.RaiseError("Interface_RalneTo.Start", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Start


         //*********************************
         /// <summary>
         /// Register a switch by its device name and IP address
         /// </summary>
         /// <param name="DeviceName">Name of the device</param>
         /// <param name="IPAddress">IP address of the device</param>
         /// <param name="KeyPressedEventFunction">Bool (Object O, BradeTix.KeyStateChangedEventArgs e) </param>
         /// <param name="KeyReleasedEventFunction">Bool (Object O, BradeTix.KeyStateChangedEventArgs e)</param>
         /// <param name="ProximityChangedEvent">Bool (Object O, BradeTix.ProximityChangedEventArgs e)</param>
         /// <param name="LightSensorChangedEvent">Bool (Object O, BradeTix.LightSensorChangedEventArgs e)</param>
         /// <param name="StatusChangedEvent"></param>
         /// <param name="MotionSensorEvent">Bool (Object O, BradeTix.MotionChangedEventArgs e)</param>
         /// <param name="I2CIN2SensorEvent">Bool (Object O, BradeTix.I2CIN2ChangedEventArgs e)</param>
         //******************************************
         [MethodImpl(MethodImplOptions.NoInlining)]
          public bool RegisterEvent_Switch(string DeviceName, IPAddress IPAddress,  dKeyEventFunction KeyPressedEventFunction, 
                                            dKeyEventFunction KeyReleasedEventFunction, 
                                            dProximityEventFunction ProximityChangedEvent, 
                                            dLightSensorEventFunction LightSensorChangedEvent, 
                                            dKeyEventFunction StatusChangedEvent, 
                                            dMotionSensorEventFunction MotionSensorEvent,
                                            dI2CIN2SensorEventFunction I2CIN2SensorEvent)
        {
           // Builds the entry, adds its ListView row, stores it, then asks NetworkHelper for the
           // local address that faces the device and hands that address with port 34988 to the
           // connector. The StatusChangedEvent argument is not stored.
           try
           {
              // No check is made for an existing entry with the same name or address; a repeat
              // registration adds a second entry and a second row.
              DeviceEntry NewEntry = new DeviceEntry();
              NewEntry.IpAddress = IPAddress;
              NewEntry.DeviceName = DeviceName;
              NewEntry.KeyPressedHandler = KeyPressedEventFunction;
              NewEntry.KeyReleasedHandler = KeyReleasedEventFunction;
              NewEntry.ProximityHandler = ProximityChangedEvent;
              NewEntry.LightSensorHandler = LightSensorChangedEvent;
              NewEntry.MotionHandler = MotionSensorEvent;
              NewEntry.I2cHandler = I2CIN2SensorEvent;
              
              

              //Make List item
              NewEntry.listItem = this.UserList.Items.Add(this.UserList.Items.Count.ToString("0#"));
              // The row text is the two-digit running number built from the row count before the
              // add (0 gives "00", 9 gives "09", 12 gives "12"), then the address and two "n/a"
              // placeholders. The second placeholder is SubItems[3], which the key dispatch
              // methods overwrite with a timestamp.
              NewEntry.listItem.SubItems.Add(NewEntry.IpAddress.ToString());
              NewEntry.listItem.SubItems.Add("n/a");
              NewEntry.listItem.SubItems.Add("n/a");

             // Added only after listItem is set, so the key dispatch methods, which write into
             // listItem, never see a switch entry that has no row.
             _UDPEntrys.Add(NewEntry);

              // The local address is resolved per device. Every switch registration repeats the
              // endpoint call with its own device's address, so label1 shows the address from the
              // most recent registration.
              System.Net.IPAddress LoaclIPAddress = InterfacesAndClasses2.NetworkHelper.GetIpAddressLocalEndPoint(NewEntry.IpAddress);
              Connector.SetLocalEndpoint(new System.Net.IPEndPoint(LoaclIPAddress, 34988));
              this.label1.Text = LoaclIPAddress.ToString();
           }
           catch (Exception ex)
           {
              // A failure at or after the endpoint step leaves the entry and its row already in
              // place.
              ErrorPointer.RaiseError("Interface_RalneTo.RegisterEvent_Switch", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch

           // True on every path, including after a reported failure; callers learn of errors only
           // through ErrorPointer.
           return true;
        }   //  RegisterEvent_Switch


         //*********************************
         /// <summary>
         /// Register a sensor by its device name and IP address
         /// </summary>
         /// <param name="DeviceName">Name of the device</param>
         /// <param name="IPAddress">IP address of the device</param>
         /// <param name="TemperatureChangedEvent">Bool (Object O, BradeTix.TemperatureChangedEventArgs e)</param>
         /// <param name="HumidityChangedEvent">Bool (Object O, BradeTix.HumidityChangedEventArgs e)</param>
         /// <param name="CO2ChangedEvent">Bool (Object O, BradeTix.CO2ChangedEventArgs e)</param>
         //******************************************
         [MethodImpl(MethodImplOptions.NoInlining)]
          public bool RegisterEvent_Sensor(string DeviceName, IPAddress IPAddress,
                                            dTemperaturEventFunction TemperatureChangedEvent, dHumidityEventFunction HumidityChangedEvent, dCO2ChangedEventFunction CO2ChangedEvent)
        {
           // Stores only the temperature, humidity and CO2 callbacks. It adds no list row and
           // never touches Connector, so unlike RegisterEvent_Switch it does not depend on Start
           // having run.
           try
           {
              DeviceEntry NewEntry = new DeviceEntry();
              NewEntry.IpAddress = IPAddress;
              NewEntry.DeviceName = DeviceName;
              NewEntry.TemperatureHandler = TemperatureChangedEvent;
              NewEntry.HumidityHandler = HumidityChangedEvent;
              NewEntry.Co2Handler = CO2ChangedEvent;

              // listItem stays null and all key handlers stay null, so the key dispatch methods
              // skip this entry and the sensor dispatch methods never read its row.
              _UDPEntrys.Add(NewEntry);
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.RegisterEvent_Sensor", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch

           // True on every path, as in RegisterEvent_Switch.
           return true;
        }   //  RegisterEvent_Sensor
        
       [MethodImpl(MethodImplOptions.NoInlining)]
        public  IPAddress GetIPAddress(string DeviceName)
       {
          // Matches names after trimming and lower-casing both sides, and the first entry in
          // registration order wins; for example " Lamp1 " finds an entry registered as "lamp1". A
          // null argument, or an entry whose name is null, throws inside the loop; the error is
          // reported and null is returned.
          try
          {

             foreach (DeviceEntry SingleDevice in _UDPEntrys)
             {
                if (SingleDevice.DeviceName.Trim().ToLower() == DeviceName.Trim().ToLower())
                {
                   return SingleDevice.IpAddress;
                }   // if
             }   // for
          }
          catch (Exception ex)
          {
             ErrorPointer.RaiseError("Interface_RalneTo.GetIPAddress", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
          }   // catch

          // Reached when no name matches or after a reported error; both cases give null.
          return null;
       }   // GetIPAddress




         //***********************
         //Connector_KeyPressed
         // ************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void Connector_KeyPressed(object sender, BradeTix.KeyStateChangedEventArgs e)
        {
           //To prevent cross threat operations on a dataobject start this function with must invoke
           KeyStateUiInvoker Handler = new KeyStateUiInvoker(InvokeKeyPressEvent);
           //Do the invoke with the nessesary arguments
           this.Invoke(Handler, new object[] { sender, e });   
        }   //  Connector_KeyPressed


         //*********************************
         //Connector_KeyPressed_InvokeRequired
         //************************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InvokeKeyPressEvent(object sender, BradeTix.KeyStateChangedEventArgs e)
        {
           // Runs on the UI thread by way of Invoke: the key LED turns on, each matching entry is
           // served, and then the LED turns off.
           try
           {
              keyLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
               // IPAddress.Equals compares address values, not references. Entries with no pressed
               // handler are skipped, which includes every sensor entry, so only switch entries,
               // which have a row, reach the row update.
               if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.KeyPressedHandler != null))
               {
                  // The fourth row cell is stamped with the local time, day first and in 24-hour
                  // form. It is written before the callback runs, so the time shows even if the
                  // callback throws.
                  SingleEntry.listItem.SubItems[3].Text = System.DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss");
               
                  dKeyEventFunction EventFunction = SingleEntry.KeyPressedHandler;
                  // The callback's bool result is discarded. When two entries share an address,
                  // both callbacks run, in registration order.
                  EventFunction(sender, e);
               }   // if
              }   // for

                  // This line is skipped if any callback throws, leaving the key LED lit until a
                  // later key event completes normally.
                  keyLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              // A callback exception ends up here, and the remaining matching entries for this
              // event are not called.
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_KeyPressed_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   // Connector_KeyPressed_InvokeRequired


         //******************************
         //Connector_KeyReleased
         // *****************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void Connector_KeyReleased(object sender, BradeTix.KeyStateChangedEventArgs e)
        {
           //every event of the bradetix is raised in some other thread
           //to get in this thread space, you need the "invoke"
           KeyStateUiInvoker Handler = new KeyStateUiInvoker(InvokeKeyReleasedEvent);
           // Control.Invoke is synchronous: the connector's thread waits until the UI-thread
           // method returns, so a slow callback delays the delivery of the next event. It throws
           // if the control's window handle has not been created yet, and nothing here catches
           // that.
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_KeyReleased


         //***********************************
         //Connector_KeyReleased_InvokeRequired
         //*****************************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InvokeKeyReleasedEvent(object sender, BradeTix.KeyStateChangedEventArgs e)
        {
           // Same pattern as the press dispatch, but it reads KeyReleasedHandler and shares the
           // same key LED.
           try
           {
              keyLed.LEDValue = true;

              //Raise the correct call back function based on the IP address
              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
               // Press and release are matched independently; an entry with a press handler but a
               // null release handler is stamped and called on presses only.
               if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.KeyReleasedHandler != null))
               {
                  // Same timestamp cell as on press, so the column shows the most recent key
                  // transition of either kind.
                  SingleEntry.listItem.SubItems[3].Text = System.DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss");
               
                  dKeyEventFunction EventFunction = SingleEntry.KeyReleasedHandler;
                  EventFunction(sender, e);
               }   // if
              }   // for

              // As on press, this is skipped when a callback throws.
              keyLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_KeyReleased_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_KeyReleased_InvokeRequired


         //******************************
         //Connector_ProximityChanged
         // *****************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void Connector_ProximityChanged(object sender, BradeTix.ProximityChangedEventArgs e)
        {
           // Marshals the proximity event to the UI thread in the same blocking way as the key
           // events.
           ProximityUiInvoker Handler = new ProximityUiInvoker(InvokeProximityChangedEvent);
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_ProximityChanged

   
         //***********************************
         //Connector_ProximityChanged_InvokeRequired
         //***********************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InvokeProximityChangedEvent(object sender, BradeTix.ProximityChangedEventArgs e)
        {
           // The sensor dispatch methods all share sensorLed, and none of them updates the row
           // timestamp.
           try
           {
              sensorLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
               // Proximity callbacks exist only on switch entries; a sensor entry at the same
               // address is skipped because its ProximityHandler is null.
               if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.ProximityHandler != null))
               {
                  dProximityEventFunction EventFunction = SingleEntry.ProximityHandler;
                  EventFunction(sender, e);
               }   // if
              }   // for

              // Skipped if a callback throws, leaving the sensor LED on.
              sensorLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_ProximityChanged_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_ProximityChanged_InvokeRequired


         //***************************
         //Connector_LightSensorsChanged
         // ****************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void Connector_LightSensorsChanged(object sender, BradeTix.LightSensorChangedEventArgs e)
        {
           //To prevent cross threat operations on a dataobject start this function with must invoke
           LightSensorUiInvoker Handler = new LightSensorUiInvoker(InvokeLightSensorChangedEvent);
           //Do the invoke with the nessesary arguments
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_LightSensorsChanged


         //****************************
         //Connector_LightSensorsChanged_InvokeRequired
         //***********************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InvokeLightSensorChangedEvent(object sender, BradeTix.LightSensorChangedEventArgs e)
        {
           // The light sensor event follows the same match-and-call loop as proximity.
           try
           {
              sensorLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
               // Every switch entry whose address matches and whose light callback is set is
               // called.
               if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.LightSensorHandler != null))
               {
                  dLightSensorEventFunction EventFunction = SingleEntry.LightSensorHandler;
                  EventFunction(sender, e);
               }   // if
              }   // for

              sensorLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_LightSensorsChanged_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_LightSensorsChanged_InvokeRequired

         //***************************
         //Connector_MotionSensorChanged
         // ****************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void Connector_MotionSensorChanged(object sender, BradeTix.MotionChangedEventArgs e)
        {
           //To prevent cross threat operations on a dataobject start this function with must invoke
           MotionUiInvoker Handler = new MotionUiInvoker(InvokeMotionSensorChangedEvent);
           //Do the invoke with the nessesary arguments
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_MotionSensorChanged


         //****************************
         //Connector_MotionSensorChanged_InvokeRequired
         //***********************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InvokeMotionSensorChangedEvent(object sender, BradeTix.MotionChangedEventArgs e)
        {
           // The motion event uses the same loop and the same LED.
           try
           {
              sensorLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
               if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.MotionHandler != null))
               {
                  dMotionSensorEventFunction EventFunction = SingleEntry.MotionHandler;
                  EventFunction(sender, e);
               }   // if
              }   // for


              // As with the other sensor kinds, the LED reset is skipped when a callback throws.
              sensorLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_MotionSensorChanged_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_MotionSensorChanged_InvokeRequired

         //***************************
         //Connector_I2CIN2SensorChanged
         // ****************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void Connector_I2CIN2SensorChanged(object sender, BradeTix.I2CIN2ChangedEventArgs e)
        {
           //To prevent cross threat operations on a dataobject start this function with must invoke
           I2cUiInvoker Handler = new I2cUiInvoker(InvokeI2CIN2SensorChangedEvent);
           //Do the invoke with the nessesary arguments
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_I2CIN2SensorChanged


         //****************************
         //Connector_I2CIN2SensorChanged_InvokeRequired
         //***********************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InvokeI2CIN2SensorChangedEvent(object sender, BradeTix.I2CIN2ChangedEventArgs e)
        {
           // The I2C input event dispatches to the callbacks stored as I2cHandler.
           try
           {
              sensorLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
               if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.I2cHandler != null))
               {
                  dI2CIN2SensorEventFunction EventFunction = SingleEntry.I2cHandler;
                  EventFunction(sender, e);
               }   // if
              }   // for


              // Turns the sensor LED off only after all matching callbacks have returned normally.
              sensorLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_I2CINC2SensorChanged_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_I2CIN2SensorChanged_InvokeRequired

         //***************************
         //Connector_TemperaturChanged
         // ****************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void Connector_TemperaturChanged(object sender, BradeTix.TemperatureChangedEventArgs e)
        {
           //To prevent cross threat operations on a dataobject start this function with must invoke
           TemperatureUiInvoker Handler = new TemperatureUiInvoker(InvokeTemperaturChangedEvent);
           //Do the invoke with the nessesary arguments
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_TemperaturChanged


         //****************************
         //Connector_TemperaturChanged_InvokeRequired
         //***********************************
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InvokeTemperaturChangedEvent(object sender, BradeTix.TemperatureChangedEventArgs e)
        {
           // Temperature, humidity and CO2 callbacks come only from RegisterEvent_Sensor. An
           // address registered both as a switch and as a sensor therefore receives both kinds of
           // events, through two separate entries.
           try
           {
              sensorLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
               // Sensor entries have no row, so this loop touches only the callback and never
               // listItem.
               if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.TemperatureHandler != null))
               {
                  dTemperaturEventFunction EventFunction = SingleEntry.TemperatureHandler;
                  EventFunction(sender, e);
               }   // if
              }   // for

              // Resets the shared sensor LED; a callback exception skips it.
              sensorLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_TemperaturChanged_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_TemperaturChanged_InvokeRequired

        //***************************
        //Connector_HumidityChanged
        // ****************************
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Connector_HumidityChanged(object sender, BradeTix.HumidityChangedEventArgs e)
        {
           //To prevent cross threat operations on a dataobject start this function with must invoke
           HumidityUiInvoker Handler = new HumidityUiInvoker(InvokeHumidityChangedEvent);
           //Do the invoke with the nessesary arguments
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_HumidityChanged


        //****************************
        //Connector_HumidityChanged_InvokeRequired
        //***********************************
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void InvokeHumidityChangedEvent(object sender, BradeTix.HumidityChangedEventArgs e)
        {
           // Humidity events use the same sensor-entry loop as temperature.
           try
           {
              sensorLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
                 if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.HumidityHandler != null))
                 {
                    dHumidityEventFunction EventFunction = SingleEntry.HumidityHandler;
                    EventFunction(sender, e);
                 }   // if
              }   // for

              // Left on if a humidity callback throws.
              sensorLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_HumidityChanged_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_HumidityChanged_InvokeRequired


        //***************************
        //Connector_CO2Changed
        // ****************************
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Connector_CO2Changed(object sender, BradeTix.CO2ChangedEventArgs e)
        {
           //To prevent cross threat operations on a dataobject start this function with must invoke
           Co2UiInvoker Handler = new Co2UiInvoker(InvokeCO2ChangedEvent);
           //Do the invoke with the nessesary arguments
           this.Invoke(Handler, new object[] { sender, e });
        }   //  Connector_CO2Changed


        //****************************
        //Connector_CO2Changed_InvokeRequired
        //***********************************
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void InvokeCO2ChangedEvent(object sender, BradeTix.CO2ChangedEventArgs e)
        {
           // CO2 events complete the set of sensor-entry events, with the same loop.
           try
           {
              sensorLed.LEDValue = true;

              foreach (DeviceEntry SingleEntry in _UDPEntrys)
              {
                 if ((e.IpAddress.Equals(SingleEntry.IpAddress)) && (SingleEntry.Co2Handler != null))
                 {
                    dCO2ChangedEventFunction EventFunction = SingleEntry.Co2Handler;
                    EventFunction(sender, e);
                 }   // if
              }   // for

              // Same LED reset rule as the other sensor dispatch methods.
              sensorLed.LEDValue = false;
           }
           catch (Exception ex)
           {
              ErrorPointer.RaiseError("Interface_RalneTo.Connector_CO2Changed_InvokeRequired", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
           }   // catch
        }   //  Connector_CO2Changed_InvokeRequired


         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void ModulBackground_Load(object sender, EventArgs e)
        {
            
        }

         [MethodImpl(MethodImplOptions.NoInlining)]
         protected override
         void Dispose(bool disposing)
        {
           // Components are released only on an explicit dispose; the disposing == false path
           // leaves them alone and only calls the base class.
           if (disposing && (components != null))
           {
              components.Dispose();
           }   // if

           base.Dispose(disposing);
        }   //  Dispose

         /// <summary>
         /// Lays out the fixed 900 by 211 panel. ModulBackground is added to Controls last, which
         /// puts it at the back of the z-order, behind the labels, LEDs and list. keyLed is lit by
         /// key events and sensorLed by sensor events; label1 shows the local address set during
         /// switch registration.
         /// </summary>
         [MethodImpl(MethodImplOptions.NoInlining)]
        private  void InitializeComponent()
        {
           ModulBackground = new InterfacesAndClasses.ModulBackground();
           statusLabel = new System.Windows.Forms.Label();
           keyLed = new InterfacesAndClasses.LED();
           UserList = new System.Windows.Forms.ListView();
           Spalte = new System.Windows.Forms.ColumnHeader();
           UserName = new System.Windows.Forms.ColumnHeader();
           IPAddress = new System.Windows.Forms.ColumnHeader();
           Time = new System.Windows.Forms.ColumnHeader();
           auxLed = new InterfacesAndClasses.LED();
           sensorLed = new InterfacesAndClasses.LED();
           label1 = new System.Windows.Forms.Label();
           label2 = new System.Windows.Forms.Label();
           this.SuspendLayout();

           ModulBackground.Dock = System.Windows.Forms.DockStyle.Fill;
           this.ModulBackground.HouseBase = true;
           this.ModulBackground.Location = new System.Drawing.Point(0, 0);
           this.ModulBackground.Name = "ModulBackground";
           this.ModulBackground.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.SubModul;
           this.ModulBackground.Size = new System.Drawing.Size(900, 211);
           this.ModulBackground.TabIndex = 0;
           this.ModulBackground.Load += new System.EventHandler(this.ModulBackground_Load);

           this.statusLabel.BackColor = Color.Silver;
           this.statusLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
           this.statusLabel.Location = new System.Drawing.Point(100, 13);
           this.statusLabel.Name = "temperatureLabel";
           this.statusLabel.Size = new System.Drawing.Size(400, 15);
           this.statusLabel.TabIndex = 70;
           this.statusLabel.Text = "RalneTo-Interface V1.0 for ";
           // 
           // keyLed
           // 
           this.keyLed.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
           this.keyLed.LEDColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
           this.keyLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
           this.keyLed.LEDText = "TX";
           this.keyLed.LEDValue = false;
           this.keyLed.Location = new System.Drawing.Point(107, 111);
           this.keyLed.Margin = new System.Windows.Forms.Padding(0);
           this.keyLed.Name = "TXLED";
           this.keyLed.Size = new System.Drawing.Size(42, 18);
           this.keyLed.TabIndex = 69;
           this.keyLed.Tooltip = "";
           // 
           // UserList
           // 
           this.UserList.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.Spalte,
            this.UserName,
            this.IPAddress,
            this.Time});
           this.UserList.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
           this.UserList.GridLines = true;
           this.UserList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
           this.UserList.Location = new System.Drawing.Point(170, 41);
           this.UserList.Name = "UserList";
           this.UserList.Size = new System.Drawing.Size(311, 116);
           this.UserList.TabIndex = 71;
           this.UserList.UseCompatibleStateImageBehavior = false;
           this.UserList.View = System.Windows.Forms.View.Details;
           // 
           // Spalte
           // 
           this.Spalte.Text = "#";
           this.Spalte.Width = 30;
           // 
           // UserName
           // 
           this.UserName.Text = "Name";
           this.UserName.Width = 80;
           // 
           // IPAddress
           // 
           this.IPAddress.Text = "IP-Address";
           this.IPAddress.Width = 120;
           // 
           // Time
           // 
           this.Time.Text = "Last Transm.";
           this.Time.Width = 80;
           // 
           // auxLed
           // 
           this.auxLed.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
           this.auxLed.LEDColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
           this.auxLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
           this.auxLed.LEDText = "RX";
           this.auxLed.LEDValue = false;
           this.auxLed.Location = new System.Drawing.Point(107, 129);
           this.auxLed.Margin = new System.Windows.Forms.Padding(0);
           this.auxLed.Name = "RXLED";
           this.auxLed.Size = new System.Drawing.Size(42, 18);
           this.auxLed.TabIndex = 72;
           this.auxLed.Tooltip = "";
           // 
           // sensorLed
           // 
           this.sensorLed.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
           this.sensorLed.LEDColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
           this.sensorLed.LEDFont = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
           this.sensorLed.LEDText = "Status";
           this.sensorLed.LEDValue = false;
           this.sensorLed.Location = new System.Drawing.Point(107, 147);
           this.sensorLed.Margin = new System.Windows.Forms.Padding(0);
           this.sensorLed.Name = "StatusLED";
           this.sensorLed.Size = new System.Drawing.Size(42, 18);
           this.sensorLed.TabIndex = 73;
           this.sensorLed.Tooltip = "";
           // 
           // label1
           // 
           this.label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
           this.label1.Location = new System.Drawing.Point(386, 160);
           this.label1.Name = "label1";
           this.label1.Size = new System.Drawing.Size(95, 19);
           this.label1.TabIndex = 74;
           this.label1.Text = "192.168.1.2";
           this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
           // 
           // label2
           // 
           this.label2.BackColor = Color.Gainsboro;
           this.label2.Location = new System.Drawing.Point(306, 160);
           this.label2.Name = "label2";
           this.label2.Size = new System.Drawing.Size(76, 19);
           this.label2.TabIndex = 75;
           this.label2.Text = "Local IP:";
           this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
           // 
           // ralneTo_Interface
           // 
           this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
           this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
           this.BackColor =  Color.White;
           this.Controls.Add(this.label2);
           this.Controls.Add(this.label1);
           this.Controls.Add(this.sensorLed);
           this.Controls.Add(this.auxLed);
           this.Controls.Add(this.UserList);
           this.Controls.Add(this.statusLabel);
           this.Controls.Add(this.keyLed);
           this.Controls.Add(this.ModulBackground);
           this.Name = "ralneTo_Interface";
           this.Size = new System.Drawing.Size(900, 211);
           this.ResumeLayout(false);
        }   //  InitializeComponent


        /// <summary>
        /// One record per registration call. Switch entries fill the key, proximity, light, motion
        /// and I2C callbacks and listItem; sensor entries fill only the temperature, humidity and
        /// CO2 callbacks. A null callback means that event kind is not delivered to the entry.
        /// </summary>
        private class DeviceEntry
        {
           /// <summary>
           /// GetIPAddress compares this value trimmed and lower-cased, so it must not be null.
           /// </summary>
           public string DeviceName;
           /// <summary>
           /// The dispatch key: each event's address is compared with this value using Equals.
           /// </summary>
           public System.Net.IPAddress IpAddress;
           /// <summary>
           /// Its being non-null is also what lets key dispatch write to listItem, since only
           /// switch entries can set it.
           /// </summary>
           public dKeyEventFunction KeyPressedHandler;
           public dKeyEventFunction KeyReleasedHandler;
           public dProximityEventFunction ProximityHandler;
           public dLightSensorEventFunction LightSensorHandler;
           public dMotionSensorEventFunction MotionHandler;
           public dI2CIN2SensorEventFunction I2cHandler;
           /// <summary>
           /// Set only by RegisterEvent_Sensor, together with the two fields that follow it.
           /// </summary>
           public dTemperaturEventFunction TemperatureHandler;
           public dHumidityEventFunction HumidityHandler;
           public dCO2ChangedEventFunction Co2Handler;
           /// <summary>
           /// Set only for switch entries; its SubItems[3] holds the last key event time.
           /// </summary>
           public System.Windows.Forms.ListViewItem listItem;
        }   // DeviceEntry

        /// <summary>
        /// The private UiInvoker delegates return void and exist only so that each event can be
        /// passed through Control.Invoke to its UI-thread method.
        /// </summary>
        private delegate void KeyStateUiInvoker(object sender, BradeTix.KeyStateChangedEventArgs e);
        private delegate void LightSensorUiInvoker(object sender, BradeTix.LightSensorChangedEventArgs e);
        private delegate void Co2UiInvoker(object sender, BradeTix.CO2ChangedEventArgs e);
        private delegate void ProximityUiInvoker(object sender, BradeTix.ProximityChangedEventArgs e);
        private delegate void HumidityUiInvoker(object sender, BradeTix.HumidityChangedEventArgs e);
        /// <summary>
        /// The public callback types that callers supply when registering; each returns bool, but
        /// the dispatch methods ignore the result.
        /// </summary>
        public delegate bool dCO2ChangedEventFunction(object sender, BradeTix.CO2ChangedEventArgs e);
        public delegate bool dHumidityEventFunction(object sender, BradeTix.HumidityChangedEventArgs e);
        public delegate bool dI2CIN2SensorEventFunction(object sender, BradeTix.I2CIN2ChangedEventArgs e);
        public delegate bool dKeyEventFunction(object sender, BradeTix.KeyStateChangedEventArgs e);
        public delegate bool dLightSensorEventFunction(object sender, BradeTix.LightSensorChangedEventArgs e);
        public delegate bool dMotionSensorEventFunction(object sender, BradeTix.MotionChangedEventArgs e);
        public delegate bool dProximityEventFunction(object sender, BradeTix.ProximityChangedEventArgs e);
        public delegate bool dTemperaturEventFunction(object sender, BradeTix.TemperatureChangedEventArgs e);
        private delegate void I2cUiInvoker(object sender, BradeTix.I2CIN2ChangedEventArgs e);
        private delegate void MotionUiInvoker(object sender, BradeTix.MotionChangedEventArgs e);
        private delegate void TemperatureUiInvoker(object sender, BradeTix.TemperatureChangedEventArgs e);
     }   // ralneTo_Interface
}
