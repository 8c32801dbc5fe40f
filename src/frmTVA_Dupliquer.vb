Option Explicit On
Option Strict On

Public Class frmTVA_Dupliquer

    '******** Déclaration des variables ******
    Dim TVA_OLD_Data As clsTVA.sTVA     'Données de la tva utilisée avant de la changer

    '================================= Initialisation des données
    Sub Init(ByVal TVA_ID As Integer)
        ' Init must run before the dialog is shown, because cmdValider_Click uses TVA_OLD_Data.
        TVA_OLD_Data = ModTVA.sTVA_Init(TVA_ID)

        'Libellé de l'ancien tva :
        lblTVA_Old.Text = TVA_OLD_Data.Libelle & " (" & ModNombre.FormatNombre(TVA_OLD_Data.Taux) & "%)"
        txtTVA_Libelle.Text = TVA_OLD_Data.Libelle
        ' The label starts as the old one, but the rate starts at zero.
        txtTVA_Taux.Text = ModNombre.FormatNombre(0)


    End Sub

    '******************************** Controles saisies
    Private Sub cmdValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Click
        '==================================== Controle saisie
        If txtTVA_Libelle.Text = "" Then MsgBox("Veuillez saisir le libellé du nouveau taux de TVA !") : Exit Sub

        '================================================== Ajout en base de données
        Dim db As ClsDatabase
        Dim db_TVA As clsTVA.sTVA


        '================================== 1.REGARDER SI LE TAUX EXISTE :
        db = New ClsDatabase
        db.SQL = "SELECT TVA_ID "
        db.SQL &= "FROM TVA "
        ' The old rate is in TVA too, so entering its own rate again is rejected here.
        db.SQL &= "WHERE TVA_Taux=" & ModNombre.FormatNombreSQL(ModNombre.FaireNombre(txtTVA_Taux.Text)) & " "
        db.Reader()
        If db.Reader_Next() = True Then
            db.Reader_Close()
            db.Dispose() : db = Nothing
            MsgBox("Vous ne pouvez pas créer plusieurs types de taxe avec le même taux !")
            txtTVA_Taux.Focus()
            Exit Sub
        End If

        '====================== Insertion dans la base de données des informations
        Cursor.Current = Cursors.WaitCursor

        '===================== 2.CREER LA NOUVELLE TVA
        db_TVA = ModTVA.sTVA_Init()
        db_TVA.Id = 0
        db_TVA.Libelle = txtTVA_Libelle.Text
        db_TVA.Taux = ModNombre.FaireNombre(txtTVA_Taux.Text)
        db_TVA.IsDefaut = TVA_OLD_Data.IsDefaut
        db_TVA = ModTVA.sTVA_Memoriser(db_TVA, db)

        '======================== 3.METTRE A JOUR LES ARTICLES AVEC CETTE TVA
        ' - Activer TVA sur les articles
        db.SQL = "UPDATE ART SET "                                      '- Changer l'Ancien ID TVA avec le Nouveau ID TVA
        ' db_TVA is the record returned by sTVA_Memoriser, since the Id was 0 before saving. Step
        ' 2 must therefore run before this update.
        db.SQL &= "TVA_ID=" & db_TVA.Id & " "
        db.SQL &= "WHERE TVA_ID=" & TVA_OLD_Data.Id
        db.Execute()

        '======================== 4.METTRE A JOUR LES MODELES AVEC CETTE TVA
        ' - Activer TVA sur les modèles
        db.SQL = "UPDATE MODELE_DETAIL SET "                            ' - Changer l'Ancien ID TVA avec le Nouveau ID TVA
        db.SQL &= "TVA_ID=" & db_TVA.Id & ", "                          ' - Convertir la TTC
        ' Multiplier is 1 + rate/100. For example, at 20% it is 1.2, so a PuHT of 10 gives a PuTTC
        ' of 12.
        db.SQL &= "PuTTC=PuHT * " & ModNombre.FormatNombreSQL(1 + db_TVA.Taux / 100) & ", "
        db.SQL &= "RemiseTTC=RemiseHT * " & ModNombre.FormatNombreSQL(1 + db_TVA.Taux / 100) & ", "
        db.SQL &= "MontantTTC=MontantHT * " & ModNombre.FormatNombreSQL(1 + db_TVA.Taux / 100) & " "
        db.SQL &= "WHERE TVA_ID=" & TVA_OLD_Data.Id
        db.Execute()

        ' Runs after the previous update because it reads the recomputed MontantTTC, and it
        ' filters on the new ID because those rows have already been moved to it.
        db.SQL = "UPDATE MODELE_DETAIL SET "                            ' - Convertir le montant TVA
        db.SQL &= "MontantTVA=MontantTTC-MontantHT "
        db.SQL &= "WHERE TVA_ID=" & db_TVA.Id
        db.Execute()

        '======================== 5.VALIDER L'ANCIENNE TVA SI NECESSAIRE
        If TVA_OLD_Data.IsDefaut = 1 Then
            TVA_OLD_Data.IsDefaut = 0
            TVA_OLD_Data = ModTVA.sTVA_Memoriser(TVA_OLD_Data, db)
        End If
        db.Dispose() : db = Nothing

        Cursor.Current = Cursors.Default

        '================================== Termine
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmTVA_Dupliquer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox2.SendToBack()
    End Sub
End Class
