Option Explicit On
Option Strict On

Imports System.Data.OleDb

Partial Public Class TorveTro_00001
    Inherits System.Windows.Forms.Form

#Region "TorveTro - Kennzahlen"
    ''' <summary>
    ''' Registers every TorveTro key figure on the given module. This covers master data, paid
    ''' (pag.) and imputed (kalk.) revenues and costs, and depreciation and financing split by plant
    ''' area and AfA category. It also covers the Report10008 row sums and the technical figures.
    ''' Measured figures read a column from a named table, and derived figures are formula text over
    ''' other key figure keys. An exception ends registration at that point and is only shown in a
    ''' message box. Nothing here removes the figures that were added before the failure.
    ''' </summary>
    Private Shared Sub Load_KeyFigures_TorveTro(ByRef yEVLAREL_ModuleObject As EVLAREL_Module.EVLAREL_Module)

        ' Everything below, including the two list setups, the Nothing check and every Add_ call,
        ' runs inside this single Try. Figures are registered strictly from top to bottom, so
        ' after an exception the module keeps exactly the figures that finished before it. For
        ' example, a failure inside the depreciation loops leaves the master data, revenue and
        ' cost items registered, but none of the bja50xxx sums, report rows or technical figures.
        Try

            ' SortedList(Of String, String) orders keys by string comparison. With the
            ' single-digit keys used here that matches numeric order. A key "10" would sort
            ' between "1" and "2" and change the order in which the loops register.
            Dim V_AFA_Kategorie As New SortedList(Of String, String)
            ' The keys of this list are the plant area codes that the three loops below iterate
            ' and pass as area arguments. The values are used only as label text. Both lists are
            ' filled once per call and only read afterwards, so a new entry here produces a full
            ' set of depreciation and financing figures for it without touching the loops.
            Dim V_BGA_Bereich As New SortedList(Of String, String)
            ' All six category keys, including "5", are iterated by the nested loop and the
            ' per-category loop. Figures are therefore registered for category "5" too.
            V_AFA_Kategorie.Add("0", "Sonstige")
            V_AFA_Kategorie.Add("1", "BHKW")
            V_AFA_Kategorie.Add("2", "Technik")
            V_AFA_Kategorie.Add("3", "Bauliche Anlage")
            V_AFA_Kategorie.Add("4", "Maschinen")
            V_AFA_Kategorie.Add("5", "Keine Afa")
            ' These keys are passed to keyfigureConstraint_BgaBereich and DefineKeyFigureKey in
            ' the loops. The values appear in the key figure titles.
            V_BGA_Bereich.Add("0", "Sonstige")
            ' Area "1" is the area the substrate sums pick out by literal key. bja6000199 enters
            ' bja50005 and report row 18. bja6200199 and bja6400199 enter bja50006 and are
            ' subtracted in bja50016 and row 44. Renumbering this key would leave those literals
            ' pointing at another area.
            V_BGA_Bereich.Add("1", "Substrat")
            V_BGA_Bereich.Add("2", "Biogas")
            V_BGA_Bereich.Add("3", "Energie")
            ' Area "4" is referred to by literal key from the external heat use block. bja6200499,
            ' the financing interest for this area, is a term of bja70200. bja6000499, the
            ' Standard depreciation for this area, is a term of bja70400.
            V_BGA_Bereich.Add("4", "Ext_Waermenutzung")
            V_BGA_Bereich.Add("5", "Ext_Zusatz2")

            ' Every column or key figure name inside a formula string is written as prefix + name
            ' + suffix. All formulas and sums below follow this, so new terms need both markers.
            Dim prefix As String = "###ixsatra_"
            ' Each name becomes one token of the form prefix + name + suffix, with no spaces
            ' inside. Operators are placed between tokens with spaces around them, as in " + " and
            ' " - ". The revenue sum bja50003, for example, is four such tokens joined by " + ".
            Dim suffix As String = "_ixsatra###"

            ' When Nothing is passed, the method returns without registering anything and without
            ' a message.
            If Not yEVLAREL_ModuleObject Is Nothing Then

                ' Inside the With block, every call that starts with a dot goes to the module
                ' object passed in. keyfigure.DefineKeyFigureKey is called through the local
                ' variable instead. The parameter is ByRef but is never assigned in this method,
                ' so the caller's reference stays as it was.
                With yEVLAREL_ModuleObject

                    ' One variable is reused for every registration. Each Add_KeyFigure result is
                    ' configured through it before the next assignment.
                    Dim keyfigure As EVLAREL_KeyFigure.keyfigure

                    ' Master data text fields use the same aggregation name as the money figures
                    ' and an empty-string default.
                    keyfigure = .Add_KeyFigure("bja001", "Betriebsname", "", GetType(System.String).FullName, String.Empty)
                    ' The plant master data uses GUI group "Allgemein", main group "bja" and
                    ' sub-group "Betrieb". Every GUI adapter in this method passes 2 as the third
                    ' argument, except the adviser fields, which pass 0.
                    keyfigure.Add_Adapter_GUI(True, "Allgemein", 2, "bja", "Betrieb")
                    ' The arguments are the table, an empty second argument (empty for every
                    ' measured value in this method), the column, the aggregation name and the
                    ' constraint list. Passing Nothing as the list means no filter is added for
                    ' this figure.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("mandant", String.Empty, "bga_firma", "kf_werteverrechnung_summe", Nothing)
                    ' The default is String.Empty because the figure is registered as
                    ' System.String. The numeric figures further down pass 0.0# instead, to match
                    ' System.Double.
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja002", "Rechtsform", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Allgemein", 2, "bja", "Betrieb")
                    ' The legal form comes from the same mandant table and uses the same
                    ' aggregation as the plant name. Only the column bga_rechtsform differs.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("mandant", String.Empty, "bga_rechtsform", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    ' Adviser fields are registered with the GUI flag False and no group, unlike
                    ' the plant fields above.
                    keyfigure = .Add_KeyFigure("bja101", "Berater (Name)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    ' All eleven adviser figures, bja101 to bja111, read table list_berater with
                    ' the same aggregation and no constraint list. Each reads one column:
                    ' bezeichnung, firma, tel, fax, email, strasse, hausnummer, plz, ort, website
                    ' or nachricht. A new adviser field needs its own key, label and column in the
                    ' same four-line pattern.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "bezeichnung", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja102", "Berater (Firma)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "firma", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja103", "Berater (Telefon)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "tel", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja104", "Berater (Fax)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "fax", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja105", "Berater (Email)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "email", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja106", "Berater (Strasse)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "strasse", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja107", "Berater (Hausnummer)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "hausnummer", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja108", "Berater (PLZ)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "plz", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja109", "Berater (Ort)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "ort", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja110", "Berater (Website)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "website", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    keyfigure = .Add_KeyFigure("bja111", "Berater (Nachricht)", "", GetType(System.String).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, String.Empty, 0, "bja", "Berater")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("list_berater", String.Empty, "nachricht", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(String.Empty)

                    ' Investitionssumme sums anschaffungskosten over all inventar rows without any
                    ' constraint. Category "5" items therefore count here, although both
                    ' depreciation templates carry constraintL1b.
                    keyfigure = .Add_KeyFigure("bja30001", "Investitionssumme", "€", GetType(System.Double).FullName, String.Empty)
                    ' The investment sum sits in GUI group "Ökonomie" with unit "€" and type
                    ' System.Double. It uses sub-group "Ökonomie", the same sub-group as the
                    ' individual revenue and cost items below.
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie", 2, "bja", "Ökonomie")
                    ' The same anschaffungskosten column is the numerator of both depreciation
                    ' formulas, so investment and depreciation share one cost base. Example: two
                    ' items of 120,000 € and 30,000 € give 150,000 € here, whatever their
                    ' afa_jahre or AfA category.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("inventar", String.Empty, "anschaffungskosten", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Paid revenues are one key figure per leistungen column kNNNN_sum. All of
                    ' them default to 0.0 when no value is found.
                    keyfigure = .Add_KeyFigure("bja1001", "Grundvergütung", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    ' The key number matches the column number: bja1001 reads k1001_sum. Every
                    ' revenue and cost item below keeps this pairing, for example bja2023 reads
                    ' k2023_sum and bja70101 reads k70101_sum.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1001_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                    ' bja1001 is the only figure in this method that receives Add_Adapter_Support,
                    ' here with the argument "0".
                    keyfigure.Add_Adapter_Support("0")

                    ' NawaRo-Bonus and the five bonuses after it (bja1002 to bja1007) have no
                    ' imputed counterpart. They map one to one onto Report10008 rows 3 to 8 and
                    ' otherwise enter only the paid revenue sum bja50004.
                    keyfigure = .Add_KeyFigure("bja1002", "NawaRo-Bonus", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1002_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1003", "KWK-Bonus", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1003_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1004", "Innovationsbonus", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1004_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1005", "Gülle-Bonus", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1005_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1006", "TA-Luft-Bonus", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1006_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1007", "LaPF-Bonus", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1007_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1008", "Wärmeverkauf", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1008_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1009", "Gärrestverkauf", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1009_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1010", "Entsorgungserlöse", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1010_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1011", "Gasverkauf", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1011_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1012", "Sonstige", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1012_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Imputed revenues bja1501–1504 are summed in bja50003. Each is also paired
                    ' with a paid item in a Report10008 row, for example row 2 = bja1001 +
                    ' bja1501.
                    keyfigure = .Add_KeyFigure("bja1501", "Ansatz Eigenstromverbrauch", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1501_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' The imputed items do not pair with paid items by number. bja1502 goes with
                    ' bja1008 in row 9, bja1503 with bja1009 in row 10 and bja1504 with bja1012 in
                    ' row 13. Only bja1501 lines up with bja1001, in row 2.
                    keyfigure = .Add_KeyFigure("bja1502", "Ansatz Eigenwärmeverbrauch", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1502_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1503", "Ansatz Gärrest (Düngerwert)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1503_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja1504", "Ansatz Sonstiges", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistungen)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k1504_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Paid costs are split over the sums as follows. bja2001, 2020–2024 feed
                    ' bja50006. bja2003–2006 and 2009 feed bja50010. bja2007 and 2011 feed
                    ' bja50012. bja2002, 2008 and 2010 feed bja50014. bja2012–2016 feed bja50016.
                    keyfigure = .Add_KeyFigure("bja2002", "Lohnarbeit / Maschinenmiete", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2002_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Personalaufwand is paired with the imputed wage bja2501 in report row 22 and
                    ' is the first direct item in bja50010 after the substrate sum.
                    keyfigure = .Add_KeyFigure("bja2003", "Personalaufwand", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2003_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Operating supplies stand alone in report row 24. Ignition oil bja2005 takes
                    ' row 23, so these two appear in reverse key order in the report.
                    keyfigure = .Add_KeyFigure("bja2004", "Sonstige Betriebsmittel und Schmierstoffe", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2004_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2005", "Zündöl", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2005_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Strombezug is paired with Ansatz Strom bja2506 in report row 26. Each of the
                    ' two also enters its own side's operating cost sum.
                    keyfigure = .Add_KeyFigure("bja2006", "Strombezug", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2006_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Building maintenance appears alone in report row 29. Together with bja2011
                    ' it makes up the paid building sum bja50012.
                    keyfigure = .Add_KeyFigure("bja2007", "Instandhaltung (Bauliche Anlage)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2007_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Technik maintenance stands alone in report row 35 and is a term of bja50014.
                    keyfigure = .Add_KeyFigure("bja2008", "Instandhaltung (Technik)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2008_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Consulting stands alone in report row 25 and is the last term of bja50010.
                    keyfigure = .Add_KeyFigure("bja2009", "Beratung", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2009_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' BHKW maintenance stands alone in report row 36 and is the last term of
                    ' bja50014.
                    keyfigure = .Add_KeyFigure("bja2010", "Instandhaltung (BHKW)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2010_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Miete, Pacht is paired with the imputed site lease bja2502 in report row 30.
                    keyfigure = .Add_KeyFigure("bja2011", "Miete, Pacht", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2011_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Gutachten appears in report row 41. Report rows 40 to 43 list bja2014,
                    ' bja2012, bja2013 and bja2015, which is not key order.
                    keyfigure = .Add_KeyFigure("bja2012", "Gutachten", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2012_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2013", "Berufsgenossenschaft", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2013_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Insurance and contributions appear in report row 40, ahead of bja2012 and
                    ' bja2013, and are a term of bja50016.
                    keyfigure = .Add_KeyFigure("bja2014", "Versicherung, Beiträge, Abgaben", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2014_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2015", "Verwaltung", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2015_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Sonstige Kosten is paired with the imputed bja2504 in report row 45.
                    keyfigure = .Add_KeyFigure("bja2016", "Sonstige Kosten", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2016_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' bja2001 is registered after bja2016, and bja2023 before bja2022. The sums
                    ' and report rows name these items by key, so the order of registration here
                    ' does not decide which sum they feed. bja2001 is paired with bja2505 in
                    ' report row 15.
                    keyfigure = .Add_KeyFigure("bja2001", "Substratkosten (Biomasse,..)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2001_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' The three substrate handling items bja2020, bja2021 and bja2023 are grouped
                    ' together in report row 16 and are terms of bja50006.
                    keyfigure = .Add_KeyFigure("bja2020", "Substrat (Biomasse-Logistik)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2020_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2021", "Substrat (Entnahme & Beschickung)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2021_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2023", "Substrat (Hilfs-, Verbrauchs-, Betriebsmittel, Sonstige)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2023_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Digestate logistics is paired with Ansatz Gärrest bja2508 in report row 19.
                    keyfigure = .Add_KeyFigure("bja2022", "Gärrest (Logistik,..)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2022_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Substrate-area maintenance is the last term of bja50006. In report row 18 it
                    ' sits next to the area-1 Standard depreciation bja6000199.
                    keyfigure = .Add_KeyFigure("bja2024", "Instandhaltung (Bereich Substrat)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2024_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Imputed costs are split over the sums as follows. 2505, 2507 and 2508 feed
                    ' bja50005. 2501 and 2506 feed bja50009. 2502 feeds bja50011. 2503 and 2504
                    ' feed bja50015.
                    keyfigure = .Add_KeyFigure("bja2501", "Ansatz Lohn", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2501_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2502", "Ansatz Pacht (Grundstück Biogasanlage)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2502_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Ansatz Zins enters bja50015 and report row 44. In row 44 it is added to the
                    ' plant-wide financing totals.
                    keyfigure = .Add_KeyFigure("bja2503", "Ansatz Zins (ohne Bereich Substrat)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2503_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2504", "Ansatz Sonstige", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2504_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' The imputed cost of unpaid substrate is paired with bja2001 in report row
                    ' 15.
                    keyfigure = .Add_KeyFigure("bja2505", "Ansatz für unentgeltlich verbrauchtes Substrat", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2505_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2506", "Ansatz Strom", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2506_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' The substrate interest estimate is the only imputed item in report row 17.
                    keyfigure = .Add_KeyFigure("bja2507", "Zinskostenansatz Substrat", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2507_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja2508", "Ansatz Gärrest", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k2508_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' kalkulatorische Abschreibungen Standard
                    Dim constraintL1b As New EVLAREL_KeyFigure.keyfigureConstraintList
                    ' constraintL1b pairs AfA category "5", labelled "Keine Afa" above, with
                    ' "NOT". It is built once and handed to both depreciation templates, and it is
                    ' not part of the per-figure constraint lists.
                    constraintL1b.AddConstraint(New EVLAREL_KeyFigure.keyfigureConstraint_AfaKategorie("5", "NOT"))

                    ' This is one row-function instance for the Standard template. The LANNETOR
                    ' template below gets its own instance of the same class rather than sharing
                    ' this one.
                    Dim myJTA As EVLAREL_KeyFigure.keyfigure_measured_DataRowFunction = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowFunction_Afa_Jahresteilabschreibung

                    ' The row function's target column name is only known from the object, so it
                    ' is wrapped in the same markers as the table columns. That lets the formula
                    ' refer to it like any other column.
                    Dim myRowFunctionSpecificColumnName As String = prefix + myJTA.GetRequiredTargetColumn + suffix
                    ' Standard depreciation per inventory row is anschaffungskosten / afa_jahre,
                    ' times the column supplied by the row function. Example: 120,000 € over 20
                    ' years gives 6,000 € with a column value of 1, and 3,000 € with 0.5. A row
                    ' with afa_jahre 0 leaves the division undefined for that row.
                    Dim myAjustedFormula As EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula( _
                            prefix + "anschaffungskosten" + suffix + "/" + prefix + "afa_jahre" + suffix _
                            + "*" + myRowFunctionSpecificColumnName _
                            )

                    ' The value column is left empty because the value comes from the formula.
                    ' constraintL1b and myJTA travel inside the template, so every key figure
                    ' built from it carries them in addition to its own constraint list.
                    Dim AdapterGetValue_MeasuredValue_ZWS_1 As EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template = _
                        New EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template( _
                        "inventar", String.Empty, String.Empty, "kf_werteverrechnung_summe" _
                        , constraintL1b, myAjustedFormula, myJTA _
                        )

                    ' kalkulatorische Abschreibungen (LANNETOR)
                    Dim myLANNETOR As EVLAREL_KeyFigure.keyfigure_measured_DataRowFunction = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowFunction_Afa_Jahresteilabschreibung

                    ' The column name comes from myLANNETOR, the row function that travels inside
                    ' ZWS_2. The LANNETOR formula therefore names the column of its own instance,
                    ' just as the Standard formula uses myJTA together with ZWS_1.
                    Dim myRowFunctionSpecificColumnName2 As String = prefix + myLANNETOR.GetRequiredTargetColumn + suffix

                    ' List-reference values get their own marker pair, distinct from the
                    ' prefix/suffix used for table columns and key figure keys.
                    Dim prefix_ik As String = "###lrilb_"
                    ' prefix_ik and suffix_ik are used only for the AfA years placeholder. The
                    ' substrate price and methane placeholders use prefix_lr and suffix_lr. If one
                    ' pair changes without the other, the two groups of formulas end up with
                    ' different markers.
                    Dim suffix_ik As String = "_ilblr###"

                    ' The three list-reference keys in this method, LR_afa_lannetor_satz,
                    ' LR_substrat_lannetor_preis and LR_ch4_nl_kg_otm, are distinct. Each is tied
                    ' to its own ListReference object in its own formula.
                    Dim TargetKeyFigureKey As String = "LR_afa_lannetor_satz"
                    ' The placeholder text and the separate TargetKeyFigureKey argument passed to
                    ' the formula are built from the same variable, which keeps them in step.
                    ' Editing one literal alone would separate them.
                    Dim TargetKeyFigureKeyColumnIdentificator As String = prefix_ik + TargetKeyFigureKey + suffix_ik

                    ' As its arguments are laid out, LANNETOR depreciation takes its years from
                    ' list_afasatz via the row's fkafasatz, column afa_jahre, and not from the
                    ' row's own afa_jahre.
                    Dim ListReference_afa As EVLAREL_KeyFigure.keyfigure_measured_ListReference = _
                     New EVLAREL_KeyFigure.keyfigure_measured_ListReference("fkafasatz", "list_afasatz", "id", "afa_jahre")

                    ' This has the same shape as the Standard formula, with the list years as
                    ' divisor. Example: 120,000 € with 15 list years and a column value of 1 gives
                    ' 8,000 €. The same row stating 20 years of its own gives 6,000 € under
                    ' Standard.
                    Dim myAjustedFormula2 As EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula( _
                            prefix + "anschaffungskosten" + suffix + "/" + TargetKeyFigureKeyColumnIdentificator _
                            + "*" + myRowFunctionSpecificColumnName2 _
                            , TargetKeyFigureKey _
                            , ListReference_afa _
                            )

                    ' This is the LANNETOR counterpart of ZWS_1. It uses the same table, aggregation
                    ' and constraintL1b, but the formula with list years and the separate row
                    ' function myLANNETOR.
                    Dim AdapterGetValue_MeasuredValue_ZWS_2 As EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template = _
                        New EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template( _
                        "inventar", String.Empty, String.Empty, "kf_werteverrechnung_summe" _
                        , constraintL1b, myAjustedFormula2, myLANNETOR _
                        )

                    ' Zinsansatz (Finanzierung)
                    Dim AdapterGetValue_MeasuredValue_ZWS_3a As EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template = _
                        New EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template( _
                        "finanzierung", String.Empty, "zins", "kf_werteverrechnung_summe", Nothing _
                        )
                    ' Gebühren (Finanzierung)
                    Dim AdapterGetValue_MeasuredValue_ZWS_15a As EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template = _
                        New EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template( _
                        "finanzierung", String.Empty, "gebuehr", "kf_werteverrechnung_summe", Nothing _
                        )


                    ' These hold the same text as prefix_ik and suffix_ik. The list-reference
                    ' placeholders for AfA years, substrate price and methane yield all use this
                    ' marker pair, not prefix/suffix.
                    Dim prefix_lr As String = "###lrilb_"
                    Dim suffix_lr As String = "_ilblr###"

                    ' This key names the list value for the LANNETOR substrate price and is passed
                    ' again to the formula below.
                    Dim TargetKeyFigureKey_lr As String = "LR_substrat_lannetor_preis"
                    ' This placeholder appears in myFrischMasseEintrag_alt. The same key text goes
                    ' to myAjustedFormula3 as TargetKeyFigureKey_lr, so both come from one
                    ' variable.
                    Dim TargetKeyFigureKeyColumnIdentificator_lr As String = prefix_lr + TargetKeyFigureKey_lr + suffix_lr

                    ' Substratkosten 'frei Eintrag'
                    Dim myFrischMasseEintrag_alt As String = prefix + "substrat_fm" + suffix _
                            + "*" + TargetKeyFigureKeyColumnIdentificator_lr

                    ' The arguments name the foreign key column, the list table, its key column
                    ' and the value column. This follows the same order as the AfA years and
                    ' methane references.
                    Dim ListReference_substrat As EVLAREL_KeyFigure.keyfigure_measured_ListReference = _
                     New EVLAREL_KeyFigure.keyfigure_measured_ListReference("fksubstrat", "list_substrat", "id", "standardpreis")

                    ' LANNETOR substrate cost per substrateinsatz row is substrat_fm times the
                    ' standardpreis of that substrate in list_substrat, reached via fksubstrat.
                    ' Example: 500 t at 30 €/t gives 15,000 €. Only the LANNETOR variant of bja50006
                    ' uses this template.
                    Dim myAjustedFormula3 As EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula( _
                            myFrischMasseEintrag_alt _
                            , TargetKeyFigureKey_lr _
                            , ListReference_substrat _
                            )

                    ' No constraint list and no row function are given, so every substrateinsatz
                    ' row counts.
                    Dim AdapterGetValue_MeasuredValue_ZWS_3 As EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template = _
                        New EVLAREL_KeyFigure.keyfigureAdapterGetValue_MeasuredValue_Template( _
                        "substrateinsatz", String.Empty, String.Empty, "kf_werteverrechnung_summe" _
                        , Nothing, myAjustedFormula3 _
                        )

                    ' The loop variables are declared outside the loops because they are set to
                    ' "99" after the loops and reused for the per-area, per-category and total
                    ' figures.
                    Dim vDefaultTargetValue As String = String.Empty
                    ' After the nested loop, both variables hold "5". The per-area loop then sets
                    ' the category to "99" on each pass, and the per-category loop sets the area
                    ' to "99". Before the totals both are set to "99" explicitly.
                    Dim vDefaultAFA_Kategorie As String = String.Empty
                    ' There are 6 areas × 6 categories = 36 combinations. Each is registered twice
                    ' (Standard and LANNETOR), giving 72 depreciation key figures.
                    For Each vDefaultTargetValue In V_BGA_Bereich.Keys
                        ' For each area, the inner loop runs over all six categories. The passes
                        ' go (0,0), (0,1) … (0,5), (1,0) … and end at (5,5), 36 in all.
                        For Each vDefaultAFA_Kategorie In V_AFA_Kategorie.Keys

                            ' A new constraint list is built per combination and shared by its
                            ' Standard and LANNETOR figures. Reusing one list across passes would keep
                            ' adding constraints from earlier combinations to it.
                            Dim constraintL1 As New EVLAREL_KeyFigure.keyfigureConstraintList
                            ' ***************************************************************************
                            constraintL1.AddConstraint(New EVLAREL_KeyFigure.keyfigureConstraint_BgaBereich(vDefaultTargetValue))
                            ' The area constraint is added before the category constraint. The
                            ' later loops each add only one of the two.
                            constraintL1.AddConstraint(New EVLAREL_KeyFigure.keyfigureConstraint_AfaKategorie(vDefaultAFA_Kategorie))
                            ' ***************************************************************************
                            keyfigure = _
                            .Add_KeyFigure( _
                            keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                            , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ") - Bereich " + V_BGA_Bereich(vDefaultTargetValue) + " - " + V_AFA_Kategorie(vDefaultAFA_Kategorie) _
                            , "€", GetType(System.Double).FullName, String.Empty _
                            )
                            ' The GUI sub-group text carries the approach's vName, so Standard and
                            ' LANNETOR figures are grouped separately under Report10008.
                            keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                            ' As the lists are built, one inventar row of area 2 and category 4 is
                            ' picked up by four Standard figures: the combination (2,4), area 2,
                            ' category 4 and the plant total. The same row is picked up by four
                            ' LANNETOR figures in the same way.
                            keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_1, constraintL1)
                            ' Every depreciation and financing figure in the loops and totals
                            ' defaults to 0.0#.
                            keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                            ' The reset keeps the finished figure from being configured by
                            ' mistake. The next key is still computed through this variable, as
                            ' noted above.
                            keyfigure = Nothing

                            ' This registration uses the same key arguments as the Standard figure
                            ' just registered. Only the trailing True and the LANNETOR vKey set it
                            ' apart. Keep both when copying this block, or two registrations with
                            ' the same key arguments result.
                            keyfigure = _
                            .Add_KeyFigure( _
                            keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                            , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ") - Bereich " + V_BGA_Bereich(vDefaultTargetValue) + " - " + V_AFA_Kategorie(vDefaultAFA_Kategorie) _
                            , "€", GetType(System.Double).FullName, String.Empty, True, EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey _
                            )
                            ' This LANNETOR figure is built from ZWS_2 with the same per-combination
                            ' constraint list as its Standard twin. Only the template differs.
                            keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")")
                            keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_2, constraintL1)
                            keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                            keyfigure = Nothing
                        Next
                    Next

                    ' This loop registers one set per area, with no category filter: financing
                    ' interest, financing fees and both depreciation variants for each plant area.
                    For Each vDefaultTargetValue In V_BGA_Bereich.Keys

                        ' "99" is not a key of V_AFA_Kategorie, so the labels in this loop must
                        ' not look it up. The SortedList indexer throws KeyNotFoundException for
                        ' an absent key, and the Catch would end registration here. The labels
                        ' therefore name only the area.
                        Dim constraintLaL As New EVLAREL_KeyFigure.keyfigureConstraintList
                        ' ***************************************************************************
                        constraintLaL.AddConstraint(New EVLAREL_KeyFigure.keyfigureConstraint_BgaBereich(vDefaultTargetValue))
                        ' ***************************************************************************
                        vDefaultAFA_Kategorie = "99"                                   'Keine Afakategorie ausgewählt

                        ' Each area's interest figure is keyed with category "99". By the pattern
                        ' the sums use, area "1" gives bja6200199 and area "4" gives bja6200499,
                        ' the two per-area interest keys named by literal text below.
                        keyfigure = .Add_KeyFigure( _
                        keyfigure.DefineKeyFigureKey("bja620", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                                               , "Finanzierung (Zinsen)" + " (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ") - Bereich " + V_BGA_Bereich(vDefaultTargetValue) _
                                               , "€", GetType(System.Double).FullName, String.Empty)
                        ' Financing reads zins and gebuehr from finanzierung with no formula and
                        ' no base constraint. Which rows count is set only by the constraint list
                        ' passed per key figure.
                        keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                        ' Within one pass, the same constraintLaL object is handed to all four
                        ' figures for that area. It must carry only the area filter, because a
                        ' category filter added here would narrow every one of them.
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_3a, constraintLaL)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                        ' The fee figure reads gebuehr through ZWS_15a with the same area filter.
                        ' Area "1" yields bja6400199, which bja50006 adds and which bja50016 and
                        ' row 44 subtract.
                        keyfigure = .Add_KeyFigure( _
                         keyfigure.DefineKeyFigureKey("bja640", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                         , "Finanzierung (Gebühren)" + " (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ") - Bereich " + V_BGA_Bereich(vDefaultTargetValue) _
                         , "€", GetType(System.Double).FullName, String.Empty _
                         )
                        keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_15a, constraintLaL)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                        ' Per-area Standard depreciation for area "1" is bja6000199, which feeds
                        ' bja50005 and report row 18. Area "4" gives bja6000499, a term of
                        ' bja70400. Example: area-1 items depreciating 6,000 € and 2,000 €,
                        ' neither in category 5, give 8,000 €.
                        keyfigure = _
                        .Add_KeyFigure( _
                          keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                          , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ") - Bereich " + V_BGA_Bereich(vDefaultTargetValue) _
                          , "€", GetType(System.Double).FullName, String.Empty _
                          )
                        keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                        ' Per-area depreciation reuses ZWS_1. The list here filters by area only,
                        ' so every AfA category except those removed by constraintL1b is summed.
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_1, constraintLaL)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                        ' The LANNETOR per-area figure repeats the key arguments of the Standard
                        ' figure above. Only the trailing True and the LANNETOR vKey tell it
                        ' apart, the same pairing as in the nested loop.
                        keyfigure = _
                        .Add_KeyFigure( _
                          keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                          , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ") - Bereich " + V_BGA_Bereich(vDefaultTargetValue) _
                          , "€", GetType(System.Double).FullName, String.Empty _
                          , True, EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey _
                          )
                        keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")")
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_2, constraintLaL)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                    Next

                    ' This loop registers one set per category, with no area filter. The financing
                    ' figures here carry the GUI flag False, while depreciation by category stays
                    ' visible.
                    For Each vDefaultAFA_Kategorie In V_AFA_Kategorie.Keys

                        ' Here the area is "99", which is not a key of V_BGA_Bereich. For the same
                        ' reason as in the per-area loop, the labels in this loop name only the
                        ' AfA category.
                        Dim constraintL2 As New EVLAREL_KeyFigure.keyfigureConstraintList
                        ' ***************************************************************************
                        constraintL2.AddConstraint(New EVLAREL_KeyFigure.keyfigureConstraint_AfaKategorie(vDefaultAFA_Kategorie))
                        ' ***************************************************************************
                        vDefaultTargetValue = "99"                                   'Kein Substratbereich ausgewählt

                        ' Per-category financing filters finanzierung rows by AfA category alone,
                        ' and the keys carry area "99". These two financing figures pass the GUI
                        ' flag False, while their per-area counterparts pass True.
                        keyfigure = .Add_KeyFigure( _
                          keyfigure.DefineKeyFigureKey("bja620", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                          , "Finanzierung (Zinsen)" + " (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ") - " + V_AFA_Kategorie(vDefaultAFA_Kategorie) _
                          , "€", GetType(System.Double).FullName, String.Empty _
                          )
                        keyfigure.Add_Adapter_GUI(False, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_3a, constraintL2)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                        keyfigure = .Add_KeyFigure( _
                         keyfigure.DefineKeyFigureKey("bja640", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                         , "Finanzierung (Gebühren)" + " (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ") - " + V_AFA_Kategorie(vDefaultAFA_Kategorie) _
                         , "€", GetType(System.Double).FullName, String.Empty _
                         )
                        keyfigure.Add_Adapter_GUI(False, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_15a, constraintL2)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                        ' Per-category Standard depreciation produces the keys the cost sums name.
                        ' Category "0" gives bja6009900 (bja50015, row 39) and category "3" gives
                        ' bja6009903 (bja50011, row 28). Category "1" gives bja6009901 (row 34),
                        ' "2" gives bja6009902 (row 32) and "4" gives bja6009904 (row 33); these
                        ' three are the terms of bja50013.
                        keyfigure = _
                        .Add_KeyFigure( _
                         keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                         , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ") - " + V_AFA_Kategorie(vDefaultAFA_Kategorie) _
                         , "€", GetType(System.Double).FullName, String.Empty _
                        )
                        keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_1, constraintL2)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                        ' This is the LANNETOR twin of the figure above, built from ZWS_2.
                        ' constraintL2 is shared by all four figures of the pass.
                        keyfigure = .Add_KeyFigure( _
                         keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                         , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ") - " + V_AFA_Kategorie(vDefaultAFA_Kategorie) _
                         , "€", GetType(System.Double).FullName, String.Empty _
                         , True, EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey _
                        )
                        keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")")
                        keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_2, constraintL2)
                        keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                        keyfigure = Nothing

                    Next

                    '   Gesamtsummen (ohne Bereich und ohne Afakategorie):
                    vDefaultTargetValue = "99"                                 'Kein Substratbereich ausgewählt
                    ' Totals use "99" for both area and category and an empty constraint list, so
                    ' no area or category filter is added. The sums below refer to the resulting
                    ' keys by literal text (bja6009999, bja6209999, bja6409999). They do the same
                    ' for per-area and per-category entries such as bja6200199 and bja6009903. Any
                    ' change to the base keys "bja600"/"bja620"/"bja640", to the "99" marker, or
                    ' to what DefineKeyFigureKey returns must be carried into those strings by
                    ' hand.
                    vDefaultAFA_Kategorie = "99"

                    ' The total interest figure is bja6209999. bja50016 and report row 44 add it
                    ' before taking out the area-1 entry. Example: 3,000 € interest in area 1 and
                    ' 7,000 € elsewhere give 10,000 € here.
                    keyfigure = .Add_KeyFigure( _
                          keyfigure.DefineKeyFigureKey("bja620", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                          , "Finanzierung (Zinsen)" + " (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")" _
                          , "€", GetType(System.Double).FullName, String.Empty _
                          )
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    ' A new empty list is passed rather than Nothing, so the total has a
                    ' constraint list with nothing in it.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_3a, New EVLAREL_KeyFigure.keyfigureConstraintList)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                    keyfigure = Nothing

                    ' The total fee figure bja6409999 is used the same way as the interest total.
                    ' It is added in bja50016 and row 44, and bja6400199 is taken back out.
                    keyfigure = .Add_KeyFigure( _
                      keyfigure.DefineKeyFigureKey("bja640", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                      , "Finanzierung (Gebühren)" + " (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")" _
                      , "€", GetType(System.Double).FullName, String.Empty _
                      )
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_15a, New EVLAREL_KeyFigure.keyfigureConstraintList)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                    keyfigure = Nothing

                    ' The total Standard depreciation bja6009999 is the term that bja50022
                    ' subtracts from the paid balance. It covers every inventar row that the
                    ' template's category-"5" exclusion lets through.
                    keyfigure = .Add_KeyFigure( _
                      keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                      , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")" _
                      , "€", GetType(System.Double).FullName, String.Empty _
                      )
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_1, New EVLAREL_KeyFigure.keyfigureConstraintList)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                    keyfigure = Nothing

                    ' The LANNETOR total uses the same key arguments as the Standard total and is
                    ' built from ZWS_2. It completes the set of four totals.
                    keyfigure = .Add_KeyFigure( _
                      keyfigure.DefineKeyFigureKey("bja600", vDefaultAFA_Kategorie, vDefaultTargetValue) _
                      , "Kalkulatorische Abschreibungen (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")" _
                      , "€", GetType(System.Double).FullName, String.Empty _
                      , True, EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey _
                      )
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_2, New EVLAREL_KeyFigure.keyfigureConstraintList)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                    keyfigure = Nothing

                    ' bja50005 and bja50006 are registered here as LANNETOR variants and again further
                    ' down as Standard sums under the same literal key. The trailing LANNETOR arguments
                    ' are the only thing that separates the two.
                    keyfigure = _
                     .Add_KeyFigure( _
                      "bja50005", "Substratkosten 'frei Eintrag' kalk. (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")" _
                      , "€", GetType(System.Double).FullName, String.Empty _
                      , True, EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey _
                      )
                    ' Only a default value adapter is attached to this figure. No table or formula
                    ' is configured for it in this method.
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (LANNETOR-Bewertung)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")")
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0)
                    keyfigure = Nothing

                    ' Under LANNETOR, the paid substrate cost is computed from substrate quantities and
                    ' list prices. It does not come from the booked betriebskosten columns that
                    ' the Standard bja50006 sums.
                    keyfigure = _
                     .Add_KeyFigure( _
                      "bja50006", "Substratkosten 'frei Eintrag' pag. (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")" _
                      , "€", GetType(System.Double).FullName, String.Empty _
                      , True, EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vKey _
                      )
                    ' The LANNETOR bja50006 gets its value from ZWS_3, the substrateinsatz
                    ' quantity × list price template. The Standard bja50006 below uses a sum
                    ' formula instead.
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (LANNETOR-Bewertung)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_LANNETOR.vName + ")")
                    ' Nothing is passed as the constraint list here, while the totals above pass a
                    ' new empty list.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue(AdapterGetValue_MeasuredValue_ZWS_3, Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)
                    keyfigure = Nothing


                    ' ******************************************************************************
                    '
                    '   Summen der Leistungen und Substratkosten:
                    '
                    keyfigure = .Add_KeyFigure( _
                         "bja50003", "Summe kalk. Leistungen", "€", GetType(System.Double).FullName, String.Empty)
                    ' Example for bja50003: 12,000 € own power use, 3,000 € own heat and 8,000 €
                    ' fertiliser value, with the fourth item at 0, give 23,000 €. The figure is
                    ' shown under the Report10008 sub-group of the Standard approach.
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistungen)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' A derived figure is formula text over other key figure keys. A misspelt key
                    ' is not caught when the string is concatenated here.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                    prefix + "bja1501" + suffix _
                    + " + " + prefix + "bja1502" + suffix _
                    + " + " + prefix + "bja1503" + suffix _
                    + " + " + prefix + "bja1504" + suffix _
                    )
                    keyfigure = Nothing

                    ' Example: 400,000 € base payment and 50,000 € heat sales, with every other
                    ' paid revenue at 0, give 450,000 €. Report row 14 adds this figure to
                    ' bja50003.
                    keyfigure = .Add_KeyFigure( _
                         "bja50004", "Summe pag. Leistungen", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistungen)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' This is the sum of all paid revenue items bja1001 to bja1012. A new revenue
                    ' item counts only once its key is added to this text.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                    prefix + "bja1001" + suffix _
                    + " + " + prefix + "bja1002" + suffix _
                    + " + " + prefix + "bja1003" + suffix _
                    + " + " + prefix + "bja1004" + suffix _
                    + " + " + prefix + "bja1005" + suffix _
                    + " + " + prefix + "bja1006" + suffix _
                    + " + " + prefix + "bja1007" + suffix _
                    + " + " + prefix + "bja1008" + suffix _
                    + " + " + prefix + "bja1009" + suffix _
                    + " + " + prefix + "bja1010" + suffix _
                    + " + " + prefix + "bja1011" + suffix _
                    + " + " + prefix + "bja1012" + suffix _
                    )
                    keyfigure = Nothing

                    ' bja50007, bja50009 and report row 20 all refer to the key bja50005. Example:
                    ' 15,000 € unpaid substrate, 3,000 € substrate interest, 1,500 € area-1
                    ' depreciation and 500 € digestate give 20,000 €.
                    keyfigure = .Add_KeyFigure( _
                    "bja50005", "Summe kalk. Substratkosten (frei Eintrag)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Imputed substrate costs cover unpaid substrate, interest on substrate,
                    ' digestate, and the depreciation entry bja6000199.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                    prefix + "bja2505" + suffix _
                    + " + " + prefix + "bja2507" + suffix _
                    + " + " + prefix + "bja6000199" + suffix _
                    + " + " + prefix + "bja2508" + suffix _
                    )
                    keyfigure = Nothing

                    ' Example: 60,000 + 5,000 + 4,000 + 3,000 + 2,000 € of substrate items, 2,500
                    ' € interest and 500 € fees in area 1, and 1,000 € maintenance give 78,000 €.
                    keyfigure = .Add_KeyFigure( _
                    "bja50006", "Summe pag. Substratkosten (frei Eintrag)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Paid substrate costs include the financing entries bja6200199 and
                    ' bja6400199. bja50016 subtracts the same two keys so they are not counted
                    ' twice.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                    prefix + "bja2001" + suffix _
                    + " + " + prefix + "bja2020" + suffix _
                    + " + " + prefix + "bja2021" + suffix _
                    + " + " + prefix + "bja2022" + suffix _
                    + " + " + prefix + "bja2023" + suffix _
                    + " + " + prefix + "bja6200199" + suffix _
                    + " + " + prefix + "bja6400199" + suffix _
                    + " + " + prefix + "bja2024" + suffix _
                    )
                    keyfigure = Nothing
                    '
                    ' ******************************************************************************


                    ' ******************************************************************************
                    '
                    '   Summen der Kosten und Salden:
                    '
                    keyfigure = .Add_KeyFigure( _
                         "bja50007", "Summe Substratkosten-freie Leistung (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Saldo)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Substrate-cost-free performance is revenue minus substrate cost, computed
                    ' per side. Example: 50,000 € kalk. revenue minus 20,000 € kalk. substrate
                    ' cost gives 30,000 €.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja50003" + suffix _
                 + " - " + prefix + "bja50005" + suffix _
                )
                    keyfigure = Nothing

                    ' Example: 450,000 € paid revenue minus 78,000 € paid substrate cost gives
                    ' 372,000 €.
                    keyfigure = .Add_KeyFigure( _
                         "bja50008", "Summe Substratkosten-freie Leistung (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Saldo)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50004" + suffix _
                + " - " + prefix + "bja50006" + suffix _
                )
                    keyfigure = Nothing

                    ' Example: 20,000 € imputed substrate cost, 15,000 € imputed wage and 5,000 €
                    ' imputed electricity give 40,000 €.
                    keyfigure = .Add_KeyFigure( _
                         "bja50009", "Summe Betriebskosten (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Operating costs contain the substrate sum bja50005 as one term. Through this
                    ' figure, substrate costs also sit inside bja50017, so adding bja50005 there
                    ' as well would count it twice.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50005" + suffix _
                        + " + " + prefix + "bja2501" + suffix _
                        + " + " + prefix + "bja2506" + suffix _
                    )
                    keyfigure = Nothing

                    ' Example: 78,000 € substrate plus 25,000 € personnel, 4,000 € supplies, 6,000
                    ' € ignition oil, 10,000 € electricity and 2,000 € consulting give 125,000 €.
                    keyfigure = .Add_KeyFigure( _
                         "bja50010", "Summe Betriebskosten (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' This is the paid counterpart of bja50009. It is the paid substrate sum plus
                    ' personnel, operating supplies, ignition oil, electricity purchase and
                    ' consulting.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50006" + suffix _
                        + " + " + prefix + "bja2003" + suffix _
                        + " + " + prefix + "bja2004" + suffix _
                        + " + " + prefix + "bja2005" + suffix _
                        + " + " + prefix + "bja2006" + suffix _
                        + " + " + prefix + "bja2009" + suffix _
                    )
                    keyfigure = Nothing

                    ' Example: 6,000 € depreciation on buildings and 2,000 € imputed site lease
                    ' give 8,000 €, the building figure used in the bja50017 example.
                    keyfigure = .Add_KeyFigure( _
                      "bja50011", "Summe Gebäudekosten (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Building costs are the depreciation entry bja6009903 plus the imputed lease
                    ' for the plant site.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja6009903" + suffix _
                         + " + " + prefix + "bja2502" + suffix _
                    )
                    keyfigure = Nothing

                    ' Paid building costs are building maintenance plus rent or lease. Report rows
                    ' 29 and 30 show these two terms, row 30 together with bja2502.
                    keyfigure = .Add_KeyFigure( _
                     "bja50012", "Summe Gebäudekosten (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja2007" + suffix _
                         + " + " + prefix + "bja2011" + suffix _
                    )
                    keyfigure = Nothing

                    ' Example: 20,000 € for category 2, 15,000 € for category 1 and 5,000 € for
                    ' category 4 give 40,000 €.
                    keyfigure = .Add_KeyFigure( _
                      "bja50013", "Summe Technik-/Maschinenkosten (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Technology and machinery costs are the depreciation entries bja6009902,
                    ' bja6009901 and bja6009904. bja6009900 goes to bja50015. No sum refers to a
                    ' category-5 entry.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja6009902" + suffix _
                         + " + " + prefix + "bja6009901" + suffix _
                         + " + " + prefix + "bja6009904" + suffix _
                    )
                    keyfigure = Nothing

                    ' Example: 8,000 € contract work, 12,000 € Technik maintenance and 15,000 €
                    ' BHKW maintenance give 35,000 €.
                    keyfigure = .Add_KeyFigure( _
                     "bja50014", "Summe Technik-/Maschinenkosten (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Paid technology costs are contract work, Technik maintenance and BHKW
                    ' maintenance.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja2002" + suffix _
                         + " + " + prefix + "bja2008" + suffix _
                         + " + " + prefix + "bja2010" + suffix _
                    )
                    keyfigure = Nothing

                    ' Example: 2,000 € depreciation in category 0, 2,500 € imputed interest and
                    ' 500 € other items give 5,000 €.
                    keyfigure = .Add_KeyFigure( _
                      "bja50015", "Summe Sonstige Kosten (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Other imputed costs are the depreciation entry bja6009900, imputed interest
                    ' and other imputed items.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja6009900" + suffix _
                         + " + " + prefix + "bja2503" + suffix _
                         + " + " + prefix + "bja2504" + suffix _
                    )
                    keyfigure = Nothing

                    keyfigure = .Add_KeyFigure( _
                     "bja50016", "Summe Sonstige Kosten (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Financing interest and fees enter here as plant-wide totals (bja6209999,
                    ' bja6409999). The entries bja6200199 and bja6400199 are taken back out,
                    ' because bja50006 already adds them to the paid substrate costs. Example:
                    ' 10,000 € total interest, of which 2,500 € is referenced as bja6200199, adds
                    ' 7,500 € here and 2,500 € in bja50006. That gives 10,000 € overall, counted
                    ' once.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja2012" + suffix _
                         + " + " + prefix + "bja2013" + suffix _
                         + " + " + prefix + "bja2014" + suffix _
                         + " + " + prefix + "bja2015" + suffix _
                         + " + " + prefix + "bja2016" + suffix _
                         + " + " + prefix + "bja6209999" + suffix _
                         + " + " + prefix + "bja6409999" + suffix _
                         + " - " + prefix + "bja6200199" + suffix _
                         + " - " + prefix + "bja6400199" + suffix _
                    )
                    keyfigure = Nothing

                    keyfigure = .Add_KeyFigure( _
                     "bja50017", "Summe Kosten (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Total imputed costs are operating + building + technology + other. Example:
                    ' 30,000 + 8,000 + 40,000 + 5,000 = 83,000 €.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja50009" + suffix _
                         + " + " + prefix + "bja50011" + suffix _
                         + " + " + prefix + "bja50013" + suffix _
                         + " + " + prefix + "bja50015" + suffix _
                 )
                    keyfigure = Nothing

                    ' Example: 125,000 € operating, 12,000 € building, 35,000 € technology and
                    ' 28,000 € other costs give 200,000 €.
                    keyfigure = .Add_KeyFigure( _
                  "bja50018", "Summe Kosten (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' This is the paid counterpart, built from the four paid group sums in the
                    ' same order.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50010" + suffix _
                         + " + " + prefix + "bja50012" + suffix _
                         + " + " + prefix + "bja50014" + suffix _
                         + " + " + prefix + "bja50016" + suffix _
                    )
                    keyfigure = Nothing

                    ' With the revenue example above, 23,000 € imputed revenue minus 83,000 €
                    ' imputed costs gives −60,000 €.
                    keyfigure = .Add_KeyFigure( _
                     "bja50019", "Saldo aus Kosten und Leistungen (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Saldo)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' Each balance is revenue minus cost on its own side. Paid and imputed values
                    ' are never mixed in a single balance.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja50003" + suffix _
                 + " - " + prefix + "bja50017" + suffix _
                )
                    keyfigure = Nothing

                    ' Example: 450,000 € paid revenue minus 200,000 € paid costs gives 250,000 €.
                    keyfigure = .Add_KeyFigure( _
                      "bja50020", "Saldo aus Kosten und Leistungen (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Saldo)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja50004" + suffix _
                         + " - " + prefix + "bja50018" + suffix _
                    )
                    keyfigure = Nothing

                    keyfigure = .Add_KeyFigure( _
                     "bja50021", "Substratkostenfreie Leistung (pag.+ kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Saldo)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' This adds the paid and imputed substrate-cost-free performance. Example:
                    ' 35,000 € paid and 30,000 € imputed give 65,000 €.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja50008" + suffix _
                 + " + " + prefix + "bja50007" + suffix _
                )
                    keyfigure = Nothing

                    ' Example: a paid balance of 250,000 € and a total Standard depreciation of
                    ' 40,000 € give 210,000 €.
                    keyfigure = .Add_KeyFigure( _
                      "bja50022", "Gewinn des Betriebszweiges (pag.+ kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, "Ökonomie", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' This takes the total Standard depreciation bja6009999 off the paid balance.
                    ' It is registered with the GUI flag False.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja50020" + suffix _
                         + " - " + prefix + "bja6009999" + suffix _
                    )
                    keyfigure = Nothing

                    keyfigure = .Add_KeyFigure( _
                     "bja50023", "Kalkulatorischer Gewinn", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Saldo)", 2, "bja", "Report10008 (" + EVLAREL_KeyFigure.Bewertungsansatz.Bewertungsansatz_Standard.vName + ")")
                    ' The imputed profit adds both balances. Example: a paid balance of 40,000 €
                    ' and an imputed balance of −15,000 € give 25,000 €.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         prefix + "bja50020" + suffix _
                         + " + " + prefix + "bja50019" + suffix _
                    )
                    ' SetAdapterBewertung is called here with the five arguments False, False,
                    ' 1.0, "EUR", True, the same values as for bja10001, bja10014 and bja10022.
                    ' bja50023 is the only bja50xxx sum that gets this call.
                    keyfigure.SetAdapterBewertung(False, False, 1.0, "EUR", True)
                    keyfigure = Nothing
                    '
                    ' ******************************************************************************


                    ' ************************
                    '  Ext. Wärmenutzung:
                    keyfigure = .Add_KeyFigure("bja70101", "Ext. WN: Verkauf Wärme", "€", GetType(System.Double).FullName, String.Empty)
                    ' The external heat use figures read k70NNN_sum columns from leistungen and
                    ' betriebskosten. None of the bja50xxx sums above refer to a bja70xxx key, so
                    ' these stay outside the plant result.
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistung)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    ' External heat use revenues are three paid items, bja70101 to bja70103, and
                    ' three imputed ones, bja70301 to bja70303. Each is read from leistungen, with
                    ' the key number as the column number.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k70101_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70102", "Ext. WN: Verkauf getrocknetes Material", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistung)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k70102_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70103", "Ext. WN: Sonstige Leistungen", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Leistung)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k70103_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' The imputed revenues use GUI group "Ökonomie (kalk. Leistung)". They are
                    ' summed in bja70300, separately from the paid sum bja70100.
                    keyfigure = .Add_KeyFigure("bja70301", "Ext. WN: Verkauf Wärme (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistung)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k70301_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70302", "Ext. WN: Verkauf getrocknetes Material (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistung)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k70302_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70303", "Ext. WN: Sonstige Leistungen (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (kalk. Leistung)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("leistungen", String.Empty, "k70303_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' The seven paid cost items bja70201 to bja70207 read betriebskosten. bja70200
                    ' sums them together with the area-4 financing interest.
                    keyfigure = .Add_KeyFigure("bja70201", "Ext. WN: Pag. Kosten für Strombezug", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70201_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70202", "Ext. WN: Pag. Kosten für Brennstoffe und sonst. Betriebsmittel", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70202_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70203", "Ext. WN: Pag. Kosten für Instandhaltung", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70203_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70204", "Ext. WN: Pag. Kosten für Personal", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70204_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70205", "Ext. WN: Pag. Kosten für Zukauf feuchtes Material (zum Trocknen)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70205_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70206", "Ext. WN: Pag. Kosten für Sonstiges", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70206_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70207", "Ext. WN: Pag. Kosten für Zukauf Wärme", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70207_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' The eight imputed cost items bja70401 to bja70408 also read betriebskosten.
                    ' bja70400 adds all eight plus the area-4 Standard depreciation.
                    keyfigure = .Add_KeyFigure("bja70401", "Ext. WN: Kalk. Kosten für Strombezug", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70401_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70402", "Ext. WN: Kalk. Kosten für Brennstoffe und sonst. Betriebsmittel", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70402_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70403", "Ext. WN: Kalk. Kosten für Instandhaltung", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70403_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70404", "Ext. WN: Kalk. Kosten für Personal", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70404_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70405", "Ext. WN: Kalk. Kosten für Zukauf feuchtes Material (zum Trocknen)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70405_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70406", "Ext. WN: Kalk. Kosten für Sonstiges", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70406_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    keyfigure = .Add_KeyFigure("bja70407", "Ext. WN: Kalk. Kosten für Zukauf Wärme", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70407_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Zinsansatz is the eighth imputed item and the last one bja70400 lists before
                    ' bja6000499.
                    keyfigure = .Add_KeyFigure("bja70408", "Ext. WN: Zinsansatz", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Ökonomie (Ext. Wärmeverwertung)")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("betriebskosten", String.Empty, "k70408_sum", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.Add_Adapter_GetValue_DefaultValue(0.0#)

                    ' Example: 20,000 € heat, 8,000 € dried material and 2,000 € other revenue
                    ' give 30,000 €.
                    keyfigure = .Add_KeyFigure("bja70100", "Ext. WN: Summe pag. Leistungen", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Ext. Wärmeverwertung)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja70101" + suffix _
                        + " + " + prefix + "bja70102" + suffix _
                        + " + " + prefix + "bja70103" + suffix _
                    )

                    ' The paid costs add bja6200499, the financing interest of area "4"
                    ' (Ext_Waermenutzung), to the seven direct items. Example: 15,000 € direct
                    ' costs and 2,000 € interest give 17,000 €.
                    keyfigure = .Add_KeyFigure("bja70200", "Ext. WN: Summe pag. Kosten", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Ext. Wärmeverwertung)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja70201" + suffix _
                        + " + " + prefix + "bja70202" + suffix _
                        + " + " + prefix + "bja70203" + suffix _
                        + " + " + prefix + "bja70204" + suffix _
                        + " + " + prefix + "bja70205" + suffix _
                        + " + " + prefix + "bja70206" + suffix _
                        + " + " + prefix + "bja70207" + suffix _
                        + " + " + prefix + "bja6200499" + suffix _
                    )

                    ' Example: 12,000 € imputed heat sales, with the other two imputed revenues at
                    ' 0, give 12,000 €.
                    keyfigure = .Add_KeyFigure("bja70300", "Ext. WN: Summe kalk. Leistungen", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Ext. Wärmeverwertung)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja70301" + suffix _
                        + " + " + prefix + "bja70302" + suffix _
                        + " + " + prefix + "bja70303" + suffix _
                    )

                    ' The imputed costs add bja6000499, the Standard depreciation of area "4", to
                    ' the eight imputed items. Example: 4,000 € of items and 3,000 € depreciation
                    ' give 7,000 €.
                    keyfigure = .Add_KeyFigure("bja70400", "Ext. WN: Summe kalk. Kosten", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Ext. Wärmeverwertung)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja70401" + suffix _
                        + " + " + prefix + "bja70402" + suffix _
                        + " + " + prefix + "bja70403" + suffix _
                        + " + " + prefix + "bja70404" + suffix _
                        + " + " + prefix + "bja70405" + suffix _
                        + " + " + prefix + "bja70406" + suffix _
                        + " + " + prefix + "bja70407" + suffix _
                        + " + " + prefix + "bja70408" + suffix _
                        + " + " + prefix + "bja6000499" + suffix _
                    )

                    ' With those figures, the imputed balance is 12,000 − 7,000 = 5,000 €.
                    keyfigure = .Add_KeyFigure("bja70500", "Ext. WN: Saldo (kalk.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Ext. Wärmeverwertung)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja70300" + suffix _
                         + " - " + prefix + "bja70400" + suffix _
                    )

                    ' With those figures, the paid balance is 30,000 − 17,000 = 13,000 €.
                    keyfigure = .Add_KeyFigure("bja70600", "Ext. WN: Saldo (pag.)", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Ext. Wärmeverwertung)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja70100" + suffix _
                         + " - " + prefix + "bja70200" + suffix _
                    )

                    ' Continuing the example, the overall balance is 5,000 + 13,000 = 18,000 €.
                    keyfigure = .Add_KeyFigure("bja70000", "Ext. WN: Saldo", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (Ext. Wärmeverwertung)", 2, "bja", "Report10008 (individuell)")
                    ' This gives the same value as bja70500 + bja70600, written out in full over
                    ' the four sums instead of referring to those two keys.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                         "( " + prefix + "bja70300" + suffix _
                         + " - " + prefix + "bja70400" + suffix _
                         + ") + (" + prefix + "bja70100" + suffix _
                         + " - " + prefix + "bja70200" + suffix _
                         + ")" _
                    )

                    'Reports: 10008

                    keyfigure = .Add_KeyFigure("evlarel10008002", "Bericht 10008 - Summe Zeile 2", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    ' Each Report10008 row joins a paid item with its imputed counterpart where
                    ' one exists, for example row 2 = Grundvergütung + Ansatz Eigenstromverbrauch.
                    ' Subtotal rows add the paid and imputed sums.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1001" + suffix _
                        + " + " + prefix + "bja1501" + suffix _
                    )

                    ' Rows 3 to 8 each hold a single paid bonus, bja1002 to bja1007, with no
                    ' imputed partner.
                    keyfigure = .Add_KeyFigure("evlarel10008003", "Bericht 10008 - Summe Zeile 3", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1002" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008004", "Bericht 10008 - Summe Zeile 4", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1003" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008005", "Bericht 10008 - Summe Zeile 5", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1004" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008006", "Bericht 10008 - Summe Zeile 6", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1005" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008007", "Bericht 10008 - Summe Zeile 7", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1006" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008008", "Bericht 10008 - Summe Zeile 8", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1007" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008009", "Bericht 10008 - Summe Zeile 9", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1008" + suffix _
                        + " + " + prefix + "bja1502" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008010", "Bericht 10008 - Summe Zeile 10", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1009" + suffix _
                        + " + " + prefix + "bja1503" + suffix _
                    )

                    ' Row 11 holds Gasverkauf bja1011 and row 12 holds Entsorgungserlöse bja1010,
                    ' the reverse of their key order.
                    keyfigure = .Add_KeyFigure("evlarel10008011", "Bericht 10008 - Summe Zeile 11", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1011" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008012", "Bericht 10008 - Summe Zeile 12", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1010" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008013", "Bericht 10008 - Summe Zeile 13", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja1012" + suffix _
                        + " + " + prefix + "bja1504" + suffix _
                    )

                    ' Row 14 equals the sum of rows 2 to 13. Together those rows contain bja1001
                    ' to bja1012 and bja1501 to bja1504 exactly once each, which is bja50004 +
                    ' bja50003. With the examples above, that is 473,000 €.
                    keyfigure = .Add_KeyFigure("evlarel10008014", "Bericht 10008 - Summe Zeile 14", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    ' Row 14 is total performance: paid plus imputed revenue sums.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50004" + suffix _
                        + " + " + prefix + "bja50003" + suffix _
                    )

                    ' Rows 15 to 19 split the substrate costs. Apart from the area-1 financing
                    ' entries bja6200199 and bja6400199, each term of bja50005 and bja50006
                    ' appears in exactly one of these rows.
                    keyfigure = .Add_KeyFigure("evlarel10008015", "Bericht 10008 - Summe Zeile 15", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2001" + suffix _
                        + " + " + prefix + "bja2505" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008016", "Bericht 10008 - Summe Zeile 16", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2020" + suffix _
                        + " + " + prefix + "bja2021" + suffix _
                        + " + " + prefix + "bja2023" + suffix _
                    )

                    ' Row 17 adds bja40003 and bja40004 to the imputed substrate interest bja2507.
                    ' It is the only row that names bja40xxx keys.
                    keyfigure = .Add_KeyFigure("evlarel10008017", "Bericht 10008 - Summe Zeile 17", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja40003" + suffix _
                        + " + " + prefix + "bja40004" + suffix _
                        + " + " + prefix + "bja2507" + suffix _
                    )

                    ' Row 18 places the area-1 Standard depreciation next to substrate-area
                    ' maintenance.
                    keyfigure = .Add_KeyFigure("evlarel10008018", "Bericht 10008 - Summe Zeile 18", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2024" + suffix _
                        + " + " + prefix + "bja6000199" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008019", "Bericht 10008 - Summe Zeile 19", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2022" + suffix _
                        + " + " + prefix + "bja2508" + suffix _
                    )

                    ' Row 20 is the paid plus imputed substrate total. Example: 78,000 € + 20,000
                    ' € = 98,000 €.
                    keyfigure = .Add_KeyFigure("evlarel10008020", "Bericht 10008 - Summe Zeile 20", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50006" + suffix _
                        + " + " + prefix + "bja50005" + suffix _
                    )

                    ' Row 21 equals row 14 minus row 20, because bja50008 and bja50007 are each
                    ' revenue minus substrate cost on their own side. Example: 473,000 − 98,000 =
                    ' 375,000 €.
                    keyfigure = .Add_KeyFigure("evlarel10008021", "Bericht 10008 - Summe Zeile 21", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50008" + suffix _
                        + " + " + prefix + "bja50007" + suffix _
                    )

                    ' Rows 22 to 26 cover the remaining operating cost items. Rows 22 and 26 pair
                    ' a paid item with its imputed counterpart; rows 23 to 25 are paid only.
                    keyfigure = .Add_KeyFigure("evlarel10008022", "Bericht 10008 - Summe Zeile 22", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2003" + suffix _
                        + " + " + prefix + "bja2501" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008023", "Bericht 10008 - Summe Zeile 23", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2005" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008024", "Bericht 10008 - Summe Zeile 24", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2004" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008025", "Bericht 10008 - Summe Zeile 25", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2009" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008026", "Bericht 10008 - Summe Zeile 26", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2006" + suffix _
                        + " + " + prefix + "bja2506" + suffix _
                    )

                    ' Row 27 equals row 20 plus rows 22 to 26. bja50010 + bja50009 expand to
                    ' bja50006 + bja50005 plus exactly the items in those five rows.
                    keyfigure = .Add_KeyFigure("evlarel10008027", "Bericht 10008 - Summe Zeile 27", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50010" + suffix _
                        + " + " + prefix + "bja50009" + suffix _
                    )

                    ' Row 28 is the Standard depreciation of category "3", the first term of
                    ' bja50011.
                    keyfigure = .Add_KeyFigure("evlarel10008028", "Bericht 10008 - Summe Zeile 28", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja6009903" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008029", "Bericht 10008 - Summe Zeile 29", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2007" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008030", "Bericht 10008 - Summe Zeile 30", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2011" + suffix _
                        + " + " + prefix + "bja2502" + suffix _
                    )

                    ' Row 31 equals rows 28 + 29 + 30, because bja50012 + bja50011 is bja2007 +
                    ' bja2011 + bja6009903 + bja2502.
                    keyfigure = .Add_KeyFigure("evlarel10008031", "Bericht 10008 - Summe Zeile 31", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50012" + suffix _
                        + " + " + prefix + "bja50011" + suffix _
                    )

                    ' Rows 32 to 34 list the depreciation of categories 2, 4 and 1. Rows 35 to 37
                    ' list the paid technology items.
                    keyfigure = .Add_KeyFigure("evlarel10008032", "Bericht 10008 - Summe Zeile 32", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja6009902" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008033", "Bericht 10008 - Summe Zeile 33", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja6009904" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008034", "Bericht 10008 - Summe Zeile 34", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja6009901" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008035", "Bericht 10008 - Summe Zeile 35", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2008" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008036", "Bericht 10008 - Summe Zeile 36", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2010" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008037", "Bericht 10008 - Summe Zeile 37", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2002" + suffix _
                    )

                    ' Row 38 equals the sum of rows 32 to 37, the six terms of bja50014 and
                    ' bja50013.
                    keyfigure = .Add_KeyFigure("evlarel10008038", "Bericht 10008 - Summe Zeile 38", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50014" + suffix _
                        + " + " + prefix + "bja50013" + suffix _
                    )

                    ' Row 39 is the category-"0" depreciation. Rows 39 to 45 together give row 46.
                    keyfigure = .Add_KeyFigure("evlarel10008039", "Bericht 10008 - Summe Zeile 39", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja6009900" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008040", "Bericht 10008 - Summe Zeile 40", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2014" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008041", "Bericht 10008 - Summe Zeile 41", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2012" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008042", "Bericht 10008 - Summe Zeile 42", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2013" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008043", "Bericht 10008 - Summe Zeile 43", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2015" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("evlarel10008044", "Bericht 10008 - Summe Zeile 44", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    ' Row 44 gathers the plant-wide financing totals plus imputed interest. It
                    ' takes out bja6200199 and bja6400199, matching the subtraction in bja50016.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja6209999" + suffix _
                        + " + " + prefix + "bja6409999" + suffix _
                        + " + " + prefix + "bja2503" + suffix _
                        + " - (" + prefix + "bja6200199" + suffix _
                        + " + " + prefix + "bja6400199" + suffix _
                        + ")" _
                    )

                    ' Row 45 pairs bja2016 with the other imputed items bja2504.
                    keyfigure = .Add_KeyFigure("evlarel10008045", "Bericht 10008 - Summe Zeile 45", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja2016" + suffix _
                        + " + " + prefix + "bja2504" + suffix _
                    )

                    ' Row 46 equals rows 39 to 45. bja50016 + bja50015 expand to exactly their
                    ' terms, including the financing totals less the area-1 entries, as in row 44.
                    keyfigure = .Add_KeyFigure("evlarel10008046", "Bericht 10008 - Summe Zeile 46", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50016" + suffix _
                        + " + " + prefix + "bja50015" + suffix _
                    )

                    ' Row 47 equals rows 27 + 31 + 38 + 46, because bja50018 and bja50017 are each
                    ' built from the four group sums behind those rows.
                    keyfigure = .Add_KeyFigure("evlarel10008047", "Bericht 10008 - Summe Zeile 47", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50018" + suffix _
                        + " + " + prefix + "bja50017" + suffix _
                    )

                    ' Row 48 equals row 14 minus row 47, because each balance is revenue minus
                    ' cost on its own side.
                    keyfigure = .Add_KeyFigure("evlarel10008048", "Bericht 10008 - Summe Zeile 48", "€", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Ökonomie (pag. Kosten)", 2, "bja", "Report10008 (individuell)")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue( _
                        prefix + "bja50020" + suffix _
                        + " + " + prefix + "bja50019" + suffix _
                    )

                    keyfigure = .Add_KeyFigure("bja10040", "Nutzvolumen BGA (alle Behälter)", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' Volumes are summed over all behaelter rows without a filter and have no
                    ' default value adapter.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("behaelter", String.Empty, "nettovolumen", "kf_werteverrechnung_summe", Nothing)

                    ' Gross volume is summed over all behaelter rows in the same way as net
                    ' volume, with no filter and no default adapter.
                    keyfigure = .Add_KeyFigure("bja10041", "Bruttovolumen BGA (alle Behälter)", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("behaelter", String.Empty, "bruttovolumen", "kf_werteverrechnung_summe", Nothing)

                    ' Working volume per container is nettovolumen × anteil_arbeitsvolumen / 100,
                    ' with the share held as a percentage. Example: 3,000 m³ at 80 gives 2,400 m³.
                    Dim vdefault10001 As String = prefix + "nettovolumen" + suffix + "*(" + prefix + "anteil_arbeitsvolumen" + suffix + "/100)"
                    ' myDM2 is a single formula object passed to two figures: bja10001 over all
                    ' containers and bja10044 over directly fed ones.
                    Dim myDM2 As EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula(vdefault10001)

                    ' No constraint list is passed for bja10001, so the working-volume formula
                    ' runs over every behaelter row. bja10045 subtracts this figure, and the
                    ' plant-wide volume load bja11007 and retention time bja11008 divide by it.
                    keyfigure = .Add_KeyFigure("bja10001", "Arbeitsvolumen (nur Gärbehälter)", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' The value column is empty because the value comes from the row formula
                    ' myDM2.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("behaelter", String.Empty, String.Empty, "kf_werteverrechnung_summe", Nothing, myDM2)
                    ' This uses the same five-argument SetAdapterBewertung values as bja50023.
                    keyfigure.SetAdapterBewertung(False, False, 1.0, "EUR", True)

                    ' constraintbja10001 is shared by bja10042, bja10043 and bja10044, so all
                    ' three count the same set of containers.
                    Dim constraintbja10001 As New EVLAREL_KeyFigure.keyfigureConstraintList
                    ' Only containers whose direkt_beschickt equals "-1" count. VB converts True
                    ' to the integer -1, so a field storing 1 would not match.
                    constraintbja10001.AddConstraint(New EVLAREL_KeyFigure.keyfigureConstraint_Individuell("=", "direkt_beschickt", "-1"))

                    ' Example: of two containers with 3,000 m³ and 2,000 m³ net volume, only the
                    ' directly fed 3,000 m³ container counts here.
                    keyfigure = .Add_KeyFigure("bja10042", "Nutzvolumen (1. Stufe = direkt beschickt)", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("behaelter", String.Empty, "nettovolumen", "kf_werteverrechnung_summe", constraintbja10001)

                    keyfigure = .Add_KeyFigure("bja10043", "Bruttovolumen (1. Stufe = direkt beschickt)", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("behaelter", String.Empty, "bruttovolumen", "kf_werteverrechnung_summe", constraintbja10001)

                    keyfigure = .Add_KeyFigure("bja10044", "Arbeitsvolumen (nur Gärbehälter der 1. Stufe)", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' This applies the same working-volume formula, restricted to directly fed
                    ' containers. Retention time and volume load of the first stage divide by this
                    ' figure.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("behaelter", String.Empty, String.Empty, "kf_werteverrechnung_summe", constraintbja10001, myDM2)

                    keyfigure = .Add_KeyFigure("bja10045", "Nutzbares Lagervolumen", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' Storage volume is all net volume minus working volume. Example: 5,000 m³ net
                    ' and 2,400 m³ working volume leave 2,600 m³.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10040" + suffix + " - " + prefix + "bja10001" + suffix)

                    ' Rated electrical power is summed over bhkw rows, so two units of 250 kW give
                    ' 500 kW. bja11004, bja11005 and bja11006 divide by this total.
                    keyfigure = .Add_KeyFigure("bja10002", "BHKW-Nennleistung (elektrisch)", "kW el.", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("bhkw", String.Empty, "leistungelektrisch", "kf_werteverrechnung_summe", Nothing)
                    ' Rated power and fresh mass use the same SetAdapterBewertung values: False,
                    ' True, 1.0, "EUR", True.
                    keyfigure.SetAdapterBewertung(False, True, 1.0, "EUR", True)

                    ' Fresh mass is the plain sum of substrat_fm. The volume, dry matter and
                    ' per-tonne figures below are all built on it.
                    keyfigure = .Add_KeyFigure("bja10003", "Frischmasse-Eintrag", "t", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[1] Bereich Substrat")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("substrateinsatz", String.Empty, "substrat_fm", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.SetAdapterBewertung(False, True, 1.0, "EUR", True)

                    keyfigure = .Add_KeyFigure("bja10004", "Frischvolumen-Eintrag", "m³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[1] Bereich Substrat")
                    ' Fresh volume is taken equal to fresh mass, that is 1 t per m³, so 8,000 t
                    ' give 8,000 m³. The retention times below divide by this figure.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10003" + suffix)

                    ' Dry mass per row is substrat_fm × substrat_tmanteil / 100. Example: 8,000 t
                    ' at 30 gives 2,400 t.
                    Dim vdefault10006 As String = prefix + "substrat_fm" + suffix + "*(" + prefix + "substrat_tmanteil" + suffix + "/100)"
                    ' myDM is used only by bja10006. bja10008 has its own formula, myDM3, with the
                    ' extra oTM factor.
                    Dim myDM As EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula(vdefault10006)

                    ' No constraint list is passed, so every substrateinsatz row contributes its
                    ' dry mass.
                    keyfigure = .Add_KeyFigure("bja10006", "Trockenmasse-Eintrag", "t", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[1] Bereich Substrat")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("substrateinsatz", String.Empty, String.Empty, "kf_werteverrechnung_summe", Nothing, myDM)

                    ' Organic dry mass per row is fm × TM % × oTM %, with the oTM share taken of
                    ' dry mass. Example: 8,000 t × 0.30 × 0.90 = 2,160 t.
                    Dim vdefault10008 As String = _
                        prefix + "substrat_fm" + suffix + " * (" _
                        + prefix + "substrat_tmanteil" + suffix + "/100) * (" _
                        + prefix + "substrat_otmanteil" + suffix + "/100)"
                    Dim myDM3 As EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula(vdefault10008)

                    ' bja10008 is the denominator of the oTM-based yields bja11003, bja12003 and
                    ' bja11052, and the numerator of both volume loads.
                    keyfigure = .Add_KeyFigure("bja10008", "Org. Trockenmasse-Eintrag", "t", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[1] Bereich Substrat")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("substrateinsatz", String.Empty, String.Empty, "kf_werteverrechnung_summe", Nothing, myDM3)

                    keyfigure = .Add_KeyFigure("bja10005", "Trockenmasse-Anteil Substrat", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[1] Bereich Substrat")
                    ' The share is computed from the sums, so it is mass-weighted rather than the
                    ' mean of row percentages. Example: 1,000 t at 20 % and 3,000 t at 40 % give
                    ' 1,400 / 4,000 = 35 %, not 30 %. Zero fresh mass leaves the quotient
                    ' undefined.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("(" + prefix + "bja10006" + suffix + " / " + prefix + "bja10003" + suffix + ")*100")

                    keyfigure = .Add_KeyFigure("bja10007", "Org. Trockenmassegehalt Substrat", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[1] Bereich Substrat")
                    ' This share is relative to dry mass, not fresh mass. Example: 2,160 / 2,400 =
                    ' 90 %.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("(" + prefix + "bja10008" + suffix + " / " + prefix + "bja10006" + suffix + ")*100")

                    ' Measured gas and electricity amounts come from ergaenzungsdaten columns
                    ' kgNNNNN, summed like the other measured figures.
                    keyfigure = .Add_KeyFigure("bja10010", "Biogas-Normertrag (gemessen)", "Nm³/a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10010", "kf_werteverrechnung_summe", Nothing)
                    ' Measured biogas uses the four-argument SetAdapterBewertung with 100.0 and
                    ' "Cent", as do bja12000 and bja10021.
                    keyfigure.SetAdapterBewertung(False, True, 100.0, "Cent")

                    keyfigure = .Add_KeyFigure("bja12000", "Methan-Normertrag (gemessen)", "Nm³/a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' Measured methane is measured biogas × methane content / 100. Example:
                    ' 1,000,000 Nm³ at 52 gives 520,000 Nm³. It refers to bja10012, which is
                    ' registered further down.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10010" + suffix + " * (" + prefix + "bja10012" + suffix + " / 100)")
                    keyfigure.SetAdapterBewertung(False, True, 100.0, "Cent")

                    keyfigure = .Add_KeyFigure("bja11001", "Biogasausbeute Frischmasse", "Nm³/t FM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' Specific yields divide the annual gas figure by a substrate input sum, and a
                    ' zero input leaves the quotient undefined. Example: 1,000,000 Nm³ / 8,000 t
                    ' FM = 125 Nm³/t FM.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10010" + suffix + " / " + prefix + "bja10003" + suffix)

                    ' Example: 1,000,000 Nm³ / 2,400 t TM ≈ 416.7 Nm³/t TM.
                    keyfigure = .Add_KeyFigure("bja11002", "Biogasausbeute Trockenmasse", "Nm³/t TM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10010" + suffix + " / " + prefix + "bja10006" + suffix)

                    ' Example: 1,000,000 Nm³ / 2,160 t oTM ≈ 463.0 Nm³/t oTM.
                    keyfigure = .Add_KeyFigure("bja11003", "Biogasausbeute Org. Trockenmasse", "Nm³/t oTM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10010" + suffix + " / " + prefix + "bja10008" + suffix)

                    ' The methane yields repeat the three biogas yields with bja12000 as
                    ' numerator. Example: 520,000 / 8,000 = 65 Nm³/t FM.
                    keyfigure = .Add_KeyFigure("bja12001", "Methanausbeute Frischmasse", "Nm³/t FM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja12000" + suffix + " / " + prefix + "bja10003" + suffix)

                    ' Example: 520,000 / 2,400 ≈ 216.7 Nm³/t TM.
                    keyfigure = .Add_KeyFigure("bja12002", "Methanausbeute Trockenmasse", "Nm³/t TM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja12000" + suffix + " / " + prefix + "bja10006" + suffix)

                    ' Example: 520,000 / 2,160 ≈ 240.7 Nm³/t oTM. This is the measured counterpart
                    ' of the per-oTM list value used in bja13001.
                    keyfigure = .Add_KeyFigure("bja12003", "Methanausbeute Org. Trockenmasse", "Nm³/t oTM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja12000" + suffix + " / " + prefix + "bja10008" + suffix)

                    ' The methane content is read with the summing aggregation and used as a
                    ' percentage number, so bja12000 divides it by 100 before multiplying.
                    keyfigure = .Add_KeyFigure("bja10012", "Methangehalt (gemessen)", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10012", "kf_werteverrechnung_summe", Nothing)

                    ' The methane heating value is one factor of the energy input in bja13010.
                    keyfigure = .Add_KeyFigure("bja10013", "Heizwert (Methan)", "kWh/Nm³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10013", "kf_werteverrechnung_summe", Nothing)

                    ' Ignition oil volume and its heating value bja10015 form the second energy
                    ' term of bja13010. Example: 10,000 l at 10 kWh/l give 100,000 kWh.
                    keyfigure = .Add_KeyFigure("bja10014", "Zündölverbrauch", "l/a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10014", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.SetAdapterBewertung(False, False, 1.0, "EUR", True)

                    keyfigure = .Add_KeyFigure("bja10015", "Heizwert Zündöl", "kWh/l", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10015", "kf_werteverrechnung_summe", Nothing)

                    ' Rated hours are the divisor of bja11011. Multiplied by rated power, they are
                    ' also the divisor of bja11004 and bja11006.
                    keyfigure = .Add_KeyFigure("bja10018", "Nennzeit BHKW", "h/a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10018", "kf_werteverrechnung_summe", Nothing)

                    ' Rated hours come from ergaenzungsdaten, while operating hours come from the
                    ' bhkw table's betriebsstunden.
                    keyfigure = .Add_KeyFigure("bja10019", "Betriebszeit BHKW", "h/a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    ' Operating hours are summed over bhkw rows, so two units running 4,000 h each
                    ' give 8,000 h.
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("bhkw", String.Empty, "betriebsstunden", "kf_werteverrechnung_summe", Nothing)

                    ' Produced energy is the numerator of bja11004, bja11005, bja11006 and
                    ' bja13010.
                    keyfigure = .Add_KeyFigure("bja10020", "Wirkarbeit (produzierte Strommenge)", "kWh el.", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10020", "kf_werteverrechnung_summe", Nothing)

                    ' Fed-in energy is the divisor of bja11010 and the numerator of bja11050 to
                    ' bja11052.
                    keyfigure = .Add_KeyFigure("bja10021", "Eingespeiste Arbeit (Strom)(EVU-Zähler)", "kWh el./a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10021", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.SetAdapterBewertung(False, True, 100.0, "Cent")

                    ' Heat sales use the same five-argument SetAdapterBewertung values as
                    ' bja10014.
                    keyfigure = .Add_KeyFigure("bja10022", "Wärmeabsatz (Abgabe an Dritte)", "kWh th.", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10022", "kf_werteverrechnung_summe", Nothing)
                    keyfigure.SetAdapterBewertung(False, False, 1.0, "EUR", True)

                    ' Purchased electricity is the numerator of bja11010.
                    keyfigure = .Add_KeyFigure("bja10023", "Zukauf Strom (EVU-Zähler)", "kWh el./a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[4] Bereich Gesamtanlage")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10023", "kf_werteverrechnung_summe", Nothing)

                    ' No derived figure in this method refers to bja10024.
                    keyfigure = .Add_KeyFigure("bja10024", "AKh (eigen)", "AKh/a", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[4] Bereich Gesamtanlage")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10024", "kf_werteverrechnung_summe", Nothing)

                    keyfigure = .Add_KeyFigure("bja10025", "Mathaneinspeisung (Abgabe an Dritte)", "Nm³ CH4", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10025", "kf_werteverrechnung_summe", Nothing)

                    ' bja10030 is the only figure here registered as System.Boolean, yet it still
                    ' uses the summing aggregation name. No default adapter is added for it.
                    keyfigure = .Add_KeyFigure("bja10030", "Überschusseinspeisung (el. Strom)", "Ja/Nein", GetType(System.Boolean).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, "Technik", 2, "bja", "[4] Bereich Gesamtanlage")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("ergaenzungsdaten", String.Empty, "kg10030", "kf_werteverrechnung_summe", Nothing)

                    ' The rated electrical efficiency is summed over bhkw rows with the same
                    ' aggregation as the other measured values. It carries the GUI flag False.
                    keyfigure = _
                     .Add_KeyFigure("bja10100", "Elektrischer Wirkungsgrad BHKW (Typenschild)", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("bhkw", String.Empty, "wirkungsgrad_el", "kf_werteverrechnung_summe", Nothing)

                    keyfigure = .Add_KeyFigure("bja11004", "Arbeitsausnutzung BHKW", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    ' Work utilisation is produced kWh over rated kW times rated hours, in
                    ' percent. Example: 4,000,000 kWh / (500 kW × 8,760 h) × 100 ≈ 91.3 %.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("(" + prefix + "bja10020" + suffix + " / (" + prefix + "bja10002" + suffix + " * " + prefix + "bja10018" + suffix + "))*100")

                    ' Average load divides produced energy by operating hours, then by rated
                    ' power. Example: 4,000,000 kWh / 8,500 h ≈ 470.6 kW, and 470.6 / 500 kW ≈
                    ' 0.94.
                    keyfigure = .Add_KeyFigure("bja11005", "Auslastung BHKW", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("((" + prefix + "bja10020" + suffix + " / " + prefix + "bja10019" + suffix + ") / " + prefix + "bja10002" + suffix + ")")

                    ' This is the bja11004 quotient without the factor 100. Example: 4,000,000 /
                    ' (500 × 8,760) ≈ 0.913.
                    keyfigure = .Add_KeyFigure("bja11006", "Elektrischer Nutzungsgrad", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10020" + suffix + " / (" + prefix + "bja10002" + suffix + " * " + prefix + "bja10018" + suffix + ")")

                    keyfigure = .Add_KeyFigure("bja11007", "Raumbelastung AV (BGA)", "kg oTM/(d*m³)", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' Volume load takes oTM in t, multiplies by 1000 for kg, divides by 365 for a
                    ' day, then divides by working volume. Example: 2,160 t gives about 5,918
                    ' kg/d, which over 2,400 m³ is about 2.47 kg oTM/(d·m³).
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("((" + prefix + "bja10008" + suffix + " * 1000) / 365 ) / " + prefix + "bja10001" + suffix)

                    keyfigure = .Add_KeyFigure("bja11008", "Hydraulische Verweilzeit AV (BGA)", "d", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' Retention time is working volume over daily input volume. Example: 2,400 m³
                    ' / (8,000 m³ / 365 ≈ 21.9 m³/d) ≈ 109.5 d.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10001" + suffix + " / (" + prefix + "bja10004" + suffix + " / 365)")

                    ' Example: 1,500 m³ first-stage working volume / 21.9 m³/d ≈ 68.5 d.
                    keyfigure = .Add_KeyFigure("bja11020", "Hydraulische Verweilzeit AV (1. Stufe)", "d", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' This uses the first-stage working volume bja10044, while the input volume is
                    ' still the whole plant's.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10044" + suffix + " / (" + prefix + "bja10004" + suffix + " / 365)")

                    ' Example: about 5,918 kg oTM/d over a first-stage working volume of 1,500 m³
                    ' gives about 3.95 kg oTM/(d·m³).
                    keyfigure = .Add_KeyFigure("bja11021", "Raumbelastung AV (1. Stufe)", "kg oTM/(d*m³)", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' This uses the first-stage working volume with the whole plant's oTM input,
                    ' matching the first-stage retention time above.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("((" + prefix + "bja10008" + suffix + " * 1000) / 365) / " + prefix + "bja10044" + suffix)

                    keyfigure = .Add_KeyFigure("bja11010", "Strom-Zukauf-Einspeisungsverhältnis", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[4] Bereich Gesamtanlage")
                    ' This is purchased over fed-in electricity, in percent. Example: 200,000 /
                    ' 4,000,000 × 100 = 5 %.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("(" + prefix + "bja10023" + suffix + " / " + prefix + "bja10021" + suffix + ")*100")

                    ' This divides operating hours by rated hours. Example: 8,500 / 8,760 ≈ 0.97.
                    keyfigure = .Add_KeyFigure("bja11011", "Betriebszahl BHKW", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10019" + suffix + " / " + prefix + "bja10018" + suffix)

                    ' Example: 4,000,000 kWh fed in / 8,000 t = 500 kWh/t FM.
                    keyfigure = .Add_KeyFigure("bja11050", "Stromeinspeisung Frischmasse", "kWh el./t FM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    ' The per-tonne electricity figures use fed-in energy bja10021, not produced
                    ' energy bja10020.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10021" + suffix + " / " + prefix + "bja10003" + suffix)

                    ' Example: 4,000,000 kWh / 2,400 t TM ≈ 1,666.7 kWh/t TM.
                    keyfigure = .Add_KeyFigure("bja11051", "Stromeinspeisung Trockenmasse", "kWh el./t TM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10021" + suffix + " / " + prefix + "bja10006" + suffix)

                    ' Example: 4,000,000 kWh / 2,160 t oTM ≈ 1,851.9 kWh/t oTM.
                    keyfigure = .Add_KeyFigure("bja11052", "Stromeinspeisung Org. Trockenmasse", "kWh el./t oTM", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10021" + suffix + " / " + prefix + "bja10008" + suffix)


                    ' Listentabellen-Referenz und "Standardbewertungseinträge"
                    Dim TargetKeyFigureKey_ch4 As String = "LR_ch4_nl_kg_otm"
                    ' The methane yield per kg oTM is read from list_substrat via fksubstrat,
                    ' column ch4_nl_kgotm. Its placeholder uses the list-reference markers.
                    Dim TargetKeyFigureKeyColumnIdentificator_ch4 As String = prefix_lr + TargetKeyFigureKey_ch4 + suffix_lr

                    ' This reference is declared here and assigned on the next line. It uses the
                    ' same foreign key, list table and key column as ListReference_substrat, but
                    ' reads ch4_nl_kgotm instead of standardpreis.
                    Dim ListReference As EVLAREL_KeyFigure.keyfigure_measured_ListReference
                    ListReference = New EVLAREL_KeyFigure.keyfigure_measured_ListReference( _
                    "fksubstrat", "list_substrat", "id" _
                    , "ch4_nl_kgotm" _
                    )

                    ' Methanertrag laut Substrateinsatz
                    Dim myFrischMasseEintrag As String = prefix + "substrat_fm" + suffix
                    ' myTM_Eintrag spells the same dry-mass expression as vdefault10006, with
                    ' different spacing. myOTM_Eintrag extends it by the oTM factor, like
                    ' vdefault10008. The three strings are built separately, so a change to one is
                    ' not carried into the others.
                    Dim myTM_Eintrag As String = myFrischMasseEintrag + " * (" + prefix + "substrat_tmanteil" + suffix + " / 100)"
                    Dim myOTM_Eintrag As String = myTM_Eintrag + " * (" + prefix + "substrat_otmanteil" + suffix + " / 100)"
                    ' Theoretical methane per row is oTM × list value, with no unit factor. With
                    ' oTM in t and the list value in Nl per kg oTM, 1 Nl/kg equals 1 Nm³/t.
                    ' Example: 2,160 t × 300 gives 648,000 Nm³.
                    Dim myOTM_Eintrag_mit_CH4menge As String = myOTM_Eintrag + " * " + TargetKeyFigureKeyColumnIdentificator_ch4
                    ' The formula, its placeholder key and its list reference go into one object,
                    ' as with myAjustedFormula2 and myAjustedFormula3. In all three cases the key
                    ' text comes from one variable.
                    Dim myAjustedFormula66 As EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula = _
                     New EVLAREL_KeyFigure.keyfigure_measured_DataRowCalculationFormula( _
                     myOTM_Eintrag_mit_CH4menge _
                     , TargetKeyFigureKey_ch4 _
                     , ListReference _
                     )

                    ' The theoretical yield sums the per-row formula over every substrateinsatz
                    ' row, since no constraint list is passed. It carries the GUI flag False.
                    keyfigure = .Add_KeyFigure("bja13001", "Methan-Normertrag theor. (SOLL-Wert laut Substrateinsatz)", "Nm³", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    keyfigure.Add_Adapter_GetValue_MeasuredValue("substrateinsatz", String.Empty, String.Empty, "kf_werteverrechnung_summe", Nothing, myAjustedFormula66)

                    keyfigure = .Add_KeyFigure("bja13002", "IST-SOLL-Vergleich: Methan-Normertrag", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(False, "Technik", 2, "bja", "[2] Bereich Biogas & Gärrest")
                    ' This is measured over theoretical methane, in percent. Example: 520,000 /
                    ' 648,000 × 100 ≈ 80.2 %. A zero theoretical yield leaves the quotient
                    ' undefined.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue("(" + prefix + "bja12000" + suffix + " / " + prefix + "bja13001" + suffix + ")*100")


                    keyfigure = .Add_KeyFigure("bja13010", "Elektrischer Nutzungsgrad BHKW (berechnet)", "%", GetType(System.Double).FullName, String.Empty)
                    keyfigure.Add_Adapter_GUI(True, "Technik", 2, "bja", "[3] Bereich Energie")
                    ' Energy input is methane × its heating value plus ignition oil × its heating
                    ' value. Dividing each term by 100 in the denominator turns the quotient into
                    ' percent. Example: 2,000,000 / (520,000 × 10 / 100 + 10,000 × 10 / 100) =
                    ' 2,000,000 / 53,000 ≈ 37.7 %.
                    keyfigure.Add_Adapter_GetValue_DerivatedValue(prefix + "bja10020" + suffix + " / ((" + prefix + "bja12000" + suffix + " * " + prefix + "bja10013" + suffix + " / 100) + (" + prefix + "bja10014" + suffix + " * " + prefix + "bja10015" + suffix + " / 100))")


                End With

            End If


        Catch ex As Exception

            ' Only ex.Message is shown, and the caller gets no exception. Figures added before the
            ' failure stay on the module.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")

        End Try

    End Sub
#End Region

End Class
