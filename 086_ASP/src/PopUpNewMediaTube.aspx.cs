/*
 * A popup page creates a new node folder from a chosen template. Page_Init lists the template
 * folders, Page_Load checks a right, and CustomValidation rejects a name whose folder already
 * exists or an empty description. When the page is valid, ButtonSaveClicked copies the template
 * into a new folder named from the name and writes three cookies. It then registers a reload
 * script. If any of that fails, the new folder is deleted and the error is rethrown wrapped.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using InterfacesAndClasses;
using App.Protection;

public partial class Panels_Computer_Media_Config_PopUpNewMediaTube : Visi2PageBase
{
    /// <summary>
    /// The list is filled in Init, before postback data is loaded, so that on a postback the posted
    /// selection can be matched to an existing item.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Init(object sender, EventArgs e)
    {

        // находим все папки шаблонов
        foreach (string dir in Directory.GetDirectories(Visi2Helper.TemplatePath, RuntimeGuard.DecryptString(13714)))
        {
            // The display text drops as many leading characters as the returned string is long;
            // for example, a length of 4 turns "abcdXyz" into "Xyz". A shorter folder name would
            // make Substring throw. The item value keeps the full directory path.
            ListBoxType.Items.Add(new ListItem(Path.GetFileName(dir).Substring(RuntimeGuard.DecryptString(13756)
                .Length), dir));
        }
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, EventArgs e)
    {
        // Page_Load runs on every request, postbacks included, so this check runs before the click
        // handler.
        SecurityHelper.CheckRight(RuntimeGuard.DecryptString(13682), null);
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        //проверка названия узла
        if (Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(13796), RuntimeGuard.DecryptString(13812), InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text))))
        {
            // If neither check fails, e.IsValid keeps its default value of true.
            e.IsValid = false;
            cusCustom.ErrorMessage = RuntimeGuard.DecryptString(13836);
            return;
        }

        // The description is not trimmed, so whitespace alone passes this check.
        if (String.IsNullOrEmpty(TextBoxDescription.Text))
        {
            e.IsValid = false;
            cusCustom.ErrorMessage = RuntimeGuard.DecryptString(13956);
        }
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // When SelectedValue is already a rooted path, Path.Combine returns it unchanged. With no
        // selection it is empty, and the result is TemplatePath itself.
        string templatePath = Path.Combine(Visi2Helper.TemplatePath, ListBoxType.SelectedValue);
        string uniquePath = Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(14028), RuntimeGuard.DecryptString(14044), InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
        HouseBaseAccess newHouseBase;
        newHouseBase = new HouseBaseAccess(uniquePath);

        // в случае если данные в п
        if (Page.IsValid)
        {
            try
            {
                // создаем папку с конструкцией из указанной пользователем папки с шаблонами.
                Visi2Helper.InstantiateFromTemplate(templatePath, uniquePath, TextBoxDescription.Text);
                // записываем ссылку для узла через Айфрейм
                Visi2Helper.WriteCookie(Response, RuntimeGuard.DecryptString(14068), RuntimeGuard.DecryptString(14096));
                // The value is a resolved URL followed by more text, then the URL-encoded result
                // of joining a returned string with the compatible file name.
                Visi2Helper.WriteCookie(Response, RuntimeGuard.DecryptString(14110),
                                  Page.ResolveUrl(RuntimeGuard.DecryptString(14140)) + RuntimeGuard.DecryptString(14146) + 
                                  Visi2Helper.UrlEncode(RuntimeGuard.DecryptString(14222) + InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)));

                // This cookie uses GetStringWithoutSpecialChars rather than
                // MakeCompatibleFileName, so its name part can differ from the folder name.
                Visi2Helper.WriteCookie(Response, RuntimeGuard.DecryptString(14248), RuntimeGuard.DecryptString(14282) + Visi2Helper.GetStringWithoutSpecialChars(TextBoxName.Text));

                // регистрируем скрипт для перезагрузки шкафа
                string script = RuntimeGuard.DecryptString(14296) + Page.ResolveUrl(RuntimeGuard.DecryptString(14390)) + RuntimeGuard.DecryptString(14396);
                // ScriptManager.RegisterStartupScript sends the script on both full and partial
                // postbacks.
                ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, script, true);
            }

                // #bug 19607, если падает ошибка - удаляем созданную папку и показываем ошибку
            catch (System.Exception ex)
            {
                // The folder is deleted together with its contents so that a half-copied node does
                // not remain, since it would make the existence check in CustomValidation reject a
                // retry with the same name.
                System.IO.Directory.Delete(uniquePath, true);

                // The original exception is kept as the inner exception.
                throw new Exception(RuntimeGuard.DecryptString(14404), ex);
            }
        }

    }
}
