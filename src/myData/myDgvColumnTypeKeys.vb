' Defines three fixed string keys, one per column type, visible only within the assembly.
Namespace myData

    Class myDgvColumnTypeKeys
        Friend Const xTextBoxColumn = "dgvcol_textbox"
        Friend Const xCheckboxColumn = "dgvcol_checkbox"
        Friend Const xComboBoxColumn = "dgvcol_combobox"
    End Class


End Namespace
