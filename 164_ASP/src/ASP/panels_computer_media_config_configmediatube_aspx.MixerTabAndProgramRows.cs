/*
 * Assembles part of a media configuration page's control tree: a mixer tab whose content is a
 * column of rows, and a series of program rows that each wrap one program-edit control. Each row
 * or editor builder gets its control from HttpRuntime.WebObjectActivator when one is registered,
 * or from the parameterless constructor otherwise. It then stores the control in a page field,
 * attaches a CompiledTemplateBuilder where the control has content, calls InitializeAsUserControl
 * with this.Page, and sets the ID and captions. The content methods run only when a row or tab
 * instantiates its template. They add whitespace literals and inner controls through
 * IParserAccessor in markup order, so the inner controls' page fields are filled only once that
 * template has run. Captions are looked up by key in the global "Resource" resource class.
 */
namespace ASP {
  using System;
  using System.Web;
  using System.Web.Security;
  using System.Web.UI;
  using System.Web.UI.WebControls;
  using System.Web.UI.WebControls.WebParts;
  using System.Web.UI.HtmlControls;
  using System.Resources;
  using Resources;

  public partial class panels_computer_media_config_configmediatube_aspx : global::Panels_Computer_Media_Config_ConfigMediaTube, System.Web.IHttpHandler {

