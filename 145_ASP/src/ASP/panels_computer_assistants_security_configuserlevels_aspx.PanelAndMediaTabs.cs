namespace ASP
{
	public partial class panels_computer_assistants_security_configuserlevels_aspx : global::Panels_Computer_Assistants_Security_ConfigUserLevels, System.Web.IHttpHandler
	{
		/// <summary>Creates a control through the registered activator, or directly when none is registered.</summary>
		private static T ActivateControl<T>() where T : new()
		{
			System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
			return serviceProvider != null ? (T)serviceProvider.GetService(typeof(T)) : new T();
		}

		/// <summary>Reads a text from the global resource file in the current culture.</summary>
		private string GetResourceText(string key)
		{
			return System.Convert.ToString(GetGlobalResourceObject("Resource", key), System.Globalization.CultureInfo.CurrentCulture);
		}

		/// <summary>Creates a bold row that only holds a title.</summary>
		private global::usercontrols_config_configrowcontrol_ascx BuildBoldTitleRow(string titleKey)
		{
			global::usercontrols_config_configrowcontrol_ascx row = ActivateControl<global::usercontrols_config_configrowcontrol_ascx>();
			((System.Web.UI.UserControl)row).InitializeAsUserControl(Page);
			((global::UserControls_Config_ConfigRowControl)row).IsBold = true;
			((global::UserControls_Config_ConfigRowControl)row).Title = GetResourceText(titleKey);
			return row;
		}

		/// <summary>Creates a row that edits the security level of one user right.</summary>
		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx BuildSecurityLevelRow(string userRightName)
		{
			global::usercontrols_config_configrowsecuritylevelcontrol_ascx row = ActivateControl<global::usercontrols_config_configrowsecuritylevelcontrol_ascx>();
			((System.Web.UI.UserControl)row).InitializeAsUserControl(Page);
			((global::UserControls_Config_ConfigRowSecurityLevelControl)row).UserRightName = userRightName;
			return row;
		}

		private global::usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabPanel()
		{
			global::usercontrols_config_configtabcontrol_ascx tab = ActivateControl<global::usercontrols_config_configtabcontrol_ascx>();
			ConfigTabPanel = tab;
			((global::UserControls_Config_ConfigTabControl)tab).Content = new System.Web.UI.CompiledTemplateBuilder(__BuildControl__control89);
			((System.Web.UI.UserControl)tab).InitializeAsUserControl(Page);
			((System.Web.UI.Control)tab).ID = "ConfigTabPanel";
			((global::UserControls_Config_ConfigTabControl)tab).HideSaveButton = true;
			((global::UserControls_Config_ConfigTabControl)tab).Tab = GetResourceText("PANELS");
			((global::UserControls_Config_ConfigTabControl)tab).Title = GetResourceText("CONFIG_USER_LEVEL_PANELS_TITLE");
			return tab;
		}

		#region Audio

		private global::usercontrols_config_configrowcontrol_ascx __BuildControl__control99()
		{
			return BuildBoldTitleRow("CONFIG_USER_RIGHT_SHOW");
		}

		private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderMediaAudioShow()
		{
			System.Web.UI.WebControls.PlaceHolder placeHolder = ActivateControl<System.Web.UI.WebControls.PlaceHolder>();
			PlaceHolderMediaAudioShow = placeHolder;
			placeHolder.TemplateControl = this;
			placeHolder.ID = "PlaceHolderMediaAudioShow";
			return placeHolder;
		}

		private global::usercontrols_config_configrowcontrol_ascx __BuildControl__control100()
		{
			return BuildBoldTitleRow("CHANGE");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control101()
		{
			return BuildSecurityLevelRow("MediaAudio_Add");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control102()
		{
			return BuildSecurityLevelRow("MediaAudio_Edit");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control103()
		{
			return BuildSecurityLevelRow("MediaAudio_Delete");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control104()
		{
			return BuildSecurityLevelRow("MediaAudio_EditRadioStations");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control105()
		{
			return BuildSecurityLevelRow("MediaAudio_EditMusic");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control106()
		{
			return BuildSecurityLevelRow("MediaAudio_BrowseMediaStores");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control107()
		{
			return BuildSecurityLevelRow("MediaAudio_EditRadioFavorites");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control108()
		{
			return BuildSecurityLevelRow("MediaAudio_EditPlaylists");
		}

		private global::usercontrols_button_ascx __BuildControlButtonMediaAudioReset()
		{
			global::usercontrols_button_ascx button = ActivateControl<global::usercontrols_button_ascx>();
			ButtonMediaAudioReset = button;
			((System.Web.UI.UserControl)button).InitializeAsUserControl(Page);
			((System.Web.UI.Control)button).ID = "ButtonMediaAudioReset";
			((global::UserControls_Button)button).Width = 150;
			((global::UserControls_Button)button).Height = 40;
			((global::UserControls_Button)button).Text = GetResourceText("BUTTON_RESET");
			((global::UserControls_Button)button).Click += ButtonMediaAudioResetClicked;
			return button;
		}

		private void __BuildControl__control110(System.Web.UI.Control container)
		{
			System.Web.UI.IParserAccessor parser = container;
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			parser.AddParsedSubObject(__BuildControlButtonMediaAudioReset());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
		}

		private global::usercontrols_config_configrowcontrol_ascx __BuildControl__control109()
		{
			global::usercontrols_config_configrowcontrol_ascx row = ActivateControl<global::usercontrols_config_configrowcontrol_ascx>();
			((global::UserControls_Config_ConfigRowControl)row).Content = new System.Web.UI.CompiledTemplateBuilder(__BuildControl__control110);
			((System.Web.UI.UserControl)row).InitializeAsUserControl(Page);
			((global::UserControls_Config_ConfigRowControl)row).Title = GetResourceText("CONFIG_USER_LEVEL_DEFAULT_RIGHTS");
			((global::UserControls_Config_ConfigRowControl)row).Subtitle = GetResourceText("CONFIG_USER_LEVEL_AUDIO_RIGHTS_RESET_DESC");
			return row;
		}

		private void __BuildControl__control98(System.Web.UI.Control container)
		{
			System.Web.UI.IParserAccessor parser = container;
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control99());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControlPlaceHolderMediaAudioShow());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control100());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control101());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control102());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control103());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control104());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control105());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control106());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control107());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control108());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control109());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
		}

		private global::usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabMediaAudio()
		{
			global::usercontrols_config_configtabcontrol_ascx tab = ActivateControl<global::usercontrols_config_configtabcontrol_ascx>();
			ConfigTabMediaAudio = tab;
			((global::UserControls_Config_ConfigTabControl)tab).Content = new System.Web.UI.CompiledTemplateBuilder(__BuildControl__control98);
			((System.Web.UI.UserControl)tab).InitializeAsUserControl(Page);
			((System.Web.UI.Control)tab).ID = "ConfigTabMediaAudio";
			((global::UserControls_Config_ConfigTabControl)tab).HideSaveButton = true;
			((global::UserControls_Config_ConfigTabControl)tab).Tab = GetResourceText("AUDIO");
			((global::UserControls_Config_ConfigTabControl)tab).Title = GetResourceText("CONFIG_USER_LEVEL_AUDIO_TITLE");
			return tab;
		}

		#endregion Audio

		#region Video

		private global::usercontrols_config_configrowcontrol_ascx __BuildControl__control112()
		{
			return BuildBoldTitleRow("CONFIG_USER_RIGHT_SHOW");
		}

		private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderMediaVideoShow()
		{
			System.Web.UI.WebControls.PlaceHolder placeHolder = ActivateControl<System.Web.UI.WebControls.PlaceHolder>();
			PlaceHolderMediaVideoShow = placeHolder;
			placeHolder.TemplateControl = this;
			placeHolder.ID = "PlaceHolderMediaVideoShow";
			return placeHolder;
		}

		private global::usercontrols_config_configrowcontrol_ascx __BuildControl__control113()
		{
			return BuildBoldTitleRow("CHANGE");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control114()
		{
			return BuildSecurityLevelRow("MediaVideo_Add");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control115()
		{
			return BuildSecurityLevelRow("MediaVideo_Edit");
		}

		private global::usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control116()
		{
			return BuildSecurityLevelRow("MediaVideo_Delete");
		}

		private global::usercontrols_button_ascx __BuildControlButtonMediaVideoReset()
		{
			global::usercontrols_button_ascx button = ActivateControl<global::usercontrols_button_ascx>();
			ButtonMediaVideoReset = button;
			((System.Web.UI.UserControl)button).InitializeAsUserControl(Page);
			((System.Web.UI.Control)button).ID = "ButtonMediaVideoReset";
			((global::UserControls_Button)button).Width = 150;
			((global::UserControls_Button)button).Height = 40;
			((global::UserControls_Button)button).Text = GetResourceText("BUTTON_RESET");
			((global::UserControls_Button)button).Click += ButtonMediaVideoResetClicked;
			return button;
		}

		private void __BuildControl__control118(System.Web.UI.Control container)
		{
			System.Web.UI.IParserAccessor parser = container;
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			parser.AddParsedSubObject(__BuildControlButtonMediaVideoReset());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
		}

		private global::usercontrols_config_configrowcontrol_ascx __BuildControl__control117()
		{
			global::usercontrols_config_configrowcontrol_ascx row = ActivateControl<global::usercontrols_config_configrowcontrol_ascx>();
			((global::UserControls_Config_ConfigRowControl)row).Content = new System.Web.UI.CompiledTemplateBuilder(__BuildControl__control118);
			((System.Web.UI.UserControl)row).InitializeAsUserControl(Page);
			((global::UserControls_Config_ConfigRowControl)row).Title = GetResourceText("CONFIG_USER_LEVEL_DEFAULT_RIGHTS");
			((global::UserControls_Config_ConfigRowControl)row).Subtitle = GetResourceText("CONFIG_USER_LEVEL_VIDEO_RIGHTS_RESET_DESC");
			return row;
		}

		private void __BuildControl__control111(System.Web.UI.Control container)
		{
			System.Web.UI.IParserAccessor parser = container;
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control112());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControlPlaceHolderMediaVideoShow());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control113());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control114());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control115());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control116());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			parser.AddParsedSubObject(__BuildControl__control117());
			parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
		}

		#endregion Video
	}
}
