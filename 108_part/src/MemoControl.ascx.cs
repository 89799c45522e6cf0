/*
 * Renders one memo entry; the hosting page must assign Memory before load, when its name fills the
 * label.
 */
using System;
using Visi2;

public partial class Panels_Computer_Assistants_Memo_MemoControl : UserControlBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        LabelName.Text = "" + Memory.Name;
    }

    public HouseBaseData.Controls.HBMemo.Memory Memory { get; set; }
}
