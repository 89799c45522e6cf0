using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// W4: what the device pages use of the site helper.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The control that raised the postback: the __EVENTTARGET control, else the button (or image
    /// button, which posts "name.x") whose name is in the form; null on a first request.
    /// </summary>
    public static Control GetPostBackControl(Page page)
    {
        if (!page.IsPostBack)
        {
            return null;
        }
        string target = page.Request.Params["__EVENTTARGET"];
        if (!string.IsNullOrEmpty(target))
        {
            return page.FindControl(target);
        }
        foreach (string key in page.Request.Form.AllKeys)
        {
            if (key == null)
            {
                continue;
            }
            string name = key.EndsWith(".x") || key.EndsWith(".y") ? key.Substring(0, key.Length - 2) : key;
            Control control = page.FindControl(name);
            if (control is IButtonControl)
            {
                return control;
            }
        }
        return null;
    }

    /// <summary>
    /// The device calls of the script engine, as the pages make them: each one runs one line of
    /// script (e.g. <c>DimmerOff "Hall", 250</c>) on the site's data root.
    /// </summary>
    public static class ScriptRunner
    {
        public static string RunScript(string script)
        {
            return global::ScriptRunner.ScriptRunnerWrapper.RunScript(HouseBasePath, null, null, script);
        }

        public static string DimmerOff(string entryName, int speed)
        {
            return RunScript("DimmerOff " + Quote(entryName) + ", " + speed);
        }

        public static string DimmerOn(string entryName, int speed)
        {
            return RunScript("DimmerOn " + Quote(entryName) + ", " + speed);
        }

        public static string SetDimmerValue(string entryName, float value, int speed)
        {
            return RunScript("SetDimmerValue " + Quote(entryName) + ", " + ((int)value).ToString(CultureInfo.InvariantCulture) + ", " + speed);
        }

        public static string DimmerRGBFarbe(string entryName, int red, int green, int blue, int speed)
        {
            return RunScript("DimmerRGBFarbe " + Quote(entryName) + ", " + red + ", " + green + ", " + blue + ", " + speed);
        }

        public static string SetDirectorPreset(string presetName)
        {
            return RunScript("SetDirectorPreset " + Quote(presetName));
        }

        private static string Quote(string text)
        {
            return "\"" + (text ?? string.Empty).Replace("\"", "\"\"") + "\"";
        }
    }
}
