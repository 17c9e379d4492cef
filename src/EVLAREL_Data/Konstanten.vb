' Collects fixed names and settings shared across the data layer. These are database column names,
' group type labels, audit column names, ComboBox member names, CheckBox values, DataGridView
' defaults, status and validation colors, and data source type tags. Nested classes group the
' colors and the data source types.
Namespace EVLAREL_Data
Friend Class Konstanten

#Region "Konstanten"
    Friend Const myConst_System_GroupKey_Praefix As String = "lflbayern_bzabiogas_gruppe_"
    Friend Const myConst_System_TextFarm_Key As String = "DE-000000000000"
    ''' <summary>
    ''' These names must match the database schema. The update action's SQL also writes fkfarm,
    ''' bezugsjahr, fkbgabereich and fkafasatz literally, so renaming a constant does not change
    ''' that query.
    ''' </summary>
    Friend Const myConst_System_DataColumnName_farm As String = "fkfarm"
    Friend Const myConst_System_DataColumnName_group As String = "fkgruppe"
    Friend Const myConst_System_DataColumnName_berater As String = "id"
    Friend Const myConst_System_DataColumnName_bezugsjahr As String = "bezugsjahr"
    Friend Const myConst_System_DataColumnName_Kenngroesse As String = "keyfigure"
    Friend Const myConst_System_DataColumnName_Kennwert As String = "wert"
    Friend Const myConst_System_DataColumnName_BgaBereich As String = "fkbgabereich"
    Friend Const myConst_System_DataColumnName_AfaKategorie As String = "fkafasatz"

    Friend Const myConst_System_DataColumnName_gueltigvon As String = "gueltigvon"
    Friend Const myConst_System_DataColumnName_gueltigbis As String = "gueltigbis"

    Friend Const myConst_System_DataColumnName_erntemassnahme_id As String = "id_bel"
    Friend Const myConst_System_DataColumnName_erntemassnahme_date As String = "date_bel"
    Friend Const myConst_System_DataColumnName_erntemassnahme_name As String = "name_bel"

    Friend Const myConst_GruppenTyp_Importiert As String = "Importiert"
    Friend Const myConst_GruppenTyp_IndividuellZusammengestellt As String = "Individuell"
    Friend Const myConst_GruppenTyp_NachAuswahlregel As String = "Auswahl-Regel"

    Friend Const myConst_DataTable_SysColumnName_InsertUser As String = "sys_insertuser"
    Friend Const myConst_DataTable_SysColumnName_InsertTime As String = "sys_inserttime"
    Friend Const myConst_DataTable_SysColumnName_UpdateUser As String = "sys_updateuser"
    Friend Const myConst_DataTable_SysColumnName_UpdateTime As String = "sys_updatetime"

    ''' <summary>
    ''' Names of the value column and the display column that a bound ComboBox reads.
    ''' </summary>
    Friend Const myConst_ComboBox_ValueMemberName As String = "id"
    Friend Const myConst_ComboBox_DisplayMemberName As String = "bezeichnung"
    Friend Const myConst_ComboBox_VorauswahlName As String = "vorauswahl"

    ''' <summary>
    ''' Stored as strings. "-1" equals CInt(True) in Visual Basic, and "0" equals CInt(False).
    ''' </summary>
    Friend Const myConst_CheckBox_TrueValue As String = "-1"
    Friend Const myConst_CheckBox_FalseValue As String = "0"
    Friend Const myConst_CheckBox_ThreeState As Boolean = False

    Friend Const myConst_DGV_AllowUserToAddRows As Boolean = False
    Friend Const myConst_DGV_AllowUserToDeleteRows As Boolean = False
    Friend Const myConst_DGV_AllowUserToOrderColumns As Boolean = False
    Friend Const myConst_DGV_AllowUserToResizeRows As Boolean = True
    ''' <summary>
    ''' DataGridView defaults: one selected cell at a time and no adding, deleting or reordering by
    ''' the user. Row resizing is allowed, column headers are shown and row headers are hidden.
    ''' </summary>
    Friend Const myConst_DGV_SelectionMode As DataGridViewSelectionMode = DataGridViewSelectionMode.CellSelect
    Friend Const myConst_DGV_MultiSelect As Boolean = False
    Friend Const myConst_DGV_ColumnHeadersVisible As Boolean = True
    Friend Const myConst_DGV_RowHeadersVisible As Boolean = False

#End Region

#Region "Farben"
    ''' <summary>
    ''' These are Shared fields rather than constants, because Color values cannot be Const. They
    ''' can therefore be changed at run time, which affects every later use.
    ''' </summary>
    Friend Class Colors

        Friend Shared StatusStrip_neutral As Color = Color.Gainsboro
        Friend Shared StatusStrip_selected As Color = Color.Orange

        Friend Shared Validation_TB_Background_Cancel_False As Color = Color.White
        Friend Shared Validation_TB_Background_Cancel_True As Color = Color.Orange

    End Class
#End Region

#Region "Datenquellen"
    ''' <summary>
    ''' Tag strings naming the kind of data source. They are compared by value, so each must stay
    ''' distinct.
    ''' </summary>
    Friend Class DataSourceType

        Friend Const File As String = "datasourcetype_file"
        Friend Const AccessMDB As String = "datasourcetype_mdb_accessfile"
        Friend Const pgSQL As String = "datasourcetype_pgsql_database"

    End Class
#End Region
End Class
End Namespace
