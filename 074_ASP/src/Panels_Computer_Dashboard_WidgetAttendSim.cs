/*
 * Base class for the attend-simulation widget. It declares the fields that
 * ASP.panels_computer_dashboard_widgetattendsim_ascx fills while building its tree, plus a Sim
 * property. Page_Load does nothing.
 */
using System;
using HouseBaseData;
using HouseBaseData.Actors;
using System.Web;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.Profile;
using System.Web.SessionState;
using Newtonsoft.Json;



public class Panels_Computer_Dashboard_WidgetAttendSim : System.Web.UI.UserControl
{
    #region PROPERTIES

        /// <summary>
        /// Both casts assume the site's profile and application types. Each access casts again.
        /// </summary>
        protected DefaultProfile Profile => (DefaultProfile) this.Context.Profile;
        protected ASP.global_asax ApplicationInstance => (ASP.global_asax)this.Context.ApplicationInstance;

    #endregion

    #region FIELDS

        protected ASP.usercontrols_bootstrapbutton_ascx ButtonRec;
        protected ASP.usercontrols_bootstrapbutton_ascx ButtonPlay;
        protected System.Web.UI.HtmlControls.HtmlGenericControl AttendSimPanel;

        /// <summary>
        /// Nothing shown here sets or reads Sim.
        /// </summary>
        protected HBAttendSim Sim { get; set; }

        #endregion

        #region INIT

        protected void Page_Load(object sender, EventArgs e)
        {
        }

        #endregion
}
