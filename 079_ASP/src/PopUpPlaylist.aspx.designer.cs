#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Media_PopUpPlaylist 类。
/// </summary>
/// <remarks>
/// 自动生成的类。
/// 若要进行修改，请将类声明从 .designer 文件移到代码隐藏文件。
/// </remarks>
public partial class Panels_Computer_Media_PopUpPlaylist {
    
    /// <summary>
    /// ListName 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::System.Web.UI.WebControls.HiddenField ListName;
    
    /// <summary>
    /// mediaentry 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::UserControls_MediaEntry mediaentry;
    
    /// <summary>
    /// ButtonSelect 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonSelect;
    
    /// <summary>
    /// ButtonPlay 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonPlay;
    
    /// <summary>
    /// ButtonPlayPlus 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonPlayPlus;
    
    /// <summary>
    /// ButtonRename 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonRename;
    
    /// <summary>
    /// ButtonCopy 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonCopy;
    
    /// <summary>
    /// ButtonEmpty 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonEmpty;
    
    /// <summary>
    /// ButtonDelete 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    
    /// <summary>
    /// ButtonRandom 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonRandom;
    
    /// <summary>
    /// ButtonLoop 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonLoop;
    
    /// <summary>
    /// divbuttons 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    
    /// <summary>
    /// ButtonClose 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonClose;
    
    /// <summary>
    /// UpdatePanelMain 控件。
    /// </summary>
    /// <remarks>
    /// 自动生成的字段。
    /// 若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    
    /// <summary>
    /// Profile 属性。
    /// </summary>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance 属性。
    /// </summary>
    protected new global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}

#pragma warning restore 1591
