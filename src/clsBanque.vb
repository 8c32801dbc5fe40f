''' <summary>
''' Reads active banks from the BANQUE table to fill a ComboBox of ID/label items or a
''' pipe-separated list of labels, shows the bank management dialog, and looks up a bank's label
''' with a fall-back to the default bank.
''' </summary>
Public Class clsBanque
    Public Sub ChargeCombo(ByVal Combo As System.Windows.Forms.ComboBox, Optional ByVal BANQUE_ID_DEFAUT As Integer = -1, Optional ByVal AddTous As Boolean = False)
        Combo.Items.Clear()
        Dim DB As ClsDatabase = New ClsDatabase("")
        Dim ID As Integer = 0
        ' Selection rule: a row matching BANQUE_ID_DEFAUT wins, then the row flagged BANQUE_Defaut
        ' = 1, then index 0; with AddTous, index 0 is the "<Toutes>" item whose ID is "-1".
        Dim Selected As Integer = 0
        Dim Selected_Defaut As Integer = -1

        DB.SQL = "SELECT BANQUE_ID, BANQUE_Libelle, BANQUE_Defaut " &
                 "FROM BANQUE " &
                 "WHERE BANQUE_Actif=0 " &
                 "ORDER BY BANQUE_Libelle"
        DB.Reader()
        Combo.BeginUpdate()
        If AddTous Then Combo.Items.Add(New ClsItem("-1", "<Toutes>"))
        Combo.ValueMember = "ID"
        Combo.DisplayMember = "Libelle"
        While DB.Reader_Next
            ID = Combo.Items.Add(New ClsItem(CStr(DB.Read(0)), CStr(DB.Read(1))))
            ' When several rows carry the flag, the last one read is kept.
            If DB.Read("BANQUE_Defaut") = 1 Then Selected = ID
            If DB.Read("BANQUE_ID") = BANQUE_ID_DEFAUT Then Selected_Defaut = ID
        End While
        DB.Reader_Close()

        If Combo.Items.Count > 0 Then
            If Selected_Defaut = -1 Then
                Combo.SelectedIndex = Selected
            Else
                Combo.SelectedIndex = Selected_Defaut
            End If
        End If
        Combo.EndUpdate()
        DB.Dispose() : DB = Nothing
    End Sub
    Public Function ChargeComboFlex() As String
        ' Starts with a blank entry and "<Ajouter>", then each label followed by "|", for example
        ' " |<Ajouter>|A|B|".
        Dim Combo As String = " |<Ajouter>|"
        Dim DB As ClsDatabase = New ClsDatabase("")

        DB.SQL = "SELECT BANQUE_Libelle " &
                 "FROM BANQUE " &
                 "WHERE BANQUE_Actif=0 " &
                 "ORDER BY BANQUE_Libelle"
        DB.Reader()
        While DB.Reader_Next
            Combo &= DB.Read(0) & "|"
        End While
        DB.Reader_Close()
        DB.Dispose() : DB = Nothing

        Return Combo
    End Function

    Public Function Afficher() As Boolean
        Dim DIA_BANQUE_Gestion As frmBANQUE_Gestion = New frmBANQUE_Gestion
        If DIA_BANQUE_Gestion.ShowDialog() = System.Windows.Forms.DialogResult.OK Then 'Affiche
            Afficher = True
        Else
            Afficher = False
        End If
        DIA_BANQUE_Gestion.Dispose() : DIA_BANQUE_Gestion = Nothing
    End Function

    Public Function GetLibelle(ByVal BANQUE_ID As String) As String
        Dim DB As ClsDatabase = New ClsDatabase("")
        Dim Retour As String = ""

        Dim ID_Num As Long
        ' A non-numeric ID becomes -1, so only the default bank can match.
        If Not Long.TryParse(BANQUE_ID, ID_Num) Then ID_Num = -1
        DB.SQL = "SELECT BANQUE_LIBELLE FROM BANQUE WHERE (BANQUE_ID=" & ID_Num.ToString(System.Globalization.CultureInfo.InvariantCulture) & " OR BANQUE_DEFAUT=1)"
        ' Ascending order puts a non-default row matching the ID first, so the requested bank wins
        ' and the default bank is used only when no row has that ID; "" comes back when neither
        ' exists.
        DB.SQL &= " ORDER BY BANQUE_DEFAUT ASC"
        DB.Reader()
        If DB.Reader_Next() Then
            Retour = CStr(DB.Read(0))
        End If
        DB.Reader_Close()
        DB.Dispose() : DB = Nothing

        Return Retour
    End Function

End Class
