#pragma warning disable 1591

using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

/// <summary>
/// Panels_Computer_Assistants_SetAlarm_ConfigAlarm
/// </summary>
public partial class Panels_Computer_Assistants_SetAlarm_ConfigAlarm : Visi2PageBase {
    
    /// <summary>
    /// ConfigTabCommon control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
    
    /// <summary>
    /// BoolAlarm1Mode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolAlarm1Mode;
    
    /// <summary>
    /// ConfigSubRowAlarm1Mode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowAlarm1Mode;
    
    /// <summary>
    /// BoolAlarm2Mode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolAlarm2Mode;
    
    /// <summary>
    /// ConfigSubRowAlarm2Mode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowAlarm2Mode;
    
    /// <summary>
    /// BoolSabotageMode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolSabotageMode;
    
    /// <summary>
    /// ConfigSubRowSabotageMode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowSabotageMode;
    
    /// <summary>
    /// BoolTechAlarmMode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolTechAlarmMode;
    
    /// <summary>
    /// ConfigSubRowTechAlarmMode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowTechAlarmMode;
    
    /// <summary>
    /// BoolTriggerMode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolTriggerMode;
    
    /// <summary>
    /// ConfigSubRowTriggerMode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowTriggerMode;
    
    /// <summary>
    /// ConfigRowMode control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowMode;
    
    /// <summary>
    /// ConnectToAlarmZoneAlarm1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx ConnectToAlarmZoneAlarm1;
    
    /// <summary>
    /// DivAlarmZoneAlarm1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneAlarm1;
    
    /// <summary>
    /// ConnectToAlarmZoneAlarm2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx ConnectToAlarmZoneAlarm2;
    
    /// <summary>
    /// DivAlarmZoneAlarm2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneAlarm2;
    
    /// <summary>
    /// ConnectToAlarmZoneSabotage control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx ConnectToAlarmZoneSabotage;
    
    /// <summary>
    /// DivAlarmZoneSabotage control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneSabotage;
    
    /// <summary>
    /// ConnectToAlarmZoneTechAlarm control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx ConnectToAlarmZoneTechAlarm;
    
    /// <summary>
    /// DivAlarmZoneTechAlarm control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneTechAlarm;
    
    /// <summary>
    /// ConfigRowAlarmZones control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAlarmZones;
    
    /// <summary>
    /// ConfigTabAlarm control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabAlarm;
    
    /// <summary>
    /// ConfigTabVisu control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
    
    /// <summary>
    /// ConfigTabPrg control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabprgcontrol_ascx ConfigTabPrg;
    
    /// <summary>
    /// ConfigTabInterface control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabinterfacecontrol_ascx ConfigTabInterface;
    
    /// <summary>
    /// ConfigTabFunctionDesc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;
    
    private string entryName;
    
    private HouseBaseAccess houseBase;
    
    private static string Text(int offset) {
        return HiddenStrings.StringTable.GetString(offset);
    }
    
