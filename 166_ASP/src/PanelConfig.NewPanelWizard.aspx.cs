/*
 * Edits the auto-boot settings of a panel's configuration across a page's first load and its
 * postbacks. On first load, load_data reads the configuration named by the Status in Session and
 * fills the form from the registered behavior's X_auto_boot element, and the back and save URLs
 * are recorded. On Next, save_data runs update_auto_boot_config to copy the form into the
 * in-memory configuration, rebuilds X_auto_boot, replaces the package list, and then either writes
 * the configuration or records its history id in the Status. Back and Next redirect only to URLs
 * that is_local_url accepts and otherwise fall back to PanelData.aspx, while Advanced toggles the
 * hidden rows.
 */
using System;
using System.Configuration;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : System.Web.UI.Page
{
    /// <summary>
    /// These fields belong to the current request only. Each request loads them:
    /// from the Status object on first load, and from Session on postback.
    /// </summary>
    private int m_ma_panel;
    private int m_ma_status;
    /// <summary>
    /// Selects the behavior element in X_register_by_status. save_data replaces it partway through
    /// with the id returned by GetRegisteredData.
    /// </summary>
    private int m_ma_behavior;
    private int m_alias;
    private int m_ma_module;
    /// <summary>
    /// Decides whether update_auto_boot_config writes the weekday flags; only the pc and free pc
    /// types do.
    /// </summary>
    private int m_ma_type;

    /// <summary>
    /// Wires the three master-page buttons and restores per-request state. An unauthenticated
    /// request returns before any wiring, so no click handler is registered for it. First load
    /// needs the Status in Session and moves to PanelData.aspx without it. A postback instead reads
    /// the six ids back from Session.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {

        if (HttpContext.Current.User == null || !HttpContext.Current.User.Identity.IsAuthenticated) return;
        Master.AddButtonListener(BUTTON_BACK, "button_back_click");
        Master.AddButtonListener(BUTTON_NEXT, "button_next_click");
        Master.AddButtonListener(BUTTON_ADVANCED, "button_advanced_click");

        if (!IsPostBack)
        {
            if (Session[NewPanel.SESSION_CURRENT] == null)
            {
                Server.Transfer("PanelData.aspx");
                return ;
            }

            Status status = (Status)Session[NewPanel.SESSION_CURRENT];

            // The -1 values are placeholders: load_data overwrites all six ids, five from the
            // Status and the behavior id through GetRegisteredData.
            m_ma_panel = -1;
            m_ma_status = status.ma_status;
            m_alias = -1;
            m_ma_module = -1;
            m_ma_type = -1;
            m_ma_behavior = -1;
            
            // The result is not checked, because load_data only ever returns true; its failures
            // surface as exceptions.
            load_data(); 
            
            // Establece la BackUrl y la SaveUrl
            if (Request["back_url"] != null)
            {
                // The request's back_url value goes to StateBack, which save_data uses to choose
                // between writing and recording, and to Session, which button_back_click reads.
                StateBack = Request["back_url"].ToString();
                Session[NewPanel.SESSION_BACK] = StateBack;
            }
            else
                StateBack = null;
            if (Request["save_url"] != null)
            {
                // button_next_click later overwrites this Session entry with PanelConfig.aspx and
                // redirects using StateSave itself.
                StateSave  = Request["save_url"].ToString();
                Session[NewPanel.SESSION_SAVE] = StateSave ;
            }
            else
                StateSave = null;

        }
        else
        {
            // Each key must hold a boxed int; a missing entry makes the unboxing cast throw
            // NullReferenceException.
            m_ma_panel = (int)Session["ConfigPanelData.PanelConfig.ma_panel"];
            m_ma_status = (int)Session["ConfigPanelData.PanelConfig.ma_status"];
            m_ma_behavior = (int)Session["ConfigPanelData.PanelConfig.ma_behavior"];
            m_alias = (int)Session["ConfigPanelData.PanelConfig.alias"];
            m_ma_module = (int)Session["ConfigPanelData.PanelConfig.ma_module"];
            m_ma_type = (int)Session["ConfigPanelData.PanelConfig.ma_type"];
        }
    }

    /// <summary>
    /// Each button property keeps two hidden fields in step: the getter reads the __ field, and the
    /// setter writes the same text to both.
    /// </summary>
    public string ButtonAdvanced
    {
        get { return __ButtonAdvanced.Value; }
        set
        {
            __ButtonAdvanced.Value = value;
            button_adv.Value = value;
        }
    }
    public string ButtonBack
    {
        get { return __ButtonBack.Value; }
        set
        {
            __ButtonBack.Value = value;
            button_back.Value = value;
        }
    }
    public string ButtonNext
    {
        get { return __ButtonNext.Value; }
        set
        {
            __ButtonNext.Value = value;
            button_next.Value = value;
        }
    }

    /// <summary>
    /// Redirects to the back URL recorded on first load when is_local_url accepts it, otherwise to
    /// PanelData.aspx. Nothing is saved. For example, a stored value starting with two slashes
    /// fails the check and leads to PanelData.aspx.
    /// </summary>
    protected void button_back_click(object sender, System.EventArgs e)
    {
        if (Session[NewPanel.SESSION_BACK] != null && is_local_url(Session[NewPanel.SESSION_BACK].ToString())) 
			Response.Redirect(Session[NewPanel.SESSION_BACK].ToString());
		else
			Response.Redirect("PanelData.aspx");
	}

    /// <summary>
    /// Returns true for a relative URL, or for an absolute http or https URL whose host equals this
    /// request's host, compared without regard to case. Null or empty gives false. Values starting
    /// with //, /\ or \ are refused before parsing. A ftp URL on the same host gives false because
    /// of its scheme.
    /// </summary>
    private bool is_local_url(string url)
    {
        if (string.IsNullOrEmpty(url)) return false;
        if (url.StartsWith("//") || url.StartsWith("/\\") || url.StartsWith("\\")) return false;
        Uri uri;
        if (!Uri.TryCreate(url, UriKind.RelativeOrAbsolute, out uri)) return false;
        // A relative URI has no scheme or host to compare, so it is accepted once it parses.
        if (!uri.IsAbsoluteUri) return true;
        return (uri.Scheme == Uri.UriSchemeHttp || uri.Scheme == Uri.UriSchemeHttps)
            && string.Equals(uri.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase);
    }
	
    /// <summary>
    /// Saves first and stays on the page when save_data returns false, so its error message can
    /// show. On success it redirects to StateSave. A null StateSave fails is_local_url and leads to
    /// PanelData.aspx.
    /// </summary>
    protected void button_next_click(object sender, System.EventArgs e)
    {
        
        if (!save_data()) return;
                    
        Session[NewPanel.SESSION_SAVE] = "PanelConfig.aspx";
        if (is_local_url(StateSave))
            Response.Redirect(StateSave);
        else
            Response.Redirect("PanelData.aspx");
    }

    /// <summary>
    /// Uses tr_advanced's display entry as the only record of whether the section is open, where
    /// inline means open. Opening shows tr_advanced, tr_advanced_security and tr_advanced_links and
    /// hides tr_advanced_header; closing does the reverse. Any other value, including the initial
    /// none, counts as closed, so the first click opens the section.
    /// </summary>
    protected void button_advanced_click(object sender, System.EventArgs e)
    {
                
        bool advanced_visible = (this.tr_advanced.Style["display"] == "inline");

        if (advanced_visible)
        {
            this.tr_advanced.Style["display"] = "none";
            this.tr_advanced_security.Style["display"] = "none";
            this.tr_advanced_header.Style["display"] = "inline";
            this.tr_advanced_links.Style["display"] = "none";
        }
        else
        {
            this.tr_advanced.Style["display"] = "inline";
            this.tr_advanced_security.Style["display"] = "inline";
            this.tr_advanced_header.Style["display"] = "none";
            this.tr_advanced_links.Style["display"] = "inline";
        }

    }
	
    /// <summary>
    /// Reads the configuration version named by status.current_config into m_X_configuration, asks
    /// GetRegisteredData for the behavior of this panel and status, and fills every auto-boot
    /// control from that behavior's X_auto_boot element. A missing behavior or X_auto_boot element
    /// throws, because FirstOrDefault and Element return null.
    /// </summary>
    private bool load_data()
    {
        XElement behavior;
        XElement auto_boot;
        
        Status status = (Status)Session[NewPanel.SESSION_CURRENT];
        Configuration conf = new Configuration();

        m_ma_panel = status.ma_panel;
        m_alias = status.ma_alias;
        m_ma_module = status.ma_module;
        m_ma_type = status.ma_type;
        m_ma_status = status.ma_status;
        
        conf.Read(m_ma_panel, status.current_config, out this.m_X_configuration);

        // Shows the status id and text joined by a dash; for example, id 3 with text Active shows
        // 3-Active.
        this.LabelStatus.Text = this.m_X_configuration.ma_status + "-" + m_X_configuration.st_status;
        // When edit_config is present in Session, the configuration's own status id replaces the
        // Status one, so the behavior lookup below follows the configuration.
        if (Session["edit_config"] != null)
        {
            this.LabelConfiguration.Text = DB.GetLiteral(11865);
            m_ma_status = this.m_X_configuration.ma_status;
        }
        else this.LabelConfiguration.Text = DB.GetLiteral(11866); //configuración actual


        XElement status_registered;
        conf.GetRegisteredData(m_ma_panel, m_ma_status, out m_ma_behavior, out status_registered);


        behavior = this.m_X_configuration.X_register_by_status.
                    Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                    FirstOrDefault();
        auto_boot = behavior.Element("X_auto_boot");
      
        // INHERITED selects item 1 whatever boot holds. Otherwise boot, cast to bool, must exist
        // and be true or false, and selects 2 for true and 0 for false.
        if ((string)auto_boot.Attribute("default") == "INHERITED")
            this.ListBoxAutoBoot.SelectedValue = "1";
        else
            //si boot==true then boot=yes
            this.ListBoxAutoBoot.SelectedValue = ((bool)auto_boot.Attribute("boot")) ? "2" : "0"; 
		// A day box is checked only when its attribute is exactly the string true; a missing
		// attribute, or True with a capital T, leaves it unchecked.
		if ( (string)auto_boot.Attribute("sunday") == "true" ){
                this.CheckBoxAutoBootSunday.Checked = true;
        }else{
            this.CheckBoxAutoBootSunday.Checked = false;
        }
		
        if ((string)auto_boot.Attribute("monday") == "true")
        {
            this.CheckBoxAutoBootMonday.Checked = true;
        }
        else
        {
            this.CheckBoxAutoBootMonday.Checked = false;
        }
		
        if ((string)auto_boot.Attribute("tuesday") == "true")
        { 
            this.CheckBoxAutoBootTuesday.Checked = true;
        }
        else
        { 
            this.CheckBoxAutoBootTuesday.Checked = false;
        }
		
        if ((string)auto_boot.Attribute("wednesday") == "true")
        {
            this.CheckBoxAutoBootWednesday.Checked = true;
        }
        else
        {
            this.CheckBoxAutoBootWednesday.Checked = false;
        }
		
        if ((string)auto_boot.Attribute("thursday") == "true")
        {
            this.CheckBoxAutoBootThursday.Checked = true;
        }
        else
        {
            this.CheckBoxAutoBootThursday.Checked = false;
        }
        if ((string)auto_boot.Attribute("friday") == "true")
        {
            this.CheckBoxAutoBootFriday.Checked = true;
        }
        else
        {
            this.CheckBoxAutoBootFriday.Checked = false;
        }
        if ((string)auto_boot.Attribute("saturday") == "true")
        {
            this.CheckBoxAutoBootSaturday.Checked = true;
        }
        else
        {
            this.CheckBoxAutoBootSaturday.Checked = false;
        }
        
        // A missing attribute gives null here, and the box then shows empty text.
        this.TextBoxAutoBootHour.Text = ((string)auto_boot.Attribute("hour"));
        this.TextBoxAutoBootMaxMemo.Text = ((string)auto_boot.Attribute("max_memo"));
        this.TextBoxAutoBootMaxCpu.Text = ((string)auto_boot.Attribute("max_cpu_percent"));
        return true;
    }


    /// <summary>
    /// Copies the form into m_X_configuration, rebuilds the behavior's X_auto_boot and the package
    /// list, then persists the result. Returns false after a validation error or a failed write,
    /// which keeps the user on the page. It needs StateBack, m_ma_panel and m_ma_status as restored
    /// by Page_Load.
    /// </summary>
    private bool save_data()
    {
        XElement behavior;
        XElement auto_boot_new;
        Configuration conf = new Configuration();
        
        // Without a back URL, the configuration is read again by its history id before it is
        // edited.
        if (StateBack == null)
        {
            conf.Read(m_ma_panel, this.m_X_configuration.id_history, out m_X_configuration);
        }

         // A message left in Session by the previous failed update_auto_boot_config run is shown
         // now and then cleared, so it appears once.
         if (Session["ERROR"] != null) { 
                this.ErrorMessage = (string)Session["ERROR"];
         }
         Session["ERROR"] = null;
         // If ShowError is set after the form is copied, the save stops before anything is rebuilt
         // or written.
         update_auto_boot_config();
         if (ShowError ) return false;
         
         behavior = this.m_X_configuration.X_register_by_status.Element(DB.SetAttributeId("ma_behavior", m_ma_behavior));
        
         // Starts from a copy of the old element's first attribute; because that attribute already
         // has a parent, adding it makes a new attribute. A named attribute set below replaces it
         // if the names match.
         auto_boot_new = new XElement("X_auto_boot", behavior.Element("X_auto_boot").FirstAttribute);
        // Reassigns m_ma_behavior from the registered data. The attributes below still come from
        // the edited behavior element.
        XElement status_registered;
        conf.GetRegisteredData(m_ma_panel, m_ma_status, out m_ma_behavior, out status_registered);
   
        // default, max_memo, max_cpu_percent and hour are read through Value, so each must exist
        // or this throws. boot and the day values use a string cast, and a null value leaves that
        // attribute absent.
        auto_boot_new.SetAttributeValue("default", behavior.Element("X_auto_boot").Attribute("default").Value);
        auto_boot_new.SetAttributeValue("boot", (string)behavior.Element("X_auto_boot").Attribute("boot"));
        auto_boot_new.SetAttributeValue("sunday", (string)behavior.Element("X_auto_boot").Attribute("sunday"));
        auto_boot_new.SetAttributeValue("monday", (string)behavior.Element("X_auto_boot").Attribute("monday"));
        auto_boot_new.SetAttributeValue("tuesday", (string)behavior.Element("X_auto_boot").Attribute("tuesday"));
        auto_boot_new.SetAttributeValue("wednesday", (string)behavior.Element("X_auto_boot").Attribute("wednesday"));
        auto_boot_new.SetAttributeValue("thursday", (string)behavior.Element("X_auto_boot").Attribute("thursday"));
        auto_boot_new.SetAttributeValue("friday", (string)behavior.Element("X_auto_boot").Attribute("friday"));
        auto_boot_new.SetAttributeValue("saturday", (string)behavior.Element("X_auto_boot").Attribute("saturday"));
        
        auto_boot_new.SetAttributeValue("max_memo", behavior.Element("X_auto_boot").Attribute("max_memo").Value);
        auto_boot_new.SetAttributeValue("max_cpu_percent", behavior.Element("X_auto_boot").Attribute("max_cpu_percent").Value);
        auto_boot_new.SetAttributeValue("hour", behavior.Element("X_auto_boot").Attribute("hour").Value);

        //borro el elemento que quiero modificar.
        behavior = this.m_X_configuration.X_register_by_status.
                    Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                    First();
        // First throws if no behavior matches the possibly reassigned m_ma_behavior. The old
        // X_auto_boot there is removed and the rebuilt one is appended as the last child.
        behavior.Element("X_auto_boot").Remove();
        behavior.Add(auto_boot_new);

        // The ma_behavior child is created when missing, so the SetValue below always has a
        // target.
        if (behavior.Element("ma_behavior") == null)
        {
            behavior.Add(new XElement("ma_behavior"));
        }

        behavior.Element("ma_behavior").SetValue(m_ma_behavior);

        //mis tocho con los datos del status
        XElement X_status = this.m_X_configuration.X_register_by_status.
            Element(DB.SetAttributeId("ma_status", m_ma_status));
        // The status element must already have a ma_behavior child; it receives the same id so
        // that status and behavior agree.
        X_status.Element("ma_behavior").SetValue(m_ma_behavior);
        
        // Borrar paquetes innecesarios y añadir nuevos
        XElement[] X_packages = Misc_XML.GetRegisteredPackages(m_ma_panel, m_ma_module, m_ma_behavior, (int)Session["ma_user"]);
        
        // The package list is replaced wholesale with the packages registered for this panel,
        // module, behavior and user; Session ma_user must hold a boxed int.
        XElement X_new_packages = new XElement("X_soft_packages");
        foreach (XElement X_package in X_packages)
        {
            X_new_packages.Add(X_package);
        }

        // An X_soft_packages element must already exist. Removal happens before adding, so exactly
        // one remains afterwards.
        this.m_X_configuration.X_register_by_panel.Element("X_soft_packages").Remove();
        this.m_X_configuration.X_register_by_panel.Add(X_new_packages);

        string id_result;
        
        Status status = (Status)Session[NewPanel.SESSION_CURRENT];
        
        // With no back URL, the configuration is written under the Status user, and a failed write
        // returns false with an error message. With a back URL, only status.current_config takes
        // the history id.
        if (StateBack == null)
        {
            if (!conf.write(m_ma_panel, status.ma_user, this.m_X_configuration, out id_result))
            {
                this.ErrorMessage = DB.GetLiteral(10136); //ERROR al guardar configuración.
                return false;
            }
        }
        else
        {
            status.current_config = this.m_X_configuration.id_history;
        }

        return true;
    }
    
    /// <summary>
    /// Copies the CPU and memory limits, the boot choice and, for the pc and free pc types, the day
    /// flags into the current behavior's X_auto_boot. The two numbers are checked in separate try
    /// blocks, so both errors can be collected in one pass. The boot and day updates still run when
    /// a number fails.
    /// </summary>
    private void update_auto_boot_config()
    {
        
        if (ShowError ) return ;
        
        this.error_weblabel2.Text = "";
        this.error_weblabel.Text = "";
        bool errorConfig = false;

        try
        {
            // A blank box keeps the stored value and puts it back in the box. Otherwise the text
            // must parse as an int, so abc or an out-of-range number lands in the catch.
            if (this.TextBoxAutoBootMaxCpu.Text.Trim() != "")
            {
                int maxCpuPercent = Convert.ToInt32(this.TextBoxAutoBootMaxCpu.Text);
                // Both bounds are inclusive: 0 and 100 pass, while 101 or -5 throw and are
                // reported the same way as a parse error.
                if (maxCpuPercent < 0 || maxCpuPercent > 100) throw new Exception("El valor debe estar entre 0 y 100");
                // When the attribute is absent, SetAttributeValue adds it; otherwise its Value is
                // overwritten. Either way the attribute ends up holding the new number.
                if (this.m_X_configuration.X_register_by_status.
                     Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                     FirstOrDefault().Element("X_auto_boot").Attribute("max_cpu_percent") == null)
                {
                    this.m_X_configuration.X_register_by_status.
                    Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                    FirstOrDefault().Element("X_auto_boot").SetAttributeValue("max_cpu_percent", maxCpuPercent);
                }
                else
                {
                    this.m_X_configuration.X_register_by_status.
                        Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                        FirstOrDefault().Element("X_auto_boot").Attribute("max_cpu_percent").Value = maxCpuPercent.ToString();
                }
            }
            else
            {
                this.TextBoxAutoBootMaxCpu.Text = ((string)this.m_X_configuration.X_register_by_status.
                    Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                    FirstOrDefault().Element("X_auto_boot").Attribute("max_cpu_percent"));
            }
        }
        catch (Exception e)
        {
            errorConfig = true;
            // The message is formatted from a literal fetched by id, with the exception text as
            // its argument. The memory block appends with += so that both errors show.
            this.error_weblabel.Text = string.Format(DB.GetLiteral(11867), e.Message);
        }

        try
        {
            if (this.TextBoxAutoBootMaxMemo.Text.Trim() != "")
            {
                int maxMemo = Convert.ToInt32(this.TextBoxAutoBootMaxMemo.Text);
                // Zero is allowed; only negative values are refused, with no upper limit beyond
                // the int range.
                if (maxMemo < 0) throw new Exception("El valor la memoria no puede ser negativo");
               
                if (this.m_X_configuration.X_register_by_status.
                     Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                     FirstOrDefault().Element("X_auto_boot").Attribute("max_memo") == null)
                {
                    this.m_X_configuration.X_register_by_status.
                    Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                    FirstOrDefault().Element("X_auto_boot").SetAttributeValue("max_memo", maxMemo);
                }
                else
                {
                    this.m_X_configuration.X_register_by_status.
                        Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                        FirstOrDefault().Element("X_auto_boot").Attribute("max_memo").Value = maxMemo.ToString();
                }
                
            }
            else
            {
                this.TextBoxAutoBootMaxMemo.Text = ((string)this.m_X_configuration.X_register_by_status.
                    Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).FirstOrDefault().Element("X_auto_boot")
                    .Attribute("max_memo"));
                
            }
        }
        catch (Exception e)
        {
            errorConfig = true;
            this.error_weblabel.Text += string.Format(DB.GetLiteral(11868), e.Message);
        }

        // Value 2 writes true and NO_INHERITED, 1 writes false and INHERITED, and 0 writes false
        // and NO_INHERITED. Any other value, such as empty when nothing is selected, leaves both
        // attributes untouched. boot and default must already exist.
        if (this.ListBoxAutoBoot.SelectedValue == "2")
        {
            this.m_X_configuration.X_register_by_status.
                Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                FirstOrDefault().Element("X_auto_boot").Attribute("boot").Value = "true";
            this.m_X_configuration.X_register_by_status.
                Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                FirstOrDefault().Element("X_auto_boot").Attribute("default").Value = "NO_INHERITED";
        }else
        if (this.ListBoxAutoBoot.SelectedValue == "1")
        {
            this.m_X_configuration.X_register_by_status.
                Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                FirstOrDefault().Element("X_auto_boot").Attribute("boot").Value = "false";
            this.m_X_configuration.X_register_by_status.
                Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                FirstOrDefault().Element("X_auto_boot").Attribute("default").Value = "INHERITED";
        }else
        if (this.ListBoxAutoBoot.SelectedValue == "0") 
        {
            this.m_X_configuration.X_register_by_status.
                Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                FirstOrDefault().Element("X_auto_boot").Attribute("boot").Value = "false";
            this.m_X_configuration.X_register_by_status.
                Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
                FirstOrDefault().Element("X_auto_boot").Attribute("default").Value = "NO_INHERITED";
        }

		// For other panel types, the stored days stay as they were whatever the boxes show.
		if ( m_ma_type == DB.ma_type_pc 
			|| m_ma_type == DB.ma_type_free_pc ){
        
			// Each day attribute is cast to bool, so it must exist and hold true or false. It is
			// rewritten only when it differs from the box; for example, stored false with the box
			// checked writes true.
			if (this.CheckBoxAutoBootSunday.Checked != (bool)this.m_X_configuration.X_register_by_status.
					Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
					FirstOrDefault().Element("X_auto_boot").Attribute("sunday")) {
				if (this.CheckBoxAutoBootSunday.Checked) {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("sunday", "true");
				} else {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("sunday", "false");
				}
			}
			if (this.CheckBoxAutoBootMonday.Checked != (bool)this.m_X_configuration.X_register_by_status.
					Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
					FirstOrDefault().Element("X_auto_boot").Attribute("monday")) {
				if (this.CheckBoxAutoBootMonday.Checked) {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("monday", "true");
				} else {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("monday", "false");
				}
			}
			if (this.CheckBoxAutoBootTuesday.Checked != (bool)this.m_X_configuration.X_register_by_status.
					Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
					FirstOrDefault().Element("X_auto_boot").Attribute("tuesday")) {
				if (this.CheckBoxAutoBootTuesday.Checked) {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("tuesday", "true");
				} else {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("tuesday", "false");
				}
			}
			if (this.CheckBoxAutoBootWednesday.Checked != (bool)this.m_X_configuration.X_register_by_status.
					Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
					FirstOrDefault().Element("X_auto_boot").Attribute("wednesday")) {
				if (this.CheckBoxAutoBootWednesday.Checked) {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("wednesday", "true");
				} else {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("wednesday", "false");
				}
			}
			if (this.CheckBoxAutoBootThursday.Checked != (bool)this.m_X_configuration.X_register_by_status.
					Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
					FirstOrDefault().Element("X_auto_boot").Attribute("thursday")) {
				if (this.CheckBoxAutoBootThursday.Checked) {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("thursday", "true");
				} else {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("thursday", "false");
				}
			}
			if (this.CheckBoxAutoBootFriday.Checked != (bool)this.m_X_configuration.X_register_by_status.
					Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
					FirstOrDefault().Element("X_auto_boot").Attribute("friday")) {
				if (this.CheckBoxAutoBootFriday.Checked) {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("friday", "true");
				} else {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("friday", "false");
				}
			}
			if (this.CheckBoxAutoBootSaturday.Checked != (bool)this.m_X_configuration.X_register_by_status.
					Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
					FirstOrDefault().Element("X_auto_boot").Attribute("saturday")) {
				if (this.CheckBoxAutoBootSaturday.Checked) {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("saturday", "true");
				} else {
					this.m_X_configuration.X_register_by_status.
						Elements(DB.SetAttributeId("ma_behavior", m_ma_behavior)).
						FirstOrDefault().Element("X_auto_boot").SetAttributeValue("saturday", "false");
				}
			}
		}

        // ErrorMessage combines both labels, which were cleared at the start, so it is empty when
        // no error occurred.
        this.ErrorMessage = this.error_weblabel.Text + this.error_weblabel2.Text;
        // On an error, the message is also stored in Session, where the next save_data call picks
        // it up.
        if (errorConfig)
        {
            //Guardar la informacion teclada y retornar
            Session["ERROR"] = ErrorMessage;
            return;
        }
    }

	
}
