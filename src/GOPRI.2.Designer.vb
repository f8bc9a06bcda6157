Partial Class GOPRI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBoxA2 As ComboBox
    Friend WithEvents ComboBoxA1 As ComboBox
    Friend WithEvents CheckBoxA As CheckBox
    Friend WithEvents GroupBoxA2 As GroupBox
    Friend WithEvents CheckBoxAS As CheckBox
    Friend WithEvents NumericUpDownAY As NumericUpDown
    Friend WithEvents NumericUpDownAX As NumericUpDown
    Friend WithEvents LabelA2 As Label
    Friend WithEvents LabelA1 As Label
    Friend WithEvents DateTimePickerA As DateTimePicker
    Friend WithEvents FontDialogA As FontDialog
    Friend WithEvents FontDialogB As FontDialog
    Friend WithEvents FontDialogC As FontDialog
    Friend WithEvents Button4 As Button
    Friend WithEvents PrintDocument21 As Printing.PrintDocument
    Friend WithEvents PrintDocument22 As Printing.PrintDocument
    Friend WithEvents PrintDocument23 As Printing.PrintDocument
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents PrintDialog2 As PrintDialog
    Friend WithEvents ListBox1 As ListBox
End Class
