#pragma warning disable 1591

/// <summary>
///Panels_Computer_PopUps_PopUpTwoTextBox 的控件字段。
///</summary>
public partial class Panels_Computer_PopUps_PopUpTwoTextBox {
    
    
    /// <summary>
    ///ContentBlocker 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Panel ContentBlocker;
    
    /// <summary>
    ///PopUpTitle 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Label PopUpTitle;
    
    /// <summary>
    ///DescriptionLabel 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Label DescriptionLabel;
    
    /// <summary>
    ///InputTextbox 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::System.Web.UI.WebControls.TextBox InputTextbox;
    
    /// <summary>
    ///DescriptionLabelTwo 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Label DescriptionLabelTwo;
    
    /// <summary>
    ///InputTextboxTwo 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::System.Web.UI.WebControls.TextBox InputTextboxTwo;
    
    /// <summary>
    ///SaveClicked 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx SaveClicked;
    
    /// <summary>
    ///DiscardClicked 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx DiscardClicked;
    
    /// <summary>
    ///PopUpSimple 控件。
    ///</summary>
    /// <remarks>
    ///自动生成的字段。
    ///若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Panel PopUpSimple;
}
#pragma warning restore 1591