    protected void Page_Init(object sender, EventArgs e) {
        ((MasterPages_Config)Master).SaveClicked += new EventHandler(Master_SaveClicked);
        
        if (!string.IsNullOrEmpty(Request.QueryString[Text(0)])) {
            entryName = Visi2Helper.UrlDecode(Request.QueryString[Text(22)]);
        }
        houseBase = new HouseBaseAccess(CombineWithinBase(Path.Combine(Visi2Helper.HouseBasePath, Text(44), Text(62)), entryName));
        
        ((UserControls_Config_ConfigTabCommon)ConfigTabCommon).Hba = houseBase;
        ((UserControls_Config_ConfigTabVisualisation)ConfigTabVisu).Hba = houseBase;
        ((UserControls_Config_ConfigTabPrg)ConfigTabPrg).Hba = houseBase;
        ((UserControls_Config_ConfigTabInterface)ConfigTabInterface).Hba = houseBase;
        ((UserControls_Config_ConfigTabFunctionDescriptionControl)ConfigTabFunctionDesc).Hba = houseBase;
        ((UserControls_Config_ConfigTabControl)ConfigTabAlarm).Title = Text(76) + HouseBaseHelper.GetDescriptionOrEntryName(houseBase);
        
        ((UserControls_Config_ConnectToAlarmZoneControl)ConnectToAlarmZoneAlarm1).SubPath = Text(116) + entryName;
        ((UserControls_Config_ConnectToAlarmZoneControl)ConnectToAlarmZoneAlarm2).SubPath = Text(148) + entryName;
        ((UserControls_Config_ConnectToAlarmZoneControl)ConnectToAlarmZoneSabotage).SubPath = Text(180) + entryName;
        ((UserControls_Config_ConnectToAlarmZoneControl)ConnectToAlarmZoneTechAlarm).SubPath = Text(212) + entryName;
        
        bool anyModeDefined = houseBase.ExistsText(Text(244))
            || houseBase.ExistsText(Text(268))
            || houseBase.ExistsText(Text(292))
            || houseBase.ExistsText(Text(320))
            || houseBase.ExistsText(Text(350));
        if (!anyModeDefined) {
            ConfigRowMode.Visible = false;
            return;
        }
        
        LoadMode(Text(376), Text(400), Text(424), Text(432), ConfigSubRowAlarm1Mode, BoolAlarm1Mode, DivAlarmZoneAlarm1);
        LoadMode(Text(440), Text(464), Text(488), Text(496), ConfigSubRowAlarm2Mode, BoolAlarm2Mode, DivAlarmZoneAlarm2);
        LoadMode(Text(504), Text(532), Text(560), Text(568), ConfigSubRowSabotageMode, BoolSabotageMode, DivAlarmZoneSabotage);
        LoadMode(Text(576), Text(606), Text(636), Text(644), ConfigSubRowTechAlarmMode, BoolTechAlarmMode, DivAlarmZoneTechAlarm);
        LoadMode(Text(652), Text(678), Text(704), Text(712), ConfigSubRowTriggerMode, BoolTriggerMode, null);
        
        UserControls_Config_ConfigSubRowControl[] subRowsFromLast = {
            ConfigSubRowTriggerMode,
            ConfigSubRowTechAlarmMode,
            ConfigSubRowSabotageMode,
            ConfigSubRowAlarm2Mode,
            ConfigSubRowAlarm1Mode
        };
        foreach (UserControls_Config_ConfigSubRowControl subRow in subRowsFromLast) {
            if (subRow.Visible) {
                subRow.IsLastSubRow = true;
                break;
            }
        }
    }
    
    private static string CombineWithinBase(string baseDir, string name) {
        string combined = Path.Combine(baseDir, name);
        string root = Path.GetFullPath(baseDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        if (!Path.GetFullPath(combined).StartsWith(root, StringComparison.OrdinalIgnoreCase)) {
            throw new HttpException(400, "Bad Request");
        }
        return combined;
    }
    
    private void LoadMode(string existsKey, string readKey, string defaultValue, string trueValue,
        Control subRow, UserControls_Config_BoolControl boolControl, HtmlGenericControl zoneDiv) {
        if (!houseBase.ExistsText(existsKey)) {
            subRow.Visible = false;
            if (zoneDiv != null) {
                zoneDiv.Visible = false;
            }
            return;
        }
        boolControl.BoolValue = houseBase.ReadText(readKey, defaultValue).Trim().ToUpper() == trueValue;
    }
    
    private void Master_SaveClicked(object sender, EventArgs e) {
        ((UserControls_Config_ConfigTabCommon)ConfigTabCommon).Save();
        ((UserControls_Config_ConfigTabVisualisation)ConfigTabVisu).Save();
        ((UserControls_Config_ConfigTabPrg)ConfigTabPrg).Save();
        ((UserControls_Config_ConfigTabInterface)ConfigTabInterface).Save();
        ((UserControls_Config_ConfigTabFunctionDescriptionControl)ConfigTabFunctionDesc).Save();
        
        SaveMode(ConfigSubRowAlarm1Mode, BoolAlarm1Mode, Text(720), Text(752), Text(744));
        SaveMode(ConfigSubRowAlarm2Mode, BoolAlarm2Mode, Text(760), Text(792), Text(784));
        SaveMode(ConfigSubRowSabotageMode, BoolSabotageMode, Text(800), Text(836), Text(828));
        SaveMode(ConfigSubRowTechAlarmMode, BoolTechAlarmMode, Text(844), Text(882), Text(874));
        SaveMode(ConfigSubRowTriggerMode, BoolTriggerMode, Text(890), Text(924), Text(916));
    }
    
    private void SaveMode(Control subRow, UserControls_Config_BoolControl boolControl, string key, string trueText, string falseText) {
        if (subRow.Visible) {
            houseBase.WriteText(key, boolControl.BoolValue ? trueText : falseText);
        }
    }
}

#pragma warning restore 1591
