/*
 * Binds the controls of an alarm configuration page to the current device's configuration values.
 * Initialization fills the icon chooser with passive-colour alarm icons. Reference assignment
 * points each control at its config value and the five zone connectors at the shared alarm zone
 * list.
 */
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Linq.Expressions;
using System.Net.Sockets;
using System.Net.NetworkInformation;
using System.Net.Mail;

public partial class Panels_Computer_Assistants_SetAlarm_ConfigAlarm : Visi2PageBase
{
    /// <summary>
    /// Gives the icon chooser its selectable options: alarm-category icons in the passive colour.
    /// </summary>
    protected override void DefaultPageInitialize()
    {
        IconChooserControl.IconList = techno.GetIconStringList(TechnoCategory.Alarms, IconColorType.Passive);
    }
    protected override void AssignReferences()
    {
        BoolAlarm1Mode.Reference = _Device.Config.AlarmMode1;
        ConnectToAlarmZoneAlarm.Reference = techno.AlarmZones;
        ConnectToAlarmZoneAlarm1.Reference = techno.AlarmZones;
        ConnectToAlarmZoneAlarm2.Reference = techno.AlarmZones;
        ConnectToAlarmZoneSabotage.Reference = techno.AlarmZones;
        ConnectToAlarmZoneTechAlarm.Reference = techno.AlarmZones;

        BoolAlarm2Mode.Reference = _Device.Config.AlarmMode2;
        BoolSabotageMode.Reference = _Device.Config.SabotageMode;
        BoolTechAlarmMode.Reference = _Device.Config.TechAlarmMode;
        BoolTriggerMode.Reference = _Device.Config.TriggerMode;

        IconChooserControl.Reference = _Device.Config.Icon;

        // Clearing first means a repeated assignment leaves exactly these five mode values on the
        // tab instead of accumulating duplicates.
        ConfigTabAlarm.References.Clear();
        ConfigTabAlarm.References.Add(_Device.Config.AlarmMode1);
        ConfigTabAlarm.References.Add(_Device.Config.AlarmMode2);
        ConfigTabAlarm.References.Add(_Device.Config.SabotageMode);
        ConfigTabAlarm.References.Add(_Device.Config.TechAlarmMode);
        ConfigTabAlarm.References.Add(_Device.Config.TriggerMode);

        IntegerControl.Reference = _Device.Config.AlarmResetTimeout;

        

    }
    /// <summary>
    /// Left empty, so a reference change triggers no extra control update here.
    /// </summary>
    protected override void RefreshControl(Reference reference)
    {
        
    }

}
