Partial Class frmReading
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem16 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem17 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Private WithEvents itemContainer2 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents com_Font As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents com_FontSize As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents comboItem1 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem2 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem3 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem4 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem5 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem6 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem7 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem8 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem9 As DevComponents.Editors.ComboItem
    Private WithEvents itemContainer3 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents btn_FontBold As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_FontItalic As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_Underline As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_FontStrike As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_TextColor As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents txt_Readings As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Public WithEvents txt_Reading As DevComponents.DotNetBar.Controls.RichTextBoxEx
End Class
