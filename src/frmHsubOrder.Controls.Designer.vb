Partial Class frmHsubOrder
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents chk_Gchim7 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gchim6 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gchim5 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gchim4 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gchim3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gchim2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gchim1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gchim0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Ghyul1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Ghyul0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul5 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul4 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul7 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul6 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents com_Hyul8 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chk_Hyul9 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Hyul8 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gusul3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gusul2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gusul1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gusul0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gumsa4 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gumsa3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gumsa1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gumsa2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Gumsa0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Warm1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Warm2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Warm0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Sisul0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txt_JarakChamgo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Ghyul As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Hyul5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Hyul2 As DevComponents.DotNetBar.Controls.TextBoxX

End Class
