/*
 * Shows a step where the user picks a function, a category and a device, then forwards those
 * choices to another page. On the first request the lists are filled and preselected from the
 * query string. Choosing a category refills the device list from the subfolders of a category
 * folder under the house base path. Pressing Next builds the target URL from the chosen function
 * and appends the category and the device. It also saves any uploaded file to a temporary path and
 * passes that path on before redirecting.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;
using LumenWorks.Framework.IO.Csv;
using Visi2Net;
using Runtime.MemoryPatching;
using System.Runtime.CompilerServices;

/// <summary>
/// Import-Export
/// </summary>
public class Panels_Computer_Assistants_ImportExport_ImportExport : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    private const string CsvExportFunction = "CSVEXport";
    private const string CsvImportFunction = "CSVImport";
    private const string ActorsCategory = "Actors";
    private const string SensorsCategory = "Sensors";

    /// <summary>
    /// These control fields match control IDs in the page markup, and ASP.NET assigns them before
    /// Page_Load runs.
    /// </summary>
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected ScriptManager MainScriptManager;
    protected HiddenField IsPdaMode;
    protected System.Web.UI.HtmlControls.HtmlGenericControl title;
    protected ListBox ListBoxFunctions;
    protected ListBox ListBoxCategory;
    protected ListBox ListBoxDevice;
    protected FileUpload FileUpload;
    protected Label LabelUpload;
    protected RegularExpressionValidator RegularExpressionValidator1;
    protected ASP.usercontrols_button_ascx ButtonNext;
    protected System.Web.UI.HtmlControls.HtmlGenericControl content;
    protected UpdatePanel UpdatePanel;
    protected System.Web.UI.HtmlControls.HtmlForm PageForm;

    /// <summary>
    /// Page_Loadの時に呼ばれます。
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    protected void Page_Load(Object sender, EventArgs e) {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        //ページロードの時だけ
        if (!IsPostBack) {
            // Lists are filled only on the first request, so on postbacks the user's selections
            // come back from view state instead of being reset.
            Initialize();
        }

    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    private void Initialize() {
        //ファンクションのリストを作成
        ListBoxFunctions.Items.Clear();
        ListBoxFunctions.Items.Add(new ListItem(NativeMemoryPatcher.LoadResourceString(49040), NativeMemoryPatcher.LoadResourceString(49064)));
        ListBoxFunctions.Items.Add(new ListItem(NativeMemoryPatcher.LoadResourceString(49086), NativeMemoryPatcher.LoadResourceString(49110)));

        //ファンクションの選択
        if(!string.IsNullOrEmpty(Request.QueryString[NativeMemoryPatcher.LoadResourceString(49132)])) {
            // The value must match one of the two items just added, because setting SelectedValue
            // to a value missing from a non-empty list throws.
            ListBoxFunctions.SelectedValue = Request.QueryString[NativeMemoryPatcher.LoadResourceString(49152)];
        }

        //カテゴリーのリストを作成
        ListBoxCategory.Items.Clear();
        ListBoxCategory.Items.Add(new ListItem(NativeMemoryPatcher.LoadResourceString(49172), NativeMemoryPatcher.LoadResourceString(49188)));
        ListBoxCategory.Items.Add(new ListItem(NativeMemoryPatcher.LoadResourceString(49204), NativeMemoryPatcher.LoadResourceString(49222)));

        //カテゴリーの選択
        if(!string.IsNullOrEmpty(Request.QueryString[NativeMemoryPatcher.LoadResourceString(49240)])) {
            ListBoxCategory.SelectedValue = Request.QueryString[NativeMemoryPatcher.LoadResourceString(49260)];
        } else {
            // Defaulting to the first category means the device list filled next always has a
            // category folder to read.
            ListBoxCategory.SelectedIndex = 0;
        }

        //デバイスを一覧表示します
        ListBoxCategory_SelectedIndexChanged(null, null);

        //デバイスの選択
        if (!string.IsNullOrEmpty(Request.QueryString[NativeMemoryPatcher.LoadResourceString(49280)])) {
            // This runs only after the category handler has filled the device list, so the query
            // value can match one of its items.
            ListBoxDevice.SelectedValue = Request.QueryString[NativeMemoryPatcher.LoadResourceString(49296)];
        }
    }

    /// <summary>
    /// Nextボタンが押されて時に呼ばれます。
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    protected void ButtonNextClicked(Object sender, EventArgs e) {
        String Url = string.Empty;

        // If the selected function matches neither value, Url stays empty and the redirect target
        // is only the appended parameters.
        if (ListBoxFunctions.SelectedValue == NativeMemoryPatcher.LoadResourceString(49312)) {
            Url = NativeMemoryPatcher.LoadResourceString(49334);
        } else if (ListBoxFunctions.SelectedValue == NativeMemoryPatcher.LoadResourceString(49404)) {
            Url = NativeMemoryPatcher.LoadResourceString(49426);
        }

        //パラメーターをURLに付加
        Url += NativeMemoryPatcher.LoadResourceString(49496) + ListBoxCategory.SelectedValue;
        // SelectedValue is empty when no device is selected, so the parameter is still appended
        // but with no value.
        Url += NativeMemoryPatcher.LoadResourceString(49520) + ListBoxDevice.SelectedValue;

        //アップロードファイルがある場合
        if (!String.IsNullOrEmpty(FileUpload.FileName)) {
            // GetTempFileName creates an empty temporary file and returns its path, and the
            // replace then alters that path, so the upload may be saved somewhere other than the
            // file that was created.
            String TempPath = Path.GetTempFileName().Replace(NativeMemoryPatcher.LoadResourceString(49540), NativeMemoryPatcher.LoadResourceString(49552));
            FileUpload.SaveAs(TempPath);
            // The path is encoded so that its separators survive as a single query value.
            Url += NativeMemoryPatcher.LoadResourceString(49564) + Visi2Helper.UrlEncode(TempPath);
        }

        //ページの移動
        Response.Redirect(Url);
    }

    /// <summary>
    /// デバイスのリストを一覧にします
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    protected void ListBoxCategory_SelectedIndexChanged(Object sender, EventArgs e) {
        // Clearing first keeps devices from a previous category out of the new list.
        ListBoxDevice.Items.Clear();

        // Directory.GetDirectories throws when this folder is missing, so each category value must
        // name an existing folder.
        String FullPath = Visi2Helper.HouseBasePath + NativeMemoryPatcher.LoadResourceString(49588) + ListBoxCategory.SelectedValue;
        foreach (String Path in Directory.GetDirectories(FullPath)) {
            String Folder = System.IO.Path.GetFileName(Path);
            // Only folders with at least one template are offered; for example, with subfolders A
            // and B where only B has templates, just B is listed.
            if (!String.IsNullOrEmpty(Folder) && Visi2Helper.GetTemplates(ListBoxCategory.SelectedValue, Folder).Count > 0) {
                ListBoxDevice.Items.Add(new ListItem(Folder));
            }
        }
    }


}
