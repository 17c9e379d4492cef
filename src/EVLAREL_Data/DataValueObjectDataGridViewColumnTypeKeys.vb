' Holds string keys that name the kinds of DataGridView column: text box, check box and combo box.
Imports System.Data.SqlClient

Namespace EVLAREL_Data
Friend Class DataValueObjectDataGridViewColumnTypeKeys
    Friend Const xTextBoxColumn As String = "dgvcol_textbox"
    Friend Const xCheckboxColumn As String = "dgvcol_checkbox"
    Friend Const xComboBoxColumn As String = "dgvcol_combobox"


End Class
End Namespace
