Imports System.Windows.Forms

''' <summary>
''' Holds one payment-terms record in mREGLEMENT, made of a header row from table mREGLEMENT and its
''' lines from mREGLEMENTDet, linked by mREGLEMENT_ID. It loads the record, drives the
''' frmModeReglement_Modifier dialog to add or edit it, fills combo boxes, and flags records as
''' deleted or as the default.
''' </summary>
Public Class clsmReglement

    ''' <summary>
    ''' Header row of table mREGLEMENT. The flags are kept as strings. Actif "0" means active, since
    ''' the queries filter on ACTIF=0 and Supprimer sets it to 1. Defaut "1" marks the one default
    ''' record written by SetDefaut.
    ''' </summary>
    Structure smREGLEMENT

        Public mREGLEMENT_ID As String
        Public mREGLEMENT_Libelle As String
        Public mREGLEMENT_Actif As String
        Public mREGLEMENT_Defaut As String
        ''' <summary>
        ''' VB Collection of smREGLEMENT_Det values, one per mREGLEMENTDet row. Each Add boxes a
        ''' copy of the structure, so later changes to the local variable do not reach stored
        ''' entries.
        ''' </summary>
        Public mREGLEMENT_Det As Collection

    End Structure
    ''' <summary>
    ''' One detail line, with each field matching the mREGLEMENTDet column of the same name.
    ''' mREGLEMENTDet_ID is "0" until a database key is known. Apart from Part and the two text
    ''' fields, the values are put into SQL unquoted, so they must hold numeric text.
    ''' </summary>
    Structure smREGLEMENT_Det

        Public mREGLEMENTDet_ID As String
        Public Part As Decimal
        Public mREGLEMENTDet_Libelle As String

        Public Echeance_Jour As Integer
        Public Echeance_DecalageType As String
        Public Echeance_Decalage As Integer
        Public Echeance_Automatique As String
        Public ModeReglement As String
        Public Echeance_Devis As String
        Public Banque_Id As String

    End Structure
    Public Enum emREGLEMENT_Det

        Pas_Decalage = 0
        Fin_De_Mois = 1
        Le_xx_Du_Mois = 2

    End Enum

    ''' <summary>
    ''' Shared state of the instance. ChargemREGLEMENT, Ajouter and Modifier fill it.
    ''' Ajouter(ComboBox) and SetDefaut read it after those calls.
    ''' </summary>
    Public mREGLEMENT As smREGLEMENT

    ''' <summary>
    ''' Creates the collection up front so that Ajouter can Add lines without meeting a Nothing
    ''' reference.
    ''' </summary>
    Public Sub New()

        mREGLEMENT.mREGLEMENT_Det = New Collection

    End Sub
    ''' <summary>
    ''' Passes Force_Afficher True, so a record already flagged inactive still loads.
    ''' </summary>
    Public Sub New(ByVal mREGLEMENT_ID As String)

        ChargemREGLEMENT(mREGLEMENT_ID, True)

    End Sub
    ''' <summary>
    ''' Returns the label of an active record, or "" when the ID is unknown or the record is
    ''' inactive. The ID is put into the SQL unquoted, so it must be numeric text.
    ''' </summary>
    Public Function GetmReglement(ByVal mREGLEMENT_ID As String) As String

        Dim Libelle As String = ""
        Dim Database As New ClsDatabase("")

        Database.SQL = "SELECT mREGLEMENT_Libelle FROM mREGLEMENT WHERE mREGLEMENT_ID=" & mREGLEMENT_ID
        Database.SQL &= " AND mREGLEMENT_ACTIF=0 ORDER BY mREGLEMENT_DEFAUT"
        Database.Reader()
        If Database.Reader_Next Then

            Libelle = Database.Read("mREGLEMENT_Libelle")

        End If
        Database.Reader_Close()
        Database.Dispose()
        Database = Nothing

        Return Libelle

    End Function
    ''' <summary>
    ''' True as soon as one line of the record has Echeance_Automatique=1. The header's active flag
    ''' is not checked, and a record with no lines gives False.
    ''' </summary>
    Public Function IsEcheance_Automatique(ByVal mREGLEMENT_ID As String) As Boolean

        Dim Resultat As Boolean
        Dim Database As New ClsDatabase("")

        Resultat = False

        Database.SQL = "SELECT mREGLEMENT_ID FROM mREGLEMENTDet "
        Database.SQL &= "WHERE mREGLEMENT_ID=" & mREGLEMENT_ID
        Database.SQL &= " AND Echeance_Automatique=1"
        Database.Reader()
        If Database.Reader_Next Then

            Resultat = True

        End If
        Database.Reader_Close()
        Database.Dispose()
        Database = Nothing

        Return Resultat

    End Function
    ''' <summary>
    ''' Resets the line collection first, so repeated calls do not pile up lines. If no header row
    ''' matches, or it is inactive and Force_Afficher is False, the collection stays empty and the
    ''' header fields keep their previous values.
    ''' </summary>
    Public Sub ChargemREGLEMENT(ByVal mREGLEMENT_ID As String, ByVal Force_Afficher As Boolean)
        Dim Reg_Det As smREGLEMENT_Det
        Dim Database As New ClsDatabase("")

        mREGLEMENT.mREGLEMENT_Det = New Collection
        Database.SQL = "SELECT * FROM mREGLEMENT WHERE mREGLEMENT_ID=" & mREGLEMENT_ID & " "
        If Force_Afficher = False Then
            Database.SQL &= " AND mREGLEMENT_ACTIF=0 "
        End If
        Database.SQL &= "ORDER BY mREGLEMENT_DEFAUT"
        Database.Reader()
        If Database.Reader_Next Then

            mREGLEMENT.mREGLEMENT_Actif = Database.Read("mREGLEMENT_Actif")
            mREGLEMENT.mREGLEMENT_Libelle = Database.Read("mREGLEMENT_Libelle")
            mREGLEMENT.mREGLEMENT_Defaut = Database.Read("mREGLEMENT_Defaut")
            mREGLEMENT.mREGLEMENT_ID = Database.Read("mREGLEMENT_ID")
            ' The same ClsDatabase is reused for the detail query, so the header reader must be
            ' closed first.
            Database.Reader_Close()

            ' Uses the ID read back from the row rather than the parameter, so the lines match the
            ' loaded header.
            Database.SQL = "SELECT * FROM mREGLEMENTDet WHERE mREGLEMENT_ID=" & mREGLEMENT.mREGLEMENT_ID
            Database.Reader()
            While Database.Reader_Next

                Reg_Det.Echeance_Decalage = Database.dbRead("Echeance_Decalage")
                Reg_Det.Echeance_DecalageType = Database.dbRead("Echeance_DecalageType")
                Reg_Det.Echeance_Jour = Database.dbRead("Echeance_Jour")
                Reg_Det.mREGLEMENTDet_ID = Database.dbRead("mREGLEMENTDet_ID")
                Reg_Det.Part = Database.dbRead("Part")
                Reg_Det.mREGLEMENTDet_Libelle = Database.dbRead("mREGLEMENTDet_Libelle")
                Reg_Det.Echeance_Automatique = Database.dbRead("Echeance_Automatique")
                Reg_Det.ModeReglement = Database.dbRead("ModeReglement")
                Reg_Det.Echeance_Devis = Database.dbRead("Echeance_Devis")
                Reg_Det.Banque_Id = Database.Read("Banque_Id")
                mREGLEMENT.mREGLEMENT_Det.Add(Reg_Det)
                ' In VB, assigning Nothing to a structure resets every field to its default. Each
                ' row therefore starts clean, and the copy already added to the collection is
                ' unaffected.
                Reg_Det = Nothing

            End While
            Database.Reader_Close()

        End If
        Database.Dispose()
        Database = Nothing

    End Sub
    ''' <summary>
    ''' Soft delete: sets mREGLEMENT_ACTIF=1 instead of removing rows, so detail lines stay in
    ''' mREGLEMENTDet. An ID of "" or "0", the default record, or a "No" answer all leave the
    ''' function returning its default value False.
    ''' </summary>
    Public Function Supprimer(ByVal ID As String) As Boolean
        Dim Database As ClsDatabase

        If ID = "" Or ID = "0" Then Exit Function

        Database = New ClsDatabase("")

        ' Runs before the confirmation prompt, so the user is never asked about a record that
        ' cannot be removed.
        Database.SQL = "SELECT * FROM mREGLEMENT WHERE mREGLEMENT_Defaut=1 AND mREGLEMENT_ID=" & ID
        Database.Reader()
        If Database.Reader_Next Then
            Database.Reader_Close()
            Database.Dispose()
            Database = Nothing
            MsgBox("Vous ne pouvez pas supprimer le mode de règlement par défaut !")
            Supprimer = False
            Exit Function
        End If
        Database.Reader_Close()

        If MsgBox("Etes-vous sûr de vouloir supprimer ce mode de règlement ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Database.SQL = "UPDATE mREGLEMENT SET mREGLEMENT_ACTIF=1 WHERE mREGLEMENT_ID=" & ID
            Database.Execute()
            Supprimer = True
            Database.Dispose()
            Database = Nothing

        Else

            Database.Dispose()
            Database = Nothing
        End If
    End Function
    ''' <summary>
    ''' Opens the dialog in add mode, with the bank combo loaded but disabled. On OK it inserts the
    ''' header as active and not default, takes the key returned by Database.Insert as the new ID,
    ''' then inserts one mREGLEMENTDet row per grid row. On cancel nothing is written and False is
    ''' returned.
    ''' </summary>
    Public Function Ajouter() As Boolean
        Dim Frm As New frmModeReglement_Modifier
        Dim Database As ClsDatabase
        Dim i As Integer
        Dim Banque As clsBanque

        Ajouter = False

        Frm.lblTitre.Text = "Ajouter un mode de règlement"
        Frm.Text = Frm.lblTitre.Text
        Frm.CmdAjouter.BringToFront()

        Banque = New clsBanque
        Banque.ChargeCombo(Frm.CmbBanque, -1, False)
        Banque = Nothing

        Frm.CmbBanque.Enabled = False
        Frm.cmdBanque.Enabled = False
        If (Frm.ShowDialog = DialogResult.OK) Then

            Dim Reg_Det As smREGLEMENT_Det

            Database = New ClsDatabase("")
            mREGLEMENT.mREGLEMENT_Actif = "0"
            mREGLEMENT.mREGLEMENT_Libelle = Frm.txtLibelle.Text
            mREGLEMENT.mREGLEMENT_Defaut = "0"

            Database.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES "
            Database.SQL &= "('" & Frm.txtLibelle.TextSQL & "',0,0)"
            ' The key is needed before the loop, because every line insert writes it as
            ' mREGLEMENT_ID.
            mREGLEMENT.mREGLEMENT_ID = Database.Insert("mREGLEMENT_ID", "mREGLEMENT")

            ' Grid row 0 is not read as data. A grid with Rows = 3 gives i = 1 and 2, so two lines
            ' are saved, and Rows = 1 saves none.
            For i = 1 To Frm.TabReglementDet.Rows - 1

                ' Clears the structure so that no field carries over from the previous grid row.
                Reg_Det = Nothing

                Reg_Det.Echeance_Decalage = Frm.TabReglementDet(i, Frm.Col_Echeance_Decalage)
                Reg_Det.Echeance_DecalageType = Frm.TabReglementDet(i, Frm.Col_Echeance_DecalageType)
                Reg_Det.Echeance_Jour = Frm.TabReglementDet(i, Frm.Col_Echeance_Jour)
                Reg_Det.mREGLEMENTDet_ID = "0"
                Reg_Det.Part = Frm.TabReglementDet(i, Frm.Col_Part)
                Reg_Det.mREGLEMENTDet_Libelle = Frm.TabReglementDet(i, Frm.Col_mREGLEMENTDet_Libelle)
                Reg_Det.Echeance_Automatique = Frm.TabReglementDet(i, Frm.Col_Echeance_Automatique)
                Reg_Det.ModeReglement = Frm.TabReglementDet(i, Frm.Col_ModeReglement)
                Reg_Det.Echeance_Devis = Frm.TabReglementDet(i, Frm.Col_Echeance_Devis)
                Reg_Det.Banque_Id = Frm.TabReglementDet(i, Frm.Col_Banque_ID)

                Database.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, "
                Database.SQL &= "Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_Id) "
                ' Part goes through FormatNombreSQL, and in the two text values single quotes are
                ' doubled. Every other value is concatenated as it stands.
                Database.SQL &= "VALUES (" & mREGLEMENT.mREGLEMENT_ID & "," & FormatNombreSQL(Reg_Det.Part) & ",'"
                Database.SQL &= Replace(Reg_Det.mREGLEMENTDet_Libelle, "'", "''") & "'," & Reg_Det.Echeance_Jour & ","
                Database.SQL &= Reg_Det.Echeance_DecalageType & "," & Reg_Det.Echeance_Decalage & ","
                Database.SQL &= Reg_Det.Echeance_Automatique & ",'" & Replace(Reg_Det.ModeReglement, "'", "''") & "'," &
                                Reg_Det.Echeance_Devis & "," & Reg_Det.Banque_Id & ")"
                ' Stores the generated key in the line before adding it to the collection, so the
                ' in-memory lines carry real IDs.
                Reg_Det.mREGLEMENTDet_ID = Database.Insert("mREGLEMENTDet_ID", "mREGLEMENTDet")
                mREGLEMENT.mREGLEMENT_Det.Add(Reg_Det)

            Next

            Ajouter = True
            Database.Dispose()
            Database = Nothing

        Else

            Ajouter = False

        End If
        Frm.Dispose()
        Frm = Nothing
    End Function
    ''' <summary>
    ''' Runs the add dialog. On success it adds a ClsItem with the new ID and label to the given
    ''' combo and selects it, using the index that Items.Add returns.
    ''' </summary>
    Public Function Ajouter(ByVal ComboBox As Windows.Forms.ComboBox) As Boolean
        If Ajouter() = True Then

            Dim Item As ClsItem = New ClsItem(mREGLEMENT.mREGLEMENT_ID, mREGLEMENT.mREGLEMENT_Libelle)
            ComboBox.SelectedIndex = ComboBox.Items.Add(Item)
            Item = Nothing
            Return True

        End If
        Return False
    End Function
    ''' <summary>
    ''' Loads the header and lines into the dialog grid and shows it. On OK it rewrites the label,
    ''' deletes all of the record's lines and re-inserts them from the grid. It returns False if the
    ''' ID is not found or the user cancels.
    ''' </summary>
    Public Function Modifier(ByVal mREGLEMENT_ID As String) As Boolean
        Dim Frm As New frmModeReglement_Modifier
        Dim i As Integer
        Dim j As Integer
        Dim Database As New ClsDatabase("")
        Dim Reg_Det As smREGLEMENT_Det
        Dim Banque As clsBanque

        Modifier = False
        ' Wait cursor covers the loading phase and is restored just before the modal dialog opens.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Frm.lblTitre.Text = "Modifier un mode de règlement"
        Frm.Text = Frm.lblTitre.Text
        Frm.cmdModifier.BringToFront()

        Banque = New clsBanque
        Banque.ChargeCombo(Frm.CmbBanque, -1, False)
        Banque = Nothing

        Database.SQL = "SELECT * FROM mREGLEMENT WHERE mREGLEMENT_ID=" & mREGLEMENT_ID
        Database.Reader()
        If Database.Reader_Next Then

            mREGLEMENT.mREGLEMENT_ID = Database.Read("mREGLEMENT_ID")
            mREGLEMENT.mREGLEMENT_Libelle = Database.Read("mREGLEMENT_Libelle")
            mREGLEMENT.mREGLEMENT_Actif = Database.Read("mREGLEMENT_Actif")
            mREGLEMENT.mREGLEMENT_Defaut = Database.Read("mREGLEMENT_Defaut")
            Frm.txtLibelle.Text = mREGLEMENT.mREGLEMENT_Libelle
            Frm.lblID.Text = mREGLEMENT.mREGLEMENT_ID

        Else

            Database.Reader_Close()
            Database.Dispose()
            Database = Nothing
            Frm.Dispose()
            Frm = Nothing
            Exit Function

        End If
        Database.Reader_Close()

        Database.SQL = "SELECT * FROM mREGLEMENTDet WHERE mREGLEMENT_ID=" & mREGLEMENT.mREGLEMENT_ID
        Database.Reader()
        While Database.Reader_Next

            Reg_Det.mREGLEMENTDet_ID = Database.Read("mREGLEMENTDet_ID")
            Reg_Det.Part = Database.Read("Part")
            Reg_Det.mREGLEMENTDet_Libelle = Database.Read("mREGLEMENTDet_Libelle")
            Reg_Det.Echeance_Jour = Database.Read("Echeance_Jour")
            Reg_Det.Echeance_DecalageType = Database.Read("Echeance_DecalageType")
            Reg_Det.Echeance_Decalage = Database.Read("Echeance_Decalage")
            Reg_Det.Echeance_Automatique = Database.Read("Echeance_Automatique")
            Reg_Det.ModeReglement = Database.Read("ModeReglement")
            Reg_Det.Echeance_Devis = Database.Read("Echeance_Devis")
            Reg_Det.Banque_Id = Database.Read("Banque_Id")
            mREGLEMENT.mREGLEMENT_Det.Add(Reg_Det)

            'Mise à jour du tableau

            j = Frm.TabReglementDet.Rows
            Frm.TabReglementDet.Rows += 1
            Frm.TabReglementDet(j, Frm.Col_Echeance_Automatique) = Reg_Det.Echeance_Automatique
            Frm.TabReglementDet(j, Frm.Col_Echeance_Decalage) = Reg_Det.Echeance_Decalage
            Frm.TabReglementDet(j, Frm.Col_Echeance_DecalageType) = Reg_Det.Echeance_DecalageType
            Frm.TabReglementDet(j, Frm.Col_Echeance_Devis) = Reg_Det.Echeance_Devis
            Frm.TabReglementDet(j, Frm.Col_Echeance_Jour) = Reg_Det.Echeance_Jour
            Frm.TabReglementDet(j, Frm.Col_ModeReglement) = Reg_Det.ModeReglement
            Frm.TabReglementDet(j, Frm.Col_mREGLEMENTDet_Libelle) = Reg_Det.mREGLEMENTDet_Libelle
            Frm.TabReglementDet(j, Frm.Col_Part) = Reg_Det.Part
            Frm.TabReglementDet(j, Frm.Col_Banque_ID) = Reg_Det.Banque_Id

        End While
        Database.Reader_Close()

        'Charge la derniere ligne
        If Frm.TabReglementDet.Rows > 1 Then

            ' Line editors are enabled only when at least one line was loaded.
            ' txtEcheance_Decalage stays disabled.
            j = 1
            Frm.txtPart.Enabled = True
            Frm.txtmREGLEMENTDet_Libelle.Enabled = True
            Frm.txtEcheance_Jour.Enabled = True
            Frm.OptEcheance_DecalageType01.Enabled = True
            Frm.OptEcheance_DecalageType02.Enabled = True
            Frm.OptEcheance_DecalageType03.Enabled = True
            Frm.chkEcheance_Automatique.Enabled = True
            Frm.txtEcheance_Decalage.Enabled = False
            Frm.cmbModeReglement.Enabled = True
            Frm.chkEcheance_Devis.Enabled = True
            Frm.ChargeLigne()
            Frm.Groupe01.SendToBack()
            Frm.Groupe02.SendToBack()

        End If

        ' Called whether or not any lines were loaded.
        Frm.CalcRestant()
        Windows.Forms.Cursor.Current = Cursors.Default
        If (Frm.ShowDialog = DialogResult.OK) Then

            ' Only the label is written back to mREGLEMENT. The in-memory Actif is forced to "0",
            ' but the Actif and Defaut columns in the database are left unchanged.
            mREGLEMENT.mREGLEMENT_Actif = "0"
            mREGLEMENT.mREGLEMENT_Libelle = Frm.txtLibelle.Text

            Database.SQL = "UPDATE mREGLEMENT SET "
            Database.SQL &= "mREGLEMENT_Libelle='" & Frm.txtLibelle.TextSQL & "' "
            Database.SQL &= "WHERE mREGLEMENT_ID=" & mREGLEMENT.mREGLEMENT_ID
            Database.Execute()

            ' Lines are replaced wholesale rather than matched, so every saved line gets a new
            ' key. The in-memory lines keep "0" as their ID because Execute, not Insert, is used
            ' below.
            Database.SQL = "DELETE * FROM mREGLEMENTDet WHERE mREGLEMENT_ID=" & mREGLEMENT.mREGLEMENT_ID
            Database.Execute()
            mREGLEMENT.mREGLEMENT_Det = New Collection

            ' Same grid walk as in Ajouter, starting at row 1 and ending at Rows - 1.
            For i = 1 To Frm.TabReglementDet.Rows - 1

                Reg_Det = Nothing

                Reg_Det.Echeance_Decalage = Frm.TabReglementDet(i, Frm.Col_Echeance_Decalage)
                Reg_Det.Echeance_DecalageType = Frm.TabReglementDet(i, Frm.Col_Echeance_DecalageType)
                Reg_Det.Echeance_Jour = Frm.TabReglementDet(i, Frm.Col_Echeance_Jour)
                Reg_Det.mREGLEMENTDet_ID = "0"
                Reg_Det.Part = Frm.TabReglementDet(i, Frm.Col_Part)
                Reg_Det.mREGLEMENTDet_Libelle = Frm.TabReglementDet(i, Frm.Col_mREGLEMENTDet_Libelle)
                Reg_Det.Echeance_Automatique = Frm.TabReglementDet(i, Frm.Col_Echeance_Automatique)
                Reg_Det.ModeReglement = Frm.TabReglementDet(i, Frm.Col_ModeReglement)
                Reg_Det.Echeance_Devis = Frm.TabReglementDet(i, Frm.Col_Echeance_Devis)
                Reg_Det.Banque_Id = Frm.TabReglementDet(i, Frm.Col_Banque_ID)
                mREGLEMENT.mREGLEMENT_Det.Add(Reg_Det)

                Database.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, "
                Database.SQL &= "Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) "
                Database.SQL &= "VALUES (" & mREGLEMENT.mREGLEMENT_ID & "," & FormatNombreSQL(Reg_Det.Part) & ",'"
                Database.SQL &= Replace(Reg_Det.mREGLEMENTDet_Libelle, "'", "''") & "'," & Reg_Det.Echeance_Jour & ","
                Database.SQL &= Reg_Det.Echeance_DecalageType & "," & Reg_Det.Echeance_Decalage & ","
                Database.SQL &= Reg_Det.Echeance_Automatique & ",'" & Replace(Reg_Det.ModeReglement, "'", "''") & "'," &
                                Reg_Det.Echeance_Devis & "," & Reg_Det.Banque_Id & ")"
                Database.Execute()

            Next

            Modifier = True

        Else

            Modifier = False

        End If
        ' Dialog and database are disposed on both the OK and the cancel path.
        Frm.Dispose()
        Frm = Nothing
        Database.Dispose()
        Database = Nothing

    End Function
    ''' <summary>
    ''' Fills the combo with active records sorted by label. It selects the record whose ID equals
    ''' the argument, otherwise the default record, otherwise index 0. Example: A(3), B(5, default),
    ''' C(7); passing 7 selects index 2, passing -1 selects index 1, and with no default index 0 is
    ''' selected.
    ''' </summary>
    Public Sub ChargeCombo(ByVal Combo As ComboBox, Optional ByVal mREGLEMENT_DEFAUT_ID As Integer = -1)
        Dim Itm As ClsItem
        Dim Database As New ClsDatabase("")
        Dim i As Integer = 0
        Dim pos_defaut As Integer = 0
        Dim pos_selectionne As Integer = -1

        Combo.Items.Clear()
        Database.SQL = "SELECT mREGLEMENT_ID, mREGLEMENT_Libelle, mREGLEMENT_Defaut FROM mREGLEMENT WHERE mREGLEMENT_Actif=0 ORDER BY mREGLEMENT_Libelle"
        Database.Reader()
        Combo.BeginUpdate()
        ' Names of ClsItem members that the combo uses for its value and its displayed text.
        Combo.ValueMember = "ID"
        Combo.DisplayMember = "Libelle"
        While Database.Reader_Next
            ' Read(0) and Read(1) follow the SELECT column order: ID first, then label.
            i = Combo.Items.Add(New ClsItem(Database.Read(0), Database.Read(1)))
            ' Several rows flagged default would leave the last of them selected, since each match
            ' overwrites pos_defaut.
            If Database.Read("mREGLEMENT_Defaut") = 1 Then
                pos_defaut = i
            End If
            If Database.Read("mREGLEMENT_ID") = mREGLEMENT_DEFAUT_ID Then
                pos_selectionne = i
            End If
        End While
        Database.Reader_Close()
        ' An empty list leaves SelectedIndex untouched, avoiding an out-of-range index.
        If Combo.Items.Count > 0 Then
            If pos_selectionne = -1 Then
                Combo.SelectedIndex = pos_defaut
            Else
                Combo.SelectedIndex = pos_selectionne
            End If
        End If
        Combo.EndUpdate()
        Database.Dispose()
        Database = Nothing

    End Sub
    ''' <summary>
    ''' Makes one record the default by clearing the flag on every row, then setting it on the given
    ''' ID. An ID that matches no row leaves no default at all. The in-memory flag is then updated
    ''' to match.
    ''' </summary>
    Public Sub SetDefaut(ByVal Id As String)
        Dim Database As ClsDatabase

        If Id = "" Or Id = "0" Then Exit Sub

        Database = New ClsDatabase("")

        'Retire le flag Defaut a TOUS les modes
        Database.SQL = "UPDATE mREGLEMENT SET mREGLEMENT_Defaut=0"
        Database.Execute()

        'Positionne le nouveau Flag Défaut
        Database.SQL = "UPDATE mREGLEMENT SET mREGLEMENT_Defaut=1 WHERE mREGLEMENT_ID=" & Id
        Database.Execute()

        ' The string comparison keeps the loaded record's flag in step with the database, whether
        ' it gained the flag or lost it.
        If mREGLEMENT.mREGLEMENT_ID = Id Then
            mREGLEMENT.mREGLEMENT_Defaut = "1"
        Else
            mREGLEMENT.mREGLEMENT_Defaut = "0"
        End If

        Database.Dispose()
        Database = Nothing

    End Sub


End Class