    /// <summary>
    /// Builds the mixer row that leads to the mixer configuration. DebuggerNonUserCode makes
    /// debuggers step over it by default. Its content is __BuildControl__control62, wrapped in a
    /// CompiledTemplateBuilder, so that method runs only when the row instantiates its template,
    /// not during this call. The title is the localised CONFIG_MIXER_CONFIGURATION string.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMixerGotoConfig() {
      // Declared without a value because one of the two branches below always assigns it before
      // use.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      // A registered activator lets an IServiceProvider construct the control, for example to
      // inject dependencies. If the provider returns another type, the cast throws
      // InvalidCastException. If it returns null, null flows into the page field and the first
      // member access after it throws NullReferenceException.
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          // Fallback when no activator is registered: a plain instance through the parameterless
          // constructor.
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // The page field is set before the control is configured, so page code can reach the row
      // through ConfigRowMixerGotoConfig. Each call stores a fresh instance and replaces any
      // earlier one. Next, the Content template is attached and the control is initialised against
      // this.Page, and only then are its ID and Title set.
      this.ConfigRowMixerGotoConfig = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control62);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is the name the control carries in its naming container and the basis of its
      // UniqueID. The Title comes from Convert.ToString on the resource object using the current
      // culture. A null resource value becomes an empty string, so a null lookup result gives a
      // blank title and no exception at this point.
      __ctrl.ID =  "ConfigRowMixerGotoConfig" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MIXER_CONFIGURATION"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returns the control unattached. The caller, __BuildControl__control46, adds it to its
      // container with AddParsedSubObject.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the mixer tab. It places six rows in this order: path, volume, balance,
    /// tone, power and goto-config. Through base Control.AddParsedSubObject, which appends to
    /// Controls, an empty container ends with 13 children: literal, row, literal, and so on, with
    /// the path row at index 1, the goto-config row at index 11 and a closing literal at index 12.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control46(global::System.Web.UI.Control __ctrl) {
        // Every Control implements IParserAccessor, so the cast holds for any container. Children
        // are added the way the page parser adds them, and the container's own override of
        // AddParsedSubObject, if it has one, decides where they go.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // A literal that reproduces the markup's line break and indentation. It renders as plain
        // text, so dropping it changes only the whitespace in the HTML output.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        
        // The inner row builders are called from inside the template. ConfigRowMixerPath and the
        // other mixer row fields stay unset until the tab has instantiated this template.
        global::usercontrols_config_configrowcontrol_ascx __ctrl1 = this.__BuildControlConfigRowMixerPath();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        
        // Added right after the path row, so the volume row renders second. Changing the order of
        // these blocks changes the order of the rows on the page.
        global::usercontrols_config_configrowcontrol_ascx __ctrl2 = this.__BuildControlConfigRowMixerVolume();
        __parser.AddParsedSubObject(__ctrl2);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        
        // Third row. Each call builds a new instance, so instantiating the template twice would
        // leave the field pointing at the second balance row.
        global::usercontrols_config_configrowcontrol_ascx __ctrl3 = this.__BuildControlConfigRowMixerBalance();
        __parser.AddParsedSubObject(__ctrl3);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        
        // Fourth row. The same pattern applies: build the row, add it to the container, then add a
        // separating literal.
        global::usercontrols_config_configrowcontrol_ascx __ctrl4 = this.__BuildControlConfigRowMixerTone();
        __parser.AddParsedSubObject(__ctrl4);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        
        // Fifth row, placed before the goto-config row.
        global::usercontrols_config_configrowcontrol_ascx __ctrl5 = this.__BuildControlConfigRowMixerPower();
        __parser.AddParsedSubObject(__ctrl5);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        
        // Built last, so it renders at the bottom of the tab. Building it also sets
        // ConfigRowMixerGotoConfig, as the builder above does.
        global::usercontrols_config_configrowcontrol_ascx __ctrl6 = this.__BuildControlConfigRowMixerGotoConfig();
        __parser.AddParsedSubObject(__ctrl6);
        // The closing literal has shallower indentation than the separators, matching the markup
        // where the tab's content ends.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
    }

    /// <summary>
    /// Builds the mixer tab. Its Content is __BuildControl__control46, so none of the six mixer
    /// rows exist when this method returns; they are created when the tab instantiates its
    /// template. The tab caption comes from the CONFIG_MEDIATUBE_MIXER resource entry.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabMixer() {
      // Assigned on exactly one of the two branches below.
      global::usercontrols_config_configtabcontrol_ascx __ctrl;
      // The same activator-or-constructor choice as for the rows. A null from the provider is not
      // caught here.
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configtabcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configtabcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configtabcontrol_ascx();
      }
      // Stores the tab in ConfigTabMixer before configuring it. The Content template and the page
      // initialisation are set next, before the ID and Tab caption.
      this.ConfigTabMixer = __ctrl;
      ((global::UserControls_Config_ConfigTabControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control46);
      ((global::UserControls_Config_ConfigTabControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The tab's ID matches its field name. The Tab caption goes through Convert.ToString, so a
      // null resource value yields an empty caption.
      __ctrl.ID =  "ConfigTabMixer" ; 
      ((global::UserControls_Config_ConfigTabControl)(__ctrl)).Tab =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Handed back unattached, for the caller to place in the tree.
      return __ctrl;
    }

    /// <summary>
    /// Builds the editor for the play program. Unlike the row and tab controls, it gets no Content
    /// template, only an ID and a Desc string. Desc is set to the fixed literal "Prg_Play" as it
    /// stands, with no lookup or check.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditPlay() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      // Uses the activator when one is registered, otherwise the constructor. This is the same
      // choice made for rows and tabs.
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // PrgEditPlay is set only when __BuildControl__control64 runs, because that template is the
      // only caller shown.
      this.PrgEditPlay = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set after InitializeAsUserControl, followed by Desc.
      __ctrl.ID =  "PrgEditPlay" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_Play" ; 
      // Returned for __BuildControl__control64 to add to the play row's container.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the play row. Through base Control.AddParsedSubObject, an empty
    /// container ends with three children: a literal, PrgEditPlay at index 1, and a closing
    /// literal.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control64(global::System.Web.UI.Control __ctrl) {
        // Any Control implements IParserAccessor, so this cast holds for whatever container the
        // row passes in.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace whose indentation is deeper than the closing literal, mirroring
        // nested markup.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // The editor is built inside the template. Each instantiation creates a new editor and
        // overwrites PrgEditPlay.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditPlay();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    /// <summary>
    /// Builds the row for the program on play. Its content template __BuildControl__control64
    /// supplies the PrgEditPlay editor. The title and subtitle come from the
    /// CONFIG_MEDIATUBE_PROGRAM_ON_PLAY and CONFIG_MEDIATUBE_PROGRAM_ON_PLAY_DESC entries.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgPlay() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgPlay before the template is attached and the control is initialised.
      this.ConfigRowPrgPlay = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control64);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // Title and Subtitle are each converted with Convert.ToString under the current culture, so
      // a null resource value becomes an empty string.
      __ctrl.ID =  "ConfigRowPrgPlay" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_PLAY"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_PLAY_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned unattached, for the caller to add.
      return __ctrl;
    }

    /// <summary>
    /// Builds the stop-program editor. It has the same shape as the play editor, with Desc set to
    /// "Prg_Stop".
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditStop() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditStop when __BuildControl__control65 runs.
      this.PrgEditStop = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set before Desc, and both come after InitializeAsUserControl.
      __ctrl.ID =  "PrgEditStop" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_Stop" ; 
      // Returned for the stop row's template to add.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the stop row: a literal, PrgEditStop, then a literal. With base
    /// AddParsedSubObject, the editor sits at index 1 of an empty container.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control65(global::System.Web.UI.Control __ctrl) {
        // IParserAccessor gives the container parser-style child insertion.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Whitespace that only shapes the rendered HTML.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // The editor is created here, so PrgEditStop exists only after the stop row instantiates
        // this template.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditStop();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    /// <summary>
    /// Builds the row for the program on stop. Its content is __BuildControl__control65, and its
    /// captions come from the CONFIG_MEDIATUBE_PROGRAM_ON_STOP and
    /// CONFIG_MEDIATUBE_PROGRAM_ON_STOP_DESC entries.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgStop() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgStop. Each call replaces the previous instance.
      this.ConfigRowPrgStop = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control65);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set after initialisation. The captions follow, each turning a null resource
      // value into an empty string.
      __ctrl.ID =  "ConfigRowPrgStop" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_STOP"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_STOP_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned for the caller to place in the tree.
      return __ctrl;
    }

    /// <summary>
    /// Builds the radio-program editor, with Desc set to "Prg_Radio" and no Content template.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditRadio() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditRadio when __BuildControl__control66 runs.
      this.PrgEditRadio = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set first, then Desc.
      __ctrl.ID =  "PrgEditRadio" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_Radio" ; 
      // Returned for the radio row's template.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the radio row. It adds three children in order: a literal, PrgEditRadio
    /// and a literal.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control66(global::System.Web.UI.Control __ctrl) {
        // Casts the container to IParserAccessor for parser-style insertion.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace before the editor.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // The editor is built per instantiation, so a second instantiation would replace
        // PrgEditRadio with a new control.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditRadio();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    /// <summary>
    /// Builds the row for the program on radio. Its content is __BuildControl__control66, and its
    /// captions come from the CONFIG_MEDIATUBE_PROGRAM_ON_RADIO and
    /// CONFIG_MEDIATUBE_PROGRAM_ON_RADIO_DESC entries.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgRadio() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgRadio before the template is attached and the control is
      // initialised.
      this.ConfigRowPrgRadio = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control66);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set after InitializeAsUserControl. The captions use the current culture for
      // conversion.
      __ctrl.ID =  "ConfigRowPrgRadio" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_RADIO"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_RADIO_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned unattached.
      return __ctrl;
    }

    /// <summary>
    /// Builds the jukebox-program editor, with Desc set to "Prg_Jukebox".
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditJukebox() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditJukebox when __BuildControl__control67 runs.
      this.PrgEditJukebox = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set first, then Desc.
      __ctrl.ID =  "PrgEditJukebox" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_Jukebox" ; 
      // Returned for the jukebox row's template.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the jukebox row: a literal, PrgEditJukebox, then a literal.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control67(global::System.Web.UI.Control __ctrl) {
        // Casts the container to IParserAccessor, as in every template here.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace before the editor.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // Created only when the jukebox row instantiates this template.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditJukebox();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    /// <summary>
    /// Builds the jukebox row. Its title and subtitle keys are CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC
    /// and CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC_DESC, not keys built from the jukebox field name, so
    /// renaming the field does not affect the captions.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgJukebox() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgJukebox, and the content template is __BuildControl__control67.
      this.ConfigRowPrgJukebox = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control67);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set after initialisation. A null caption value becomes an empty string.
      __ctrl.ID =  "ConfigRowPrgJukebox" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_ON_MUSIC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned for the caller to add.
      return __ctrl;
    }

    /// <summary>
    /// Builds the balance-parameter editor, with Desc set to "Prg_ParBalance". The balance, bass,
    /// middle and trebles editors all take a Desc that begins with "Prg_Par".
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditBalance() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditBalance when __BuildControl__control68 runs.
      this.PrgEditBalance = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set first, then Desc.
      __ctrl.ID =  "PrgEditBalance" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_ParBalance" ; 
      // Returned for the balance row's template.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the balance row, which adds PrgEditBalance between two whitespace
    /// literals.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control68(global::System.Web.UI.Control __ctrl) {
        // Casts the container to IParserAccessor for parser-style insertion.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace before the editor.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // The editor is built here, inside the template.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditBalance();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    /// <summary>
    /// Builds the balance row. Its subtitle key CONFIG_MEDIATUBE_PROGRAM_PARAMETER_DESC is shared
    /// with the bass, middle and trebles rows, so editing that one resource entry changes the
    /// subtitle of all four rows.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgBalance() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgBalance, and the content template is __BuildControl__control68.
      this.ConfigRowPrgBalance = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control68);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The title comes from CONFIG_MEDIATUBE_PROGRAM_BALANCE, and the subtitle is the shared
      // parameter description.
      __ctrl.ID =  "ConfigRowPrgBalance" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_BALANCE"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_PARAMETER_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned unattached.
      return __ctrl;
    }

    /// <summary>
    /// Builds the bass-parameter editor, with Desc set to "Prg_ParBass".
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditBass() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditBass when __BuildControl__control69 runs.
      this.PrgEditBass = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set first, then Desc.
      __ctrl.ID =  "PrgEditBass" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_ParBass" ; 
      // Returned for the bass row's template.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the bass row: a literal, PrgEditBass, then a literal.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control69(global::System.Web.UI.Control __ctrl) {
        // Casts the container to IParserAccessor for parser-style insertion.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace before the editor.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // PrgEditBass is created only when this template runs.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditBass();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    /// <summary>
    /// Builds the bass row. Its title key is CONFIG_MEDIATUBE_PROGRAM_BASE and its subtitle is the
    /// shared parameter description.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgBass() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgBass, and the content template is __BuildControl__control69.
      this.ConfigRowPrgBass = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control69);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set after initialisation, and the captions follow.
      __ctrl.ID =  "ConfigRowPrgBass" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_BASE"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_PARAMETER_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned for the caller to add.
      return __ctrl;
    }

    /// <summary>
    /// Builds the middle-parameter editor, with Desc set to "Prg_ParMiddle".
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditMiddle() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditMiddle when __BuildControl__control70 runs.
      this.PrgEditMiddle = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set first, then Desc.
      __ctrl.ID =  "PrgEditMiddle" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_ParMiddle" ; 
      // Returned for the middle row's template.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the middle row, which adds PrgEditMiddle between two literals.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control70(global::System.Web.UI.Control __ctrl) {
        // Casts the container to IParserAccessor for parser-style insertion.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace before the editor.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // The editor is built per instantiation of this template.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditMiddle();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    /// <summary>
    /// Builds the middle row. Its title key is CONFIG_MEDIATUBE_PROGRAM_MIDDLE and its subtitle is
    /// the shared parameter description.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgMiddle() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgMiddle, and the content template is __BuildControl__control70.
      this.ConfigRowPrgMiddle = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control70);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set after initialisation, and the captions follow.
      __ctrl.ID =  "ConfigRowPrgMiddle" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_MIDDLE"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_PARAMETER_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned unattached.
      return __ctrl;
    }

    /// <summary>
    /// Builds the trebles-parameter editor, with Desc set to "Prg_ParTrebles".
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditTrebles() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditTrebles when __BuildControl__control71 runs.
      this.PrgEditTrebles = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set first, then Desc.
      __ctrl.ID =  "PrgEditTrebles" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_ParTrebles" ; 
      // Returned for the trebles row's template.
      return __ctrl;
    }

    /// <summary>
    /// Content template of the trebles row: a literal, PrgEditTrebles, then a literal.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control71(global::System.Web.UI.Control __ctrl) {
        // Casts the container to IParserAccessor for parser-style insertion.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace before the editor.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        // PrgEditTrebles is created here, when the row instantiates the template.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditTrebles();
        __parser.AddParsedSubObject(__ctrl1);
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
      }

    /// <summary>
    /// Builds the trebles row. Its title key is CONFIG_MEDIATUBE_PROGRAM_TREBLES and its subtitle
    /// is the shared parameter description.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgTrebles() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_configrowcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_configrowcontrol_ascx();
      }
      // Stored in ConfigRowPrgTrebles, and the content template is __BuildControl__control71.
      this.ConfigRowPrgTrebles = __ctrl;
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control71);
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set after initialisation, and the captions follow.
      __ctrl.ID =  "ConfigRowPrgTrebles" ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Title =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_TREBLES"), System.Globalization.CultureInfo.CurrentCulture)
      ; 
      ((global::UserControls_Config_ConfigRowControl)(__ctrl)).Subtitle =  System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_PROGRAM_PARAMETER_DESC"), System.Globalization.CultureInfo.CurrentCulture)
      ;
      // Returned for the caller to add.
      return __ctrl;
    }

    /// <summary>
    /// Builds the volume-parameter editor, with Desc set to "Prg_ParVolume". Its only caller here
    /// is __BuildControl__control72.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private global::usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEditVolume() {
      // Assigned by one of the two branches below.
      global::usercontrols_config_prgeditcontrol_ascx __ctrl;
      if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
          __ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
      }
      else {
          __ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
      }
      // Stored in PrgEditVolume whenever __BuildControl__control72 runs.
      this.PrgEditVolume = __ctrl;
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).InitializeAsUserControl(this.Page);
      // The ID is set first, then Desc.
      __ctrl.ID =  "PrgEditVolume" ; 
      ((global::UserControls_Config_PrgEditControl)(__ctrl)).Desc =  "Prg_ParVolume" ; 
      // Returned for __BuildControl__control72 to add.
      return __ctrl;
    }

    /// <summary>
    /// Template that places PrgEditVolume into whatever container instantiates it. With base
    /// AddParsedSubObject, an empty container ends with three children and the editor at index 1.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    private void __BuildControl__control72(global::System.Web.UI.Control __ctrl) {
        // Casts the container to IParserAccessor, as in every template here.
        System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

        
        // Leading whitespace before the editor.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        
        // Each run of this template builds a new volume editor and overwrites PrgEditVolume.
        global::usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEditVolume();
        __parser.AddParsedSubObject(__ctrl1);
        // The closing literal, with shallower indentation than the opening one.
        __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }
  }
}
