    /// <summary>
    /// Panels_Computer_Assistants_SetStoren_PopUpShutter class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class Panels_Computer_Assistants_SetStoren_PopUpShutter {
        
        /// <summary>
        /// UpdatePanelMain control.
        /// </summary>
        protected System.Web.UI.UpdatePanel UpdatePanelMain;
        
        /// <summary>
        /// ProcHeight control.
        /// </summary>
        protected System.Web.UI.WebControls.HiddenField ProcHeight;
        
        /// <summary>
        /// ProcLamPos control.
        /// </summary>
        protected System.Web.UI.WebControls.HiddenField ProcLamPos;
        
        /// <summary>
        /// HeightDisabled control.
        /// </summary>
        protected System.Web.UI.WebControls.HiddenField HeightDisabled;
        
        /// <summary>
        /// LamPosDisabled control.
        /// </summary>
        protected System.Web.UI.WebControls.HiddenField LamPosDisabled;
        
        /// <summary>
        /// LamPosManual control.
        /// </summary>
        protected System.Web.UI.WebControls.HiddenField LamPosManual;
        
        /// <summary>
        /// DivNormal control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivNormal;
        
        /// <summary>
        /// DivHeight control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivHeight;
        
        /// <summary>
        /// Slider control.
        /// </summary>
        protected global::ASP.usercontrols_slider_ascx Slider;
        
        /// <summary>
        /// DivLamPos control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLamPos;
        
        /// <summary>
        /// ButtonLamPos100 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonLamPos100;
        
        /// <summary>
        /// ButtonLamPos75 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonLamPos75;
        
        /// <summary>
        /// ButtonLamPos50 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonLamPos50;
        
        /// <summary>
        /// ButtonLamPos25 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonLamPos25;
        
        /// <summary>
        /// ButtonLamPos00 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonLamPos00;
        
        /// <summary>
        /// DivLamPosManual control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLamPosManual;
        
        /// <summary>
        /// ButtonLamPosManualUp control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonLamPosManualUp;
        
        /// <summary>
        /// ButtonLamPosManualDown control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonLamPosManualDown;
        
        /// <summary>
        /// DivMain control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMain;
        
        /// <summary>
        /// ButtonAuf control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonAuf;
        
        /// <summary>
        /// ButtonStop control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonStop;
        
        /// <summary>
        /// ButtonAb control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonAb;
        
        /// <summary>
        /// DivLamPosDownTilt control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLamPosDownTilt;
        
        /// <summary>
        /// ButtonDownTilt control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonDownTilt;
        
        /// <summary>
        /// DivForce1 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce1;
        
        /// <summary>
        /// DivForce1Text1 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce1Text1;
        
        /// <summary>
        /// DivForce1Text2 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce1Text2;
        
        /// <summary>
        /// ButtonUnlockForce1 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonUnlockForce1;
        
        /// <summary>
        /// DivForce2 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce2;
        
        /// <summary>
        /// DivForce2Text1 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce2Text1;
        
        /// <summary>
        /// DivForce2Text2 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce2Text2;
        
        /// <summary>
        /// ButtonUnlockForce2 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonUnlockForce2;
        
        /// <summary>
        /// DivForce3 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce3;
        
        /// <summary>
        /// DivForce3Text1 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce3Text1;
        
        /// <summary>
        /// DivForce3Text2 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce3Text2;
        
        /// <summary>
        /// ButtonUnlockForce3 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonUnlockForce3;
        
        /// <summary>
        /// DivForce4 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce4;
        
        /// <summary>
        /// DivForce4Text1 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce4Text1;
        
        /// <summary>
        /// DivForce4Text2 control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForce4Text2;
        
        /// <summary>
        /// ButtonUnlockForce4 control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonUnlockForce4;
        
        /// <summary>
        /// DivForced control.
        /// </summary>
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivForced;
        
        /// <summary>
        /// ButtonCfg control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonCfg;
        
        /// <summary>
        /// ButtonClose control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonClose;
        
        /// <summary>
        /// ButtonOk control.
        /// </summary>
        protected global::ASP.usercontrols_button_ascx ButtonOk;
    }
