/*
 * Builds a set of 32 identical color buttons at run time for an ASP.NET page class derived from
 * BasePageExplicit. The class holds one field per button, and InitializeControls fills each field
 * by loading the Button.ascx user control, giving it a fixed ID, a 30 by 30 size and the color
 * "Green", and wiring its Click event to the shared ButtonColorClicked handler. The fields stay
 * null until InitializeControls has run, so anything that reads them or expects their click events
 * depends on that call having happened first on each request.
 */
using System;
using System.Drawing;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : BasePageExplicit
{
   /// <summary>
   /// The buttons are held in individual protected fields, not a collection, and the numbering has
   /// gaps (1 to 12, 37 to 44, 49 to 60), so code that builds field names or IDs from a number will
   /// find nothing for 13 to 36 or 45 to 48.
   /// </summary>
   protected UserControls_Button Button1;
   protected UserControls_Button Button2;
   protected UserControls_Button Button3;
   protected UserControls_Button Button4;
   protected UserControls_Button Button5;
   protected UserControls_Button Button6;
   protected UserControls_Button Button7;
   protected UserControls_Button Button8;
   protected UserControls_Button Button9;
   protected UserControls_Button Button10;
   protected UserControls_Button Button11;
   protected UserControls_Button Button12;
   /// <summary>
   /// Second block of twelve, numbered 49 to 60; it is declared before the 37 to 44 block, and
   /// InitializeControls creates the buttons in this same order.
   /// </summary>
   protected UserControls_Button Button49;
   protected UserControls_Button Button50;
   protected UserControls_Button Button51;
   protected UserControls_Button Button52;
   protected UserControls_Button Button53;
   protected UserControls_Button Button54;
   protected UserControls_Button Button55;
   protected UserControls_Button Button56;
   protected UserControls_Button Button57;
   protected UserControls_Button Button58;
   protected UserControls_Button Button59;
   protected UserControls_Button Button60;
   /// <summary>
   /// Last block of eight, numbered 37 to 44, which InitializeControls also creates last.
   /// </summary>
   protected UserControls_Button Button37;
   protected UserControls_Button Button38;
   protected UserControls_Button Button39;
   protected UserControls_Button Button40;
   protected UserControls_Button Button41;
   protected UserControls_Button Button42;
   protected UserControls_Button Button43;
   protected UserControls_Button Button44;
   
   /// <summary>
   /// Creates all 32 buttons in the order the fields are declared, with the same steps for each:
   /// load, cast, set ID, size, color, then subscribe to Click. Every call makes new instances, so
   /// a second call on the same request would overwrite these fields with a fresh set and drop the
   /// references to the first one.
   /// </summary>
   private void InitializeControls()
   {
       // LoadControl returns a plain Control; the cast throws InvalidCastException if the class
       // behind Button.ascx is not UserControls_Button, so this path and the field type have to
       // stay in step.
       Button1 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           // The ID gives the dynamically loaded control a fixed name; ASP.NET matches posted data
           // and events back to controls by ID, so these values must be the same on every request
           // for clicks to reach the handler.
           Button1.ID = "Button1";
           // Width and Height are both 30 for every button, so each one is square; changing one
           // without the other changes that shape.
           Button1.Width = 30;
           Button1.Height = 30;
           // Color is set by name as a string, and all 32 buttons start with the same value, so
           // none differs in appearance from the others when first created.
           Button1.Color = "Green";
           // Every button's Click goes to the same ButtonColorClicked method, so within that
           // handler the sender argument is what tells one button from another.
           Button1.Click+= new System.EventHandler(ButtonColorClicked);
   // Button2 onward repeats the Button1 steps exactly, with only the field and ID changing, so a
   // change to size, color or handler has to be made in all 32 blocks.
   Button2 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button2.ID = "Button2";
           Button2.Width = 30;
           Button2.Height = 30;
           Button2.Color = "Green";
           Button2.Click+= new System.EventHandler(ButtonColorClicked);
   Button3 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button3.ID = "Button3";
           Button3.Width = 30;
           Button3.Height = 30;
           Button3.Color = "Green";
           Button3.Click+= new System.EventHandler(ButtonColorClicked);
   Button4 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button4.ID = "Button4";
           Button4.Width = 30;
           Button4.Height = 30;
           Button4.Color = "Green";
           Button4.Click+= new System.EventHandler(ButtonColorClicked);
   Button5 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button5.ID = "Button5";
           Button5.Width = 30;
           Button5.Height = 30;
           Button5.Color = "Green";
           Button5.Click+= new System.EventHandler(ButtonColorClicked);
   Button6 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button6.ID = "Button6";
           Button6.Width = 30;
           Button6.Height = 30;
           Button6.Color = "Green";
           Button6.Click+= new System.EventHandler(ButtonColorClicked);
   Button7 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button7.ID = "Button7";
           Button7.Width = 30;
           Button7.Height = 30;
           Button7.Color = "Green";
           Button7.Click+= new System.EventHandler(ButtonColorClicked);
   Button8 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button8.ID = "Button8";
           Button8.Width = 30;
           Button8.Height = 30;
           Button8.Color = "Green";
           Button8.Click+= new System.EventHandler(ButtonColorClicked);
   Button9 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button9.ID = "Button9";
           Button9.Width = 30;
           Button9.Height = 30;
           Button9.Color = "Green";
           Button9.Click+= new System.EventHandler(ButtonColorClicked);
   Button10 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button10.ID = "Button10";
           Button10.Width = 30;
           Button10.Height = 30;
           Button10.Color = "Green";
           Button10.Click+= new System.EventHandler(ButtonColorClicked);
   Button11 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button11.ID = "Button11";
           Button11.Width = 30;
           Button11.Height = 30;
           Button11.Color = "Green";
           Button11.Click+= new System.EventHandler(ButtonColorClicked);
   Button12 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button12.ID = "Button12";
           Button12.Width = 30;
           Button12.Height = 30;
           Button12.Color = "Green";
           Button12.Click+= new System.EventHandler(ButtonColorClicked);
   // Numbering jumps to 49 here; the IDs follow the field names, so this control's ID is
   // "Button49", not "Button13".
   Button49 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button49.ID = "Button49";
           Button49.Width = 30;
           Button49.Height = 30;
           Button49.Color = "Green";
           Button49.Click+= new System.EventHandler(ButtonColorClicked);
   Button50 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button50.ID = "Button50";
           Button50.Width = 30;
           Button50.Height = 30;
           Button50.Color = "Green";
           Button50.Click+= new System.EventHandler(ButtonColorClicked);
   Button51 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button51.ID = "Button51";
           Button51.Width = 30;
           Button51.Height = 30;
           Button51.Color = "Green";
           Button51.Click+= new System.EventHandler(ButtonColorClicked);
   Button52 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button52.ID = "Button52";
           Button52.Width = 30;
           Button52.Height = 30;
           Button52.Color = "Green";
           Button52.Click+= new System.EventHandler(ButtonColorClicked);
   Button53 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button53.ID = "Button53";
           Button53.Width = 30;
           Button53.Height = 30;
           Button53.Color = "Green";
           Button53.Click+= new System.EventHandler(ButtonColorClicked);
   Button54 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button54.ID = "Button54";
           Button54.Width = 30;
           Button54.Height = 30;
           Button54.Color = "Green";
           Button54.Click+= new System.EventHandler(ButtonColorClicked);
   Button55 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button55.ID = "Button55";
           Button55.Width = 30;
           Button55.Height = 30;
           Button55.Color = "Green";
           Button55.Click+= new System.EventHandler(ButtonColorClicked);
   Button56 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button56.ID = "Button56";
           Button56.Width = 30;
           Button56.Height = 30;
           Button56.Color = "Green";
           Button56.Click+= new System.EventHandler(ButtonColorClicked);
   Button57 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button57.ID = "Button57";
           Button57.Width = 30;
           Button57.Height = 30;
           Button57.Color = "Green";
           Button57.Click+= new System.EventHandler(ButtonColorClicked);
   Button58 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button58.ID = "Button58";
           Button58.Width = 30;
           Button58.Height = 30;
           Button58.Color = "Green";
           Button58.Click+= new System.EventHandler(ButtonColorClicked);
   Button59 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button59.ID = "Button59";
           Button59.Width = 30;
           Button59.Height = 30;
           Button59.Color = "Green";
           Button59.Click+= new System.EventHandler(ButtonColorClicked);
   Button60 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button60.ID = "Button60";
           Button60.Width = 30;
           Button60.Height = 30;
           Button60.Color = "Green";
           Button60.Click+= new System.EventHandler(ButtonColorClicked);
   // The 37 to 44 block comes last; once it finishes, all 32 fields have been assigned.
   Button37 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button37.ID = "Button37";
           Button37.Width = 30;
           Button37.Height = 30;
           Button37.Color = "Green";
           Button37.Click+= new System.EventHandler(ButtonColorClicked);
   Button38 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button38.ID = "Button38";
           Button38.Width = 30;
           Button38.Height = 30;
           Button38.Color = "Green";
           Button38.Click+= new System.EventHandler(ButtonColorClicked);
   Button39 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button39.ID = "Button39";
           Button39.Width = 30;
           Button39.Height = 30;
           Button39.Color = "Green";
           Button39.Click+= new System.EventHandler(ButtonColorClicked);
   Button40 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button40.ID = "Button40";
           Button40.Width = 30;
           Button40.Height = 30;
           Button40.Color = "Green";
           Button40.Click+= new System.EventHandler(ButtonColorClicked);
   Button41 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button41.ID = "Button41";
           Button41.Width = 30;
           Button41.Height = 30;
           Button41.Color = "Green";
           Button41.Click+= new System.EventHandler(ButtonColorClicked);
   Button42 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button42.ID = "Button42";
           Button42.Width = 30;
           Button42.Height = 30;
           Button42.Color = "Green";
           Button42.Click+= new System.EventHandler(ButtonColorClicked);
   Button43 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button43.ID = "Button43";
           Button43.Width = 30;
           Button43.Height = 30;
           Button43.Color = "Green";
           Button43.Click+= new System.EventHandler(ButtonColorClicked);
   // Button44 is the final control created; after its handler is attached, every field declared
   // above holds a loaded control with its Click event wired.
   Button44 = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
           Button44.ID = "Button44";
           Button44.Width = 30;
           Button44.Height = 30;
           Button44.Color = "Green";
           Button44.Click+= new System.EventHandler(ButtonColorClicked);
   } // InitializeControls()  
  
} // class Panels_Computer_Assistants_PanelData_PanelConfig
