' Builds and seeds the application's database in one pass. A single ClsDatabase object receives
' each statement through its SQL property and runs it with Execute, or with Insert when a key is
' needed back, in a fixed order. CONFIG is created first and filled with default key/value
' settings. Then come the reference tables with their seed rows, and after them the article,
' model, FACT, DEVIS, payment, ABO, PROJET_TYPE and HISTORIQUE tables. The order matters: each
' foreign key is added by ALTER TABLE only after both of its tables exist, and payment detail rows
' need the parent key that Insert returns.
Imports C1.C1Excel

Partial Public Class FrmPremier_Lance_01_Accueil
    Inherits System.Windows.Forms.Form

#Region "Variable"


#End Region
    ''' <summary>
    ''' Runs the whole creation script against one ClsDatabase built with an empty argument. It
    ''' returns the empty string when everything ran, or the message of the first exception. The
    ''' same object is reused for every statement: SQL is overwritten, then Execute or Insert runs
    ''' it, so each statement must be fully assigned before its call. If Execute or Insert raises an
    ''' error, the statements after it are skipped.
    ''' </summary>
    Private Function PeuplerBD() As String
        'Creer les table de la base de données
        Dim clsDB_Creer As New ClsDatabase("")
        ' Everything from the first external call to the last CREATE TABLE sits in this one Try,
        ' so nothing in the script throws to the caller; any exception becomes the returned text.
        ' Statements added inside the block get this reporting, while anything placed after End
        ' Try would not.
        Try
            ' FixeMapi runs before any SQL and inside the Try, so an exception from it is reported
            ' like a failed statement and no table is created.
            ModGeneral.FixeMapi()

            'TABLE CONFIG
            clsDB_Creer.SQL = "CREATE TABLE " & "CONFIG" & " (" & "Nom" & " STRING(50)" & " NOT NULL, " & "Valeur" & " MEMO" & ", CONSTRAINT PK_TABLE primary key (Nom))"
            ' CONFIG is a key/value store. Nom is the primary key, limited to 50 characters, and
            ' Valeur is a MEMO, so every setting below is written as text, even numbers and flags
            ' such as '9' or '1'. Because Nom is the key, inserting a name already present is
            ' rejected. A new setting therefore needs a fresh name of at most 50 characters;
            ' CONF_ECOMMERCE_NOTIFICATION_MAIL, for example, has 32.
            clsDB_Creer.Execute()

            ' The column list says NOM and VALEUR while the table declares Nom and Valeur; column
            ' names in this SQL are not case-sensitive. The three image settings are created with
            ' no text, but each still gets its own row under its key.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ENTETE_IMAGE','')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_BASGAUCHE_IMAGE','')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_BASDROITE_IMAGE','')"
            clsDB_Creer.Execute()

            'MISE EN PAGE DE LA REFERENCE FACTURE
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REFERENCE_FONTNAME','Arial')"
            clsDB_Creer.Execute()

            ' Each text zone gets the same five keys, FONTNAME, FONTSIZE, FONTBOLD, FONTITALIC and
            ' FONTCOLOR, with the zone name in the middle: REFERENCE, REMARQUE, DEFAUT, ENTETE,
            ' ADRESSE and LEGAL. Every one of the six zones has all five. Size is a whole number
            ' written as text, and bold and italic are '1' or '0'. For REFERENCE that gives Arial,
            ' '9', bold '1', italic '0'.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REFERENCE_FONTSIZE','9')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REFERENCE_FONTBOLD','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REFERENCE_FONTITALIC','0')"
            clsDB_Creer.Execute()

            ' Colors are stored as three numbers joined by semicolons, here '0;0;0'. Three
            ' three-digit numbers plus two separators make 11 characters. That matches the
            ' STRING(11) POLICE_COLOR columns created later in MODELE_DETAIL, FACT_DETAIL and
            ' DEVIS_DETAIL.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REFERENCE_FONTCOLOR','0;0;0')"
            clsDB_Creer.Execute()

            'MISE EN PAGE DE LA VILLE DEVIS + DATE
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REMARQUE_FONTNAME','Arial')"
            clsDB_Creer.Execute()

            ' REMARQUE differs from the DEFAUT zone only in size '11' instead of '9' and italic
            ' '1' instead of '0'. Bold stays '0' and the color stays '0;0;0'.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REMARQUE_FONTSIZE','11')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REMARQUE_FONTBOLD','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REMARQUE_FONTITALIC','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_REMARQUE_FONTCOLOR','0;0;0')"
            clsDB_Creer.Execute()

            'MISE EN PAGE DU TEXTE PAR DEFAUT
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_DEFAUT_FONTNAME','Arial')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_DEFAUT_FONTSIZE','9')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_DEFAUT_FONTBOLD','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_DEFAUT_FONTITALIC','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_DEFAUT_FONTCOLOR','0;0;0')"
            clsDB_Creer.Execute()

            'MISE EN PAGE DE L'ENTETE DES COLONNES
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ENTETE_FONTNAME','Arial')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ENTETE_FONTSIZE','9')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ENTETE_FONTBOLD','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ENTETE_FONTITALIC','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ENTETE_FONTCOLOR','0;0;0')"
            clsDB_Creer.Execute()

            ' ENTETE is the only zone seeded with a BACKCOLOR key, '200;200;200', in the same
            ' three-part format as the font colors.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ENTETE_BACKCOLOR','200;200;200')"
            clsDB_Creer.Execute()

            'MISE EN PAGE DE LA ZONE ADRESSE
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ADRESSE_FONTNAME','Arial')"
            clsDB_Creer.Execute()

            ' ADRESSE uses size '10' and bold '1'. Its CONFIG_MP_ADRESSE_BORDURE key is inserted
            ' much later, after MAJ_IS, not with this group; CONFIG rows are keyed by Nom, so
            ' their position in the script has no effect on the table.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ADRESSE_FONTSIZE','10')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ADRESSE_FONTBOLD','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ADRESSE_FONTITALIC','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ADRESSE_FONTCOLOR','0;0;0')"
            clsDB_Creer.Execute()

            'MISE EN PAGE DU PIED DE PAGE 
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_LEGAL_FONTNAME','Arial')"
            clsDB_Creer.Execute()

            ' LEGAL gets the smallest size of the six zones, '7'; the others use 9, 11, 9, 9 and
            ' 10.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_LEGAL_FONTSIZE','7')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_LEGAL_FONTBOLD','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_LEGAL_FONTITALIC','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_LEGAL_FONTCOLOR','0;0;0')"
            clsDB_Creer.Execute()

            'MODE DE LA MISE EN PAGE
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_POINTILLE','1')"
            clsDB_Creer.Execute()

            'MARGE CM
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_MARGE_HAUT_MM','50')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_MARGE_HAUT_TYPE','1')"
            clsDB_Creer.Execute()

            'NUMERO AUTO
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_NUMAUTO_FACT','1')"
            ' Numbering settings cover five kinds under three key families. NUMAUTO uses the
            ' suffixes FACT, DEVIS, CLIENT, FRS and ART. PREFIXE uses FACT, DEVIS, CLT, ART and
            ' FRS. SOUCHE, further down, uses FACT, DEVIS, ART, CLIENT and FRS. The client suffix
            ' is CLIENT in two families but CLT for the prefix, so a key cannot be built from one
            ' shared suffix for all three.
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_NUMAUTO_DEVIS','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_NUMAUTO_CLIENT','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_NUMAUTO_FRS','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_NUMAUTO_ART','1')"
            clsDB_Creer.Execute()

            'PREFIXE
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_PREFIXE_FACT','FACT')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_PREFIXE_DEVIS','DEVIS')"
            clsDB_Creer.Execute()

            ' Each prefix value equals its key suffix, so the client prefix is stored as 'CLT',
            ' the article prefix as 'ART' and so on.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_PREFIXE_CLT','CLT')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_PREFIXE_ART','ART')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_COMPO_PREFIXE_FRS','FRS')"
            clsDB_Creer.Execute()

            'COORDONNEES SOC
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_RAISONSOCIALE','')"
            ' Fifteen SOC_ rows are created with no text, from SOC_RAISONSOCIALE to SOC_CAPITAL;
            ' key spelling is mixed case, as in SOC_TVAIntra and SOC_RCSVille.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_ADRESSE','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_VILLE','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_CP','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_TEL','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_FAX','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_MAIL','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_WEB','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_APE','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_TVAIntra','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_SIRET','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_RCS','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_RCSVille','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_FORME','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOC_CAPITAL','')"
            clsDB_Creer.Execute()

            'LEGAL DEFAUT POUR LES DOCS
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_DEFAUT_DEVIS_LEGAL','')"
            clsDB_Creer.Execute()
            ' The LEGAL, COMMENTAIRE and REMARQUE defaults are each seeded as a DEVIS/FACTURE pair
            ' with no text. The document word in these keys is FACTURE, whereas the FACT_VALIDER_
            ' and FACT_PRINT_ keys use FACT.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_DEFAUT_FACTURE_LEGAL','')"
            clsDB_Creer.Execute()

            'commentaire DEFAUT POUR LES DOCS
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_DEFAUT_DEVIS_COMMENTAIRE','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_DEFAUT_FACTURE_COMMENTAIRE','')"
            clsDB_Creer.Execute()

            'remarque DEFAUT POUR LES FACTURES
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_DEFAUT_DEVIS_REMARQUE','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_DEFAUT_FACTURE_REMARQUE','')"
            clsDB_Creer.Execute()

            'TAXE
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_TAXE_MONNAIE','euro')"
            clsDB_Creer.Execute()
            ' The currency sign is a non-ASCII character written directly inside the SQL literal,
            ' so the source encoding and the database driver must carry it through unchanged.
            ' CONF_TAXE_MONNAIE_SIGLE_SHOW, seeded '0' further down, is a separate key.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_TAXE_MONNAIE_SIGLE','€')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_TAXE_TVA','TVA')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('AUTO_SAVE_NEW_CLT','1')"
            clsDB_Creer.Execute()

            ' The computer name is read from the running machine rather than written literally.
            ' Replace doubles every single quote so the name stays inside the SQL literal: a name
            ' A'B is sent as 'A''B' and stored as A'B. Without this, a quote in the name would end
            ' the literal early and the statement would not parse.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_SERVEUR_FAX','" & Replace(System.Windows.Forms.SystemInformation.ComputerName, "'", "''") & "')"
            clsDB_Creer.Execute()

            ' Six FACT_VALIDER_ flags are seeded here. Only APERCU starts at '1'; IMPRIMER_1EX,
            ' IMPRIMER_2EX, MAIL, FAX and PDF start at '0'. FACT_VALIDER_FUSION, inserted later,
            ' shares the same prefix.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_APERCU','1')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_IMPRIMER_1EX','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_IMPRIMER_2EX','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_MAIL','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FAX','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_PDF','0')"
            clsDB_Creer.Execute()

            ' Article import settings hold three kinds of text. REF_MAJ and FRSFRS_MAJ are '1'
            ' flags, and ART_IMPORT_LIGNE is a number, '2'. The field sources are either a single
            ' letter or 'Non disponible': REFERENCE reads 'A', LIBELLE 'B' and PUHT 'C', while
            ' COMMENTAIRE, REFERENCEFRS, TVA, UNITE and STOCK are 'Non disponible'. Code reading
            ' these keys has to accept both forms.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_REF_MAJ','1')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_FRSFRS_MAJ','1')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_LIGNE','2')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_COMMENTAIRE','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_LIBELLE','B')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_REFERENCE','A')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_REFERENCEFRS','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_PUHT','C')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_TVA','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_UNITE','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_IMPORT_STOCK','Non disponible')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ART_MARGE','0')"
            clsDB_Creer.Execute()

            ' VERSION takes ModGeneral.Application_Version at creation time, with single quotes
            ' doubled as for the computer name. The stored text is therefore the version of the
            ' program that built the database.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('VERSION','" & Replace(ModGeneral.Application_Version, "'", "''") & "')"
            clsDB_Creer.Execute()

            ' CONF_PIED_PERSO starts as '0', and its companion CONF_PIED_PERSO_TEXTE is created
            ' with no text.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_PIED_PERSO','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_PIED_PERSO_TEXTE','')"
            clsDB_Creer.Execute()

            ' FACT_VALIDER_FUSION and DEVIS_VALIDER_FUSION are seeded '0'. The blocks that follow
            ' add FICHIER1 to FICHIER5 and ACTION1 to ACTION5 for each of the two, all with no
            ' text: 20 rows in matching numbered pairs.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION','0')"
            clsDB_Creer.Execute()

            'FUSION FACT
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_FICHIER1','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_FICHIER2','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_FICHIER3','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_FICHIER4','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_FICHIER5','')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_ACTION1','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_ACTION2','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_ACTION3','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_ACTION4','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_VALIDER_FUSION_ACTION5','')"
            clsDB_Creer.Execute()

            'FUSION DEVIS
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_FICHIER1','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_FICHIER2','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_FICHIER3','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_FICHIER4','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_FICHIER5','')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_ACTION1','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_ACTION2','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_ACTION3','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_ACTION4','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_VALIDER_FUSION_ACTION5','')"
            clsDB_Creer.Execute()

            ' SOUCHE_ values start at '0' for FACT, DEVIS, ART, CLIENT and FRS. These are the same
            ' five kinds as the NUMAUTO flags, listed in a different order.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOUCHE_FACT','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOUCHE_DEVIS','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOUCHE_ART','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOUCHE_CLIENT','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('SOUCHE_FRS','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('MAJ_IS','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONFIG_MP_ADRESSE_BORDURE','1')"
            clsDB_Creer.Execute()

            'IMPORT REF CLIENT
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_NUM','A')"
            ' Client import keys follow the article pattern. NUM reads 'A' and NOM reads 'B', and
            ' the nine other fields, ADRESSE through TVAINTRA, are 'Non disponible'.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_NOM','B')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_ADRESSE','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_CP','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_VILLE','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_MAIL','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_WEB','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_TEL','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_FAX','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_REMISE','Non disponible')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_TVAINTRA','Non disponible')"
            clsDB_Creer.Execute()

            ' CLIENT_IMPORT_LIGNE starts at '1', while ART_IMPORT_LIGNE above starts at '2'.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_NUM_MAJ','1')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CLIENT_IMPORT_LIGNE','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('ARRONDI_NOMBRE','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_PRINT_ESPACE','2')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_PRINT_ESPACE','2')"
            clsDB_Creer.Execute()

            ' The default titles are the words 'FACTURE' and 'DEVIS'; the spacing keys just above
            ' hold '2' for both FACT and DEVIS.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('FACT_LIBELLE_DEFAUT','FACTURE')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DEVIS_LIBELLE_DEFAUT','DEVIS')"
            clsDB_Creer.Execute()

            ' The three TRANSFERT flags, all '0', carry the same names as the COMMENTAIRE, LEGAL
            ' and REMARQUE default groups.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('TRANSFERT_COMMENTAIRE','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('TRANSFERT_LEGAL','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('TRANSFERT_REMARQUE','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('REGL_SHOW_FACT_ECHEANCE','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('REGL_SHOW_DEVIS_ECHEANCE','0')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_TAXE_MONNAIE_SIGLE_SHOW','0')"
            clsDB_Creer.Execute()

            ' REGLEMENT_ALERTE is seeded '0', and REGLEMENT_ALERTE_JOUR already holds the day
            ' count '30'.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('REGLEMENT_ALERTE','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('REGLEMENT_ALERTE_JOUR','30')"
            clsDB_Creer.Execute()

            ' The e-commerce and SMTP flags CONF_ECOMMERCE, CONF_ECOMMERCE_RETOUR, CONF_SMTP_AUTH
            ' and CONF_ECOMMERCE_NOTIFICATION start at '0'. Their text keys, such as URL_XML,
            ' RETOUR_URL, SMTP_SERVEUR, AUTH_USER and NOTIFICATION_MAIL, are created with no
            ' value.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_ECOMMERCE','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_ECOMMERCE_URL_XML','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_ECOMMERCE_RETOUR','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_ECOMMERCE_RETOUR_URL','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_SMTP_SERVEUR','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_SMTP_AUTH','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_SMTP_AUTH_USER','')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_SMTP_AUTH_PASSWORD','')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_ECOMMERCE_NOTIFICATION','0')"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_ECOMMERCE_NOTIFICATION_MAIL','')"
            clsDB_Creer.Execute()

            ' The last CONFIG rows are DOC_CALC_HT '1', DOC_IMAGE_PRINT_LARGEUR '75',
            ' CONF_TAXE_MONNAIE_CENTIME 'centime', DOC_LOGO_PAGE_SUITE '1' and IMPRIMER_TVA_IS
            ' '1'. Everything after them creates other tables.
            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DOC_CALC_HT','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DOC_IMAGE_PRINT_LARGEUR','75')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('CONF_TAXE_MONNAIE_CENTIME','centime')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('DOC_LOGO_PAGE_SUITE','1')"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('IMPRIMER_TVA_IS','1')"
            clsDB_Creer.Execute()

            'TABLE UTILISATEUR
            clsDB_Creer.SQL = "CREATE TABLE " & "UTILISATEUR" & " (" & "UTILISATEUR_ID" & " COUNTER" & " NOT NULL, " & "UTILISATEUR_Nom" & " STRING(50), " & "UTILISATEUR_Login" & " STRING(50), " & "UTILISATEUR_Pwd" & " STRING(50), " & "UTILISATEUR_Droit" & " STRING(255)" & ", CONSTRAINT PK_TABLE primary key (UTILISATEUR_ID))"
            ' UTILISATEUR is created empty; this method inserts no row into it. UTILISATEUR_ID is
            ' a COUNTER, so the engine numbers the rows itself.
            clsDB_Creer.Execute()

            'TABLE CLIENT
            clsDB_Creer.SQL = "CREATE TABLE " & "CLIENT" & " (" & "CLIENT_ID" & " COUNTER" & " NOT NULL, " & "CLIENT_Num" & " STRING(50), " & "CLIENT_Civilite" & " STRING(20), " & "CLIENT_Nom" & " STRING(50), " & "CLIENT_Adresse" & " STRING(255), " & "CLIENT_CP" & " STRING(50), " & "CLIENT_Ville" & " STRING(50), " & "CLIENT_Commentaire" & " MEMO, " & "CLIENT_Commentaire_Afficher" & " Byte, " & "CLIENT_Mail" & " STRING(50), " & "CLIENT_Web" & " STRING(50), " & "CLIENT_Tel" & " STRING(50), " & "CLIENT_Fax" & " STRING(50), " & "CLIENT_Type" & " INT, " & "CLIENT_Etat" & " BYTE, " & "CLIENT_Remise" & " CURRENCY, " & "mREGLEMENT_ID" & " INT, " & "CLIENT_Actif" & " Byte, " & "CLIENT_TVAIntra" & " STRING(20)" & ", CONSTRAINT PK_TABLE primary key (CLIENT_ID))"
            ' CLIENT must exist before CLIENT_CONTACT, because the contact table's foreign key
            ' refers to CLIENT(CLIENT_ID). Its mREGLEMENT_ID and CLIENT_Type columns are plain INT
            ' with no constraint; mREGLEMENT and the CLIENT_Type table are created later in this
            ' method. CLIENT_Remise is CURRENCY, the type used here for amounts, rates and
            ' quantities.
            clsDB_Creer.Execute()

            'TABLE CLIENT_CONTACT
            clsDB_Creer.SQL = "CREATE TABLE " & "CLIENT_CONTACT" & " (" & "CLIENT_CONTACT_ID" & " COUNTER" & " NOT NULL, " & "CLIENT_ID" & " INT, " & "CLIENT_CONTACT_Nom" & " STRING(50), " & "CLIENT_CONTACT_Tel" & " STRING(50), " & "CLIENT_CONTACT_Mail" & " STRING(50), " & "CLIENT_CONTACT_Fonction" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (CLIENT_CONTACT_ID))"
            ' The child table is created first and its foreign key is added by a separate ALTER
            ' TABLE. The same two-step pattern is used for every foreign key in this method, so
            ' parent and child must both exist before each ALTER runs.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE CLIENT_CONTACT add constraint FK_CLIENT_ID foreign key (CLIENT_ID) references CLIENT(CLIENT_ID)"
            clsDB_Creer.Execute()

            'TABLE FRS
            clsDB_Creer.SQL = "CREATE TABLE " & "FRS" & " (" & "FRS_ID" & " COUNTER" & " NOT NULL, " & "FRS_Num" & " STRING(50), " & "FRS_Nom" & " STRING(50), " & "FRS_Adresse" & " STRING(255), " & "FRS_CP" & " STRING(50), " & "FRS_Ville" & " STRING(50), " & "FRS_Commentaire" & " MEMO, " & "FRS_Mail" & " STRING(50), " & "FRS_Web" & " STRING(50), " & "FRS_Tel" & " STRING(50), " & "FRS_Fax" & " STRING(50), " & "FRS_Remise" & " CURRENCY, " & "mREGLEMENT_ID" & " INT, " & "FRS_Actif" & " Byte" & ", CONSTRAINT PK_TABLE primary key (FRS_ID))"
            ' FRS has the CLIENT columns except Civilite, Commentaire_Afficher, Type, Etat and
            ' TVAIntra. As in CLIENT, its mREGLEMENT_ID is an unconstrained INT.
            clsDB_Creer.Execute()

            'TABLE FRS_CONTACT
            clsDB_Creer.SQL = "CREATE TABLE " & "FRS_CONTACT" & " (" & "FRS_CONTACT_ID" & " COUNTER" & " NOT NULL, " & "FRS_ID" & " INT, " & "FRS_CONTACT_Nom" & " STRING(50), " & "FRS_CONTACT_Tel" & " STRING(50), " & "FRS_CONTACT_Mail" & " STRING(50), " & "FRS_CONTACT_Fonction" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (FRS_CONTACT_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE FRS_CONTACT add constraint FK_FRS_ID foreign key (FRS_ID) references FRS(FRS_ID)"
            clsDB_Creer.Execute()

            'TABLE FRS_FACT
            clsDB_Creer.SQL = "CREATE TABLE " & "FRS_FACT" & " (" & "FRS_FACT_ID" & " COUNTER" & " NOT NULL, " & "FRS_ID" & " INT, " & "FRS_FACT_Num" & " STRING(50), " & "FRS_FACT_Libelle" & " STRING(50), " & "FRS_FACT_Date" & " DATE, " & "FRS_FACT_mREGLEMENT_ID" & " INT, " & "FRS_FACT_Commentaire" & " MEMO, " & "FRS_FACT_Montant" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (FRS_FACT_ID))"
            ' FRS_FACT hangs off FRS, and FRS_FACT_Det hangs off FRS_FACT. The statements must
            ' keep this order: FRS, FRS_FACT and its key, then FRS_FACT_Det and its key.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE FRS_FACT add constraint FK_FRS_FACT_FRS_ID foreign key (FRS_ID) references FRS(FRS_ID)"
            clsDB_Creer.Execute()

            'TABLE FRS_FACT_Det
            clsDB_Creer.SQL = "CREATE TABLE " & "FRS_FACT_Det" & " (" & "FRS_FACT_Det_ID" & " COUNTER" & " NOT NULL, " & "FRS_FACT_ID" & " INT, " & "BaseHT" & " CURRENCY, " & "TxTVA" & " CURRENCY, " & "MontantTTC" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (FRS_FACT_Det_ID))"
            ' FRS_FACT_Det carries BaseHT, TxTVA and MontantTTC as CURRENCY columns; the schema
            ' sets no relation between the three values.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE FRS_FACT_Det add constraint FK_FRS_FACT_ID foreign key (FRS_FACT_ID) references FRS_FACT(FRS_FACT_ID)"
            clsDB_Creer.Execute()


            'TABLE TYPE
            clsDB_Creer.SQL = "CREATE TABLE " & "CLIENT_Type" & " (" & "CLIENT_Type_ID" & " COUNTER" & " NOT NULL, " & "CLIENT_Type_Libelle" & " STRING(50), " & "CLIENT_Type_Defaut" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (CLIENT_Type_ID))"
            ' CLIENT_Type gets one seeded row, 'Non défini', marked as default with 1. BANQUE,
            ' mREGLEMENT, TVA and UNITE below also receive exactly one default row each.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO CLIENT_Type (CLIENT_Type_Libelle, CLIENT_Type_Defaut) VALUES ('Non défini',1)"
            clsDB_Creer.Execute()

            'TABLE DEFENTETE
            clsDB_Creer.SQL = "CREATE TABLE " & "defENTETE" & " (" & "Ordre" & " BYTE, " & "Libelle" & " STRING(50), " & "Type" & " BYTE, " & "Imprimer" & " BYTE, " & "Taille" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (ORDRE))"
            ' defENTETE is keyed by Ordre, a BYTE, so positions run from 0 to 255 and two entries
            ' cannot share a position. The five seeded entries take positions 1 to 5, all with
            ' Imprimer 1. Their Taille values add up to 100: 15 + 50 + 10 + 10 + 15. The Type
            ' values 2, 3, 4, 6 and 12 are stored as given.
            clsDB_Creer.Execute()

            'ENTETE
            clsDB_Creer.SQL = "INSERT INTO defENTETE (ORDRE, LIBELLE, TYPE, Imprimer, TAILLE) VALUES (1,'Référence',2,1,15)"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO defENTETE (ORDRE, LIBELLE, TYPE, Imprimer, TAILLE) VALUES (2,'Désignation',3,1,50)"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO defENTETE (ORDRE, LIBELLE, TYPE, Imprimer, TAILLE) VALUES (3,'Quantité',4,1,10)"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO defENTETE (ORDRE, LIBELLE, TYPE, Imprimer, TAILLE) VALUES (4,'PU HT',6,1,10)"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO defENTETE (ORDRE, LIBELLE, TYPE, Imprimer, TAILLE) VALUES (5,'Montant HT',12,1,15)"
            clsDB_Creer.Execute()

            'TABLE DEFREFERENCE
            clsDB_Creer.SQL = "CREATE TABLE " & "defREFERENCE" & " (" & "Ordre" & " BYTE, " & "Libelle" & " STRING(50), " & "Type" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (ORDRE))"
            ' defREFERENCE has the same Ordre key and the same Libelle and Type columns as
            ' defENTETE, without Imprimer or Taille. Four rows are seeded, with Ordre 1 to 4.
            clsDB_Creer.Execute()

            'REFERENCE
            clsDB_Creer.SQL = "INSERT INTO defREFERENCE (ORDRE, LIBELLE, TYPE) VALUES (1,'Date',2)"
            clsDB_Creer.Execute()

            ' This label keeps the literal marker #doc# inside the stored text; nothing here
            ' expands it.
            clsDB_Creer.SQL = "INSERT INTO defREFERENCE (ORDRE, LIBELLE, TYPE) VALUES (2,'Numéro de #doc#',1)"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO defREFERENCE (ORDRE, LIBELLE, TYPE) VALUES (3,'Numéro de client',3)"
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO defREFERENCE (ORDRE, LIBELLE, TYPE) VALUES (4,'Nos réf',4)"
            clsDB_Creer.Execute()


            'TABLE BANQUE
            clsDB_Creer.SQL = "CREATE TABLE " & "BANQUE" & " (" & "BANQUE_ID" & " COUNTER" & " NOT NULL, " & "BANQUE_Libelle" & " STRING(50), " & "BANQUE_Defaut" & " BYTE, " & "BANQUE_Actif" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (BANQUE_ID))"
            ' The two BANQUE rows are inserted with explicit BANQUE_Id values 1 and 2 rather than
            ' numbers assigned by the COUNTER, so their keys are fixed. 'Banque' is the default
            ' with BANQUE_Defaut 1, and 'Caisse' is not.
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "INSERT INTO BANQUE(BANQUE_Id, BANQUE_Libelle, BANQUE_Defaut, BANQUE_Actif) VALUES (1,'Caisse',0,0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO BANQUE(BANQUE_Id, BANQUE_Libelle, BANQUE_Defaut, BANQUE_Actif) VALUES (2,'Banque',1,0)"
            clsDB_Creer.Execute()

            'TABLE mREGLEMENT
            clsDB_Creer.SQL = "CREATE TABLE " & "mREGLEMENT" & " (" & "mREGLEMENT_ID" & " COUNTER" & " NOT NULL, " & "mREGLEMENT_Libelle" & " STRING(50), " & "mREGLEMENT_Defaut" & " BYTE, " & "mREGLEMENT_Actif" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (mREGLEMENT_ID))"
            ' mREGLEMENT must exist before the foreign key on mREGLEMENTDet is added and before
            ' any detail row is inserted, since each detail row points to a mREGLEMENT row.
            clsDB_Creer.Execute()

            clsDB_Creer.SQL = "CREATE TABLE " & "mREGLEMENTDet" & " (" & "mREGLEMENTDet_ID" & " COUNTER" & " NOT NULL, " & "mREGLEMENT_ID" & " LONG, " & "Part" & " CURRENCY, " & "mREGLEMENTDet_Libelle" & " STRING(50), " & "Echeance_Jour" & " INT, " & "Echeance_DecalageType" & " BYTE, " & "Echeance_Decalage" & " BYTE, " & "Echeance_Automatique" & " BYTE, " & "ModeReglement" & " STRiNG(50), " & "Echeance_Devis" & " BYTE, " & "Banque_Id" & " INT" & ", CONSTRAINT PK_TABLE primary key (mREGLEMENTDet_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE mREGLEMENTDet add constraint FK_mREGLEMENTDet foreign key (mREGLEMENT_ID) references mREGLEMENT(mREGLEMENT_ID)"
            clsDB_Creer.Execute()

            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('A la réception de la facture',1,0)"
            ' Insert receives the key column and table name, and its return value is kept in oID.
            ' oID is then placed unquoted into each detail INSERT as mREGLEMENT_ID. Because of the
            ' foreign key above, that value must be the key of the row this INSERT created,
            ' written as plain digits so the SQL parses. oID is reused for all eight payment
            ' models, and only this first one has mREGLEMENT_Defaut 1.
            Dim oID As String = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            ' This single detail row takes Part 100, labelled 'Solde', with Echeance_Jour 0,
            ' Echeance_DecalageType 1, Echeance_Decalage 15, Echeance_Automatique 0,
            ' Echeance_Devis 0 and Banque_ID 0. The columns are listed explicitly, so the VALUES
            ' tuple must follow this list, not the table definition.
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",100,'Solde',0,1,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()

            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('30 % à la commande, le solde à la facture',0,0)"
            ' This model is split over two detail rows whose Part values add up to 100. The first
            ' is 30, labelled 'Acompte', with Echeance_Devis 1; the second is 70, labelled
            ' 'Solde', with Echeance_Devis 0. Every seeded model keeps that total: 100, 30+70 or
            ' 20+80.
            oID = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",30,'Acompte',0,1,15,0,'A votre convenance',1,0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",70,'Solde',0,1,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()
            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('30 jours fin de mois',0,0)"
            ' '30 jours fin de mois' and the '30 jours' model below share Echeance_Jour 30 and
            ' differ only in Echeance_DecalageType, 2 here and 1 there. The two 60-day models
            ' follow the same pattern with 60.
            oID = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",100,'Solde',30,2,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()

            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('30 jours',0,0)"
            oID = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",100,'Solde',30,1,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()

            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('Fin de mois',0,0)"
            ' 'Fin de mois' has Echeance_Jour 0 with Echeance_DecalageType 2, the same type as the
            ' two 'fin de mois' models that have a day count.
            oID = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",100,'Solde',0,2,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()

            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('60 jours fin de mois',0,0)"
            oID = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",100,'Solde',60,2,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()

            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('60 jours',0,0)"
            oID = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",100,'Solde',60,1,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()

            'TABLE REGLEMENT
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('20 % à la commande, le solde à la facture',0,0)"
            ' The last model mirrors the 30/70 one with 20 and 80. Echeance_Devis is 1 only on its
            ' 'Acompte' row.
            oID = clsDB_Creer.Insert("mREGLEMENT_ID", "mREGLEMENT")
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",20,'Acompte',0,1,15,0,'A votre convenance',1,0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES " & "(" & oID & ",80,'Solde',0,1,15,0,'A votre convenance',0,0)"
            clsDB_Creer.Execute()

            'TABLE TVA
            clsDB_Creer.SQL = "CREATE TABLE " & "TVA" & " (" & "TVA_ID" & " COUNTER" & " NOT NULL, " & "TVA_Libelle" & " STRING(50), " & "TVA_Taux" & " CURRENCY, " & "TVA_Defaut" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (TVA_ID))"
            ' TVA holds one row per rate, with TVA_Taux as CURRENCY. The rates seeded depend on
            ' the year of the clock when the method runs. Before 2014 they are 0, 5.5, 7.0 and
            ' 19.6; from 2014 on they are 0.00, 5.50, 10.00 and 20.00. A run dated 2013 therefore
            ' makes 19.6 the default, and a later run makes 20.00 the default. The rates are
            ' written with a dot inside the SQL text, so the regional decimal separator does not
            ' affect them.
            clsDB_Creer.Execute()

            'TVA DE BASE
            If Now.Year < 2014 Then
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux à l''export',0,0)"
                clsDB_Creer.Execute()
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux réduit',5.5,0)"
                clsDB_Creer.Execute()
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux intermédiaire',7.0,0)"
                clsDB_Creer.Execute()
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux normal',19.6,1)"
                clsDB_Creer.Execute()
            Else
                ' Both branches insert the same four labels in the same order with the default on
                ' 'Taux normal'; only TVA_Taux differs. In 'Taux à l''export' the doubled
                ' apostrophe keeps it inside the literal.
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux à l''export',0.00,0)"
                clsDB_Creer.Execute()
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux réduit',5.50,0)"
                clsDB_Creer.Execute()
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux intermédiaire',10.00,0)"
                clsDB_Creer.Execute()
                clsDB_Creer.SQL = "INSERT INTO TVA (TVA_Libelle, TVA_Taux, TVA_Defaut) VALUES ('Taux normal',20.00,1)"
                clsDB_Creer.Execute()
            End If

            'TABLE UNITE
            clsDB_Creer.SQL = "CREATE TABLE " & "UNITE" & " (" & "UNITE_ID" & " COUNTER" & " NOT NULL, " & "UNITE_Libelle" & " STRING(50), " & "UNITE_Defaut" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (UNITE_ID))"
            ' UNITE is seeded with ten labels in this order, and 'Pièce' is the only one with
            ' UNITE_Defaut 1.
            clsDB_Creer.Execute()

            'UNITE DE BASE
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('Pièce',1)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('M2',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('ML',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('M3',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('Boite',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('Kg',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('Mètre',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('Litre',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('Heure',0)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('Jour',0)"
            clsDB_Creer.Execute()


            ' ART_FAM must come before ART, because the foreign key on ART_FAM_ID is added once
            ' both tables exist. ART_FAM_Parent is an INT without a constraint, so the seeded
            ' row's parent value 0 is accepted with no matching family.
            clsDB_Creer.SQL = "CREATE TABLE " & "ART_FAM" & " (" & "ART_FAM_ID" & " COUNTER" & " NOT NULL, " & "ART_FAM_Libelle" & " STRING(50), " & "ART_FAM_Parent" & " INT, " & "ART_FAM_Actif" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (ART_FAM_ID))"
            clsDB_Creer.Execute()

            'NOEUD GENERAL
            clsDB_Creer.SQL = "INSERT INTO ART_FAM (ART_FAM_Libelle, ART_FAM_Parent, ART_FAM_Actif) VALUES ('Familles',0,0)"
            clsDB_Creer.Execute()

            'TABLE ARTICLE
            clsDB_Creer.SQL = "CREATE TABLE " & "ART" & " (" & "ART_ID" & " COUNTER" & " NOT NULL, " & "ART_Reference" & " STRING(50), " & "ART_Libelle" & " STRING(255), " & "ART_ReferenceFRS" & " STRING(50), " & "ART_Commentaire" & " Memo, " & "TVA_ID" & " INT, " & "UNITE_ID" & " INT, " & "ART_FAM_ID" & " INT, " & "ART_Actif" & " BYTE, " & "ART_IsStock" & " BYTE, " & "ART_Stock" & " CURRENCY, " & "ART_IsStock_Alerte" & " BYTE, " & "ART_Stock_Alerte" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (ART_ID))"
            ' In ART, TVA_ID and UNITE_ID are INT columns with no constraint to TVA or UNITE; only
            ' ART_FAM_ID gets a foreign key. The stock quantity and the alert threshold are
            ' CURRENCY, each paired with a BYTE flag, ART_IsStock and ART_IsStock_Alerte.
            clsDB_Creer.Execute()
            ' ART_PRIX has no ID of its own; its primary key is the pair (ART_ID, ART_QTE_MIN). An
            ' article can have several price rows only if each has a different minimum quantity:
            ' rows (7, 1) and (7, 10) can coexist, but a second (7, 10) is rejected. ART_QTE_MAX
            ' is not part of the key, so the schema does not prevent overlapping ranges.
            clsDB_Creer.SQL = "CREATE TABLE " & "ART_PRIX" & " (" & "ART_ID" & " INT, " & "ART_QTE_MIN" & " CURRENCY, " & "ART_QTE_MAX" & " CURRENCY, " & "ART_PRIX" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (ART_ID, ART_QTE_MIN))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "CREATE TABLE " & "ART_CARACT" & " (" & "ART_CARACT_ID" & " COUNTER" & " NOT NULL, " & "ART_ID" & " INT, " & "ART_CARACT" & " STRING(50), " & "ART_VALEUR" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (ART_CARACT_ID))"
            clsDB_Creer.Execute()
            ' These three ALTER statements run only after ART, ART_PRIX and ART_CARACT all exist;
            ' ART_FAM was created earlier, so the first one can refer to it.
            clsDB_Creer.SQL = "ALTER TABLE ART add constraint FK_ART_FAM_ID foreign key (ART_FAM_ID) references ART_FAM(ART_FAM_ID)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE ART_PRIX add constraint FK_ART_ID foreign key (ART_ID) references ART(ART_ID)"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE ART_CARACT add constraint FK_ART_CARACT_ID foreign key (ART_ID) references ART(ART_ID)"
            clsDB_Creer.Execute()


            ' ART_STOCK_ENTREE holds dated rows with ART_STOCK_ENTREE_Prix_Achat_HT and
            ' ART_STOCK_ENTREE_Qte as CURRENCY. It is tied to ART by its own foreign key.
            clsDB_Creer.SQL = "CREATE TABLE " & "ART_STOCK_ENTREE" & " (" & "ART_STOCK_ENTREE_ID" & " COUNTER" & " NOT NULL, " & "ART_ID" & " INT, " & "ART_STOCK_ENTREE_Date" & " DATE, " & "ART_STOCK_ENTREE_Nom" & " STRING(50), " & "ART_STOCK_ENTREE_Prix_Achat_HT" & " CURRENCY, " & "ART_STOCK_ENTREE_Qte" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (ART_STOCK_ENTREE_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE ART_STOCK_ENTREE add constraint FK_ART_STOCK_ENTREE_ART_ID foreign key (ART_ID) references ART(ART_ID)"
            clsDB_Creer.Execute()

            'TABLE MODELE
            clsDB_Creer.SQL = "CREATE TABLE " & "MODELE" & " (" & "MODELE_ID" & " COUNTER" & " NOT NULL, " & "MODELE_Libelle" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (MODELE_ID))"
            clsDB_Creer.Execute()
            ' MODELE_DETAIL has the same line columns as FACT_DETAIL and DEVIS_DETAIL below,
            ' except that it stores TVA_ID where those store TxTVA. A line moved between a model
            ' and a document therefore has to go between a TVA key and a rate value. POLICE_COLOR
            ' is 11 characters, matching the semicolon color format used in CONFIG.
            clsDB_Creer.SQL = "CREATE TABLE " & "MODELE_DETAIL" & " (" & "MODELE_DETAIL_ID" & " COUNTER" & " NOT NULL, " & "MODELE_ID" & " INT, " & "NumLigne" & " INT, " & "Type" & " BYTE, " & "IsSousTotal" & " BYTE, " & "ART_ID" & " INT, " & "ART_Reference" & " STRING(50), " & "ART_Libelle" & " STRING(255), " & "QTE" & " CURRENCY, " & "UNITE_Libelle" & " STRING(50), " & "PuHT" & " CURRENCY, " & "PuTTC" & " CURRENCY, " & "RemiseHT" & " CURRENCY, " & "RemiseTTC" & " CURRENCY, " & "TVA_ID" & " INT, " & "MontantTVA" & " CURRENCY, " & "MontantHT" & " CURRENCY, " & "MontantTTC" & " CURRENCY, " & "ColPerso" & " STRING(255), " & "TxRemise" & " CURRENCY, " & "POLICE_NOM" & " STRING(100), " & "POLICE_TAILLE" & " BYTE, " & "POLICE_BOLD" & " BYTE, " & "POLICE_ITALIC" & " BYTE, " & "POLICE_COLOR" & " STRING(11)" & ", CONSTRAINT PK_TABLE primary key (MODELE_DETAIL_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE MODELE_DETAIL add constraint FK_MODELE_DETAIL_ID foreign key (MODELE_ID) references MODELE(MODELE_ID)"
            clsDB_Creer.Execute()

            'TABLE FACT
            clsDB_Creer.SQL = "CREATE TABLE " & "FACT" & " (" & "FACT_ID" & " COUNTER" & " NOT NULL, " & "FACT_Num" & " STRING(50), " & "FACT_Date" & " DATE, " & "FACT_Libelle" & " STRING(30), " & "FACT_Type" & " BYTE, " & "FACT_mREGLEMENT_ID" & " INT, " & "TVA_ID" & " INT, " & "FACT_Remarque" & " STRING(100), " & "CLIENT_ID" & " INT, " & "CLIENT_Nom" & " STRING(70), " & "CLIENT_Adresse" & " STRING(255), " & "CLIENT_Num" & " STRING(50), " & "Commentaire_Client" & " MEMO, " & "Commentaire_Perso" & " MEMO, " & "Info_Legale" & " MEMO, " & "PROJET_TYPE_ID" & " INT, " & "PROJET_TYPE_Nom" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (FACT_ID))"
            ' FACT keeps CLIENT_ID alongside its own CLIENT_Nom (70 characters, against 50 in
            ' CLIENT), CLIENT_Adresse and CLIENT_Num. No foreign key links FACT to CLIENT, TVA,
            ' mREGLEMENT or PROJET_TYPE. Only its child tables FACT_REF, FACT_DETAIL, FACT_PIED
            ' and FACT_TVA are constrained, each to FACT_ID.
            clsDB_Creer.Execute()

            'TABLE FACT_REF
            clsDB_Creer.SQL = "CREATE TABLE " & "FACT_REF" & " (" & "FACT_REF_ID" & " COUNTER" & " NOT NULL, " & "FACT_ID" & " INT, " & "FACT_REF_Ordre" & " BYTE, " & "FACT_REF_Type" & " BYTE, " & "FACT_REF_Libelle" & " STRING(50), " & "FACT_REF_Valeur" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (FACT_REF_ID))"
            ' FACT_REF repeats the Ordre, Type and Libelle columns of defREFERENCE under a
            ' FACT_REF_ prefix and adds FACT_REF_Valeur. Each FACT row thus has its own reference
            ' rows.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE FACT_REF add constraint FK_FACT_REF_ID foreign key (FACT_ID) references FACT(FACT_ID)"
            clsDB_Creer.Execute()

            'TABLE FACT_DETAIL
            clsDB_Creer.SQL = "CREATE TABLE " & "FACT_DETAIL" & " (" & "FACT_DETAIL_ID" & " COUNTER" & " NOT NULL, " & "FACT_ID" & " INT, " & "NumLigne" & " INT, " & "Type" & " BYTE, " & "IsSousTotal" & " BYTE, " & "ART_ID" & " INT, " & "ART_Reference" & " STRING(50), " & "ART_Libelle" & " STRING(255), " & "QTE" & " CURRENCY, " & "UNITE_Libelle" & " STRING(50), " & "PuHT" & " CURRENCY, " & "PuTTC" & " CURRENCY, " & "RemiseHT" & " CURRENCY, " & "RemiseTTC" & " CURRENCY, " & "TxTVA" & " CURRENCY, " & "MontantTVA" & " CURRENCY, " & "MontantHT" & " CURRENCY, " & "MontantTTC" & " CURRENCY, " & "ColPerso" & " STRING(255), " & "TxRemise" & " CURRENCY, " & "POLICE_NOM" & " STRING(100), " & "POLICE_TAILLE" & " BYTE, " & "POLICE_BOLD" & " BYTE, " & "POLICE_ITALIC" & " BYTE, " & "POLICE_COLOR" & " STRING(11)" & ", CONSTRAINT PK_TABLE primary key (FACT_DETAIL_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE FACT_DETAIL add constraint FK_FACT_DETAIL_ID foreign key (FACT_ID) references FACT(FACT_ID)"
            clsDB_Creer.Execute()

            'TABLE FACT_PIED
            clsDB_Creer.SQL = "CREATE TABLE " & "FACT_PIED" & " (" & "FACT_PIED_ID" & " COUNTER" & " NOT NULL, " & "FACT_ID" & " INT, " & "FACT_PIED_Type" & " STRING(20), " & "FACT_PIED_Libelle" & " STRING(50), " & "FACT_PIED_Pourcentage" & " CURRENCY, " & "FACT_PIED_Montant" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (FACT_PIED_ID))"
            ' FACT_PIED_Type is text of up to 20 characters, and each row carries both a
            ' percentage and an amount as CURRENCY.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE FACT_PIED add constraint FK_FACT_PIED_ID foreign key (FACT_ID) references FACT(FACT_ID)"
            clsDB_Creer.Execute()

            'TABLE FACT_TVA
            clsDB_Creer.SQL = "CREATE TABLE " & "FACT_TVA" & " (" & "FACT_TVA_ID" & " COUNTER" & " NOT NULL, " & "FACT_ID" & " INT, " & "FACT_TVA_Base" & " CURRENCY, " & "FACT_TVA_TxTVA" & " CURRENCY, " & "FACT_TVA_Montant" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (FACT_TVA_ID))"
            ' FACT_TVA stores a base, a rate and an amount per row under its own COUNTER key; the
            ' schema does not stop two rows with the same rate for one FACT.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE FACT_TVA add constraint FK_FACT_TVA_ID foreign key (FACT_ID) references FACT(FACT_ID)"
            clsDB_Creer.Execute()

            'TABLE DEVIS
            clsDB_Creer.SQL = "CREATE TABLE " & "DEVIS" & " (" & "DEVIS_ID" & " COUNTER" & " NOT NULL, " & "DEVIS_Num" & " STRING(50), " & "DEVIS_Date" & " DATE, " & "DEVIS_Libelle" & " STRING(30), " & "DEVIS_Type" & " BYTE, " & "DEVIS_mREGLEMENT_ID" & " INT, " & "TVA_ID" & " INT, " & "DEVIS_Remarque" & " STRING(100), " & "CLIENT_ID" & " INT, " & "CLIENT_Nom" & " STRING(70), " & "CLIENT_Adresse" & " STRING(255), " & "CLIENT_Num" & " STRING(50), " & "Commentaire_Client" & " MEMO, " & "Commentaire_Perso" & " MEMO, " & "Info_Legale" & " MEMO, " & "ACCORD" & " BYTE, " & "ACCORD_Date" & " DATE, " & "PROJET_TYPE_ID" & " INT, " & "PROJET_TYPE_Nom" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (DEVIS_ID))"
            ' DEVIS repeats the FACT columns in the same order, with DEVIS_ in place of FACT_
            ' where the name has it. It adds ACCORD (BYTE) and ACCORD_Date between Info_Legale and
            ' PROJET_TYPE_ID.
            clsDB_Creer.Execute()

            'TABLE DEVIS_REF
            clsDB_Creer.SQL = "CREATE TABLE " & "DEVIS_REF" & " (" & "DEVIS_REF_ID" & " COUNTER" & " NOT NULL, " & "DEVIS_ID" & " INT, " & "DEVIS_REF_Ordre" & " BYTE, " & "DEVIS_REF_Type" & " BYTE, " & "DEVIS_REF_Libelle" & " STRING(50), " & "DEVIS_REF_Valeur" & " STRING(50)" & ", CONSTRAINT PK_TABLE primary key (DEVIS_REF_ID))"
            ' The four DEVIS child tables mirror the FACT ones. Each foreign key in this method
            ' has a distinct name, here FK_DEVIS_REF_ID and its siblings.
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE DEVIS_REF add constraint FK_DEVIS_REF_ID foreign key (DEVIS_ID) references DEVIS(DEVIS_ID)"
            clsDB_Creer.Execute()

            'TABLE DEVIS_DETAIL
            clsDB_Creer.SQL = "CREATE TABLE " & "DEVIS_DETAIL" & " (" & "DEVIS_DETAIL_ID" & " COUNTER" & " NOT NULL, " & "DEVIS_ID" & " INT, " & "NumLigne" & " INT, " & "Type" & " BYTE, " & "IsSousTotal" & " BYTE, " & "ART_ID" & " INT, " & "ART_Reference" & " STRING(50), " & "ART_Libelle" & " STRING(255), " & "QTE" & " CURRENCY, " & "UNITE_Libelle" & " STRING(50), " & "PuHT" & " CURRENCY, " & "PuTTC" & " CURRENCY, " & "RemiseHT" & " CURRENCY, " & "RemiseTTC" & " CURRENCY, " & "TxTVA" & " CURRENCY, " & "MontantTVA" & " CURRENCY, " & "MontantHT" & " CURRENCY, " & "MontantTTC" & " CURRENCY, " & "ColPerso" & " STRING(255), " & "TxRemise" & " CURRENCY, " & "POLICE_NOM" & " STRING(100), " & "POLICE_TAILLE" & " BYTE, " & "POLICE_BOLD" & " BYTE, " & "POLICE_ITALIC" & " BYTE, " & "POLICE_COLOR" & " STRING(11)" & ", CONSTRAINT PK_TABLE primary key (DEVIS_DETAIL_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE DEVIS_DETAIL add constraint FK_DEVIS_DETAIL_ID foreign key (DEVIS_ID) references DEVIS(DEVIS_ID)"
            clsDB_Creer.Execute()

            'TABLE DEVIS_PIED
            clsDB_Creer.SQL = "CREATE TABLE " & "DEVIS_PIED" & " (" & "DEVIS_PIED_ID" & " COUNTER" & " NOT NULL, " & "DEVIS_ID" & " INT, " & "DEVIS_PIED_Type" & " STRING(20), " & "DEVIS_PIED_Libelle" & " STRING(50), " & "DEVIS_PIED_Pourcentage" & " CURRENCY, " & "DEVIS_PIED_Montant" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (DEVIS_PIED_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE DEVIS_PIED add constraint FK_DEVIS_PIED_ID foreign key (DEVIS_ID) references DEVIS(DEVIS_ID)"
            clsDB_Creer.Execute()

            'TABLE DEVIS_TVA
            clsDB_Creer.SQL = "CREATE TABLE " & "DEVIS_TVA" & " (" & "DEVIS_TVA_ID" & " COUNTER" & " NOT NULL, " & "DEVIS_ID" & " INT, " & "DEVIS_TVA_Base" & " CURRENCY, " & "DEVIS_TVA_TxTVA" & " CURRENCY, " & "DEVIS_TVA_Montant" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (DEVIS_TVA_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE DEVIS_TVA add constraint FK_DEVIS_TVA_ID foreign key (DEVIS_ID) references DEVIS(DEVIS_ID)"
            clsDB_Creer.Execute()

            ' REGL is created after BANQUE so that its REGL_Banque_ID foreign key can be added. It
            ' is the only table constrained to BANQUE.
            clsDB_Creer.SQL = "CREATE TABLE " & "REGL" & " (" & "REGL_ID" & " COUNTER" & " NOT NULL, " & "REGL_Libelle" & " STRING(255), " & "REGL_Banque_ID" & " INT, " & "REGL_Commentaire" & " MEMO" & ", CONSTRAINT PK_TABLE primary key (REGL_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE REGL add constraint FK_REGL_Banque_ID foreign key (REGL_Banque_ID) references BANQUE(BANQUE_ID)"
            clsDB_Creer.Execute()

            ' REGLDet has no foreign key, not even to REGL. DOCUMENT_ID and TIERS_ID are each
            ' paired with a type byte, DOCUMENT_Type and TIERS_Type, so an ID has to be read
            ' together with its type.
            clsDB_Creer.SQL = "CREATE TABLE " & "REGLDet" & " (" & "REGLDet_ID" & " COUNTER" & " NOT NULL, " & "REGL_ID" & " INT, " & "REGLDetLibelle" & " STRING(255), " & "DOCUMENT_ID" & " INT, " & "DOCUMENT_Date" & " DATE, " & "DOCUMENT_Type" & " BYTE, " & "ECHEANCE_Date" & " DATE, " & "REGL_Date" & " DATE, " & "REGL_BANQUE_ID" & " INT, " & "TIERS_ID" & " INT, " & "TIERS_Type" & " BYTE, " & "Montant" & " CURRENCY" & ", CONSTRAINT PK_TABLE primary key (REGLDet_ID))"
            clsDB_Creer.Execute()

            ' ABO stores Tiers_Type and DOCUMENT_ID without a foreign key. ABODet is tied to ABO
            ' by FK_ABODet_ABO_ID, while ABODet_Document_ID stays unconstrained.
            clsDB_Creer.SQL = "CREATE TABLE " & "ABO" & " (" & "ABO_ID" & " COUNTER" & " NOT NULL, " & "ABO_Libelle" & " STRING(50), " & "Tiers_Type" & " BYTE, " & "DOCUMENT_ID" & " INT, " & "Periode_Le" & " BYTE, " & "Periode_TousLes" & " BYTE, " & "Periode_Pendant" & " INT, " & "Periode_Apartir" & " DATE, " & "ABO_AvertirDernier" & " BYTE" & ", CONSTRAINT PK_TABLE primary key (ABO_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "CREATE TABLE " & "ABODet" & " (" & "ABODet_ID" & " COUNTER" & " NOT NULL, " & "ABO_ID" & " INT, " & "ABODet_Date" & " DATE, " & "ABODet_Document_ID" & " INT" & ", CONSTRAINT PK_TABLE primary key (ABODet_ID))"
            clsDB_Creer.Execute()
            clsDB_Creer.SQL = "ALTER TABLE ABODet add constraint FK_ABODet_ABO_ID foreign key (ABO_ID) references ABO(ABO_ID)"
            clsDB_Creer.Execute()

            'TABLE PROJET_TYPE
            clsDB_Creer.SQL = "CREATE TABLE " & "PROJET_TYPE" & " (" & "PROJET_TYPE_ID" & " COUNTER" & " NOT NULL, " & "PROJET_TYPE_Nom" & " STRING(50), " & "PROJET_TYPE_Actif Byte" & ", CONSTRAINT PK_TABLE primary key (PROJET_TYPE_ID))"
            ' PROJET_TYPE is created after FACT and DEVIS, which already hold PROJET_TYPE_ID and
            ' PROJET_TYPE_Nom; this order works because no foreign key links them.
            clsDB_Creer.Execute()

            'HISTORIQUE DES TRANSACTIONS VALIDEES
            clsDB_Creer.SQL = "CREATE TABLE " & "HISTORIQUE" & " ( "
            ' This statement is built by appending fragments with +=, unlike the single-expression
            ' CREATE statements above. Each fragment ends with a comma and a space, and the last
            ' one closes both the constraint and the column list. A new column therefore goes in
            ' as a fragment before the CONSTRAINT line, with its own trailing comma.
            clsDB_Creer.SQL += "HISTORIQUE_ID COUNTER NOT NULL, "
            clsDB_Creer.SQL += "HISTORIQUE_Date DATE, "
            clsDB_Creer.SQL += "HISTORIQUE_Code STRING(50), "
            clsDB_Creer.SQL += "HISTORIQUE_Nom STRING(255), "
            clsDB_Creer.SQL += "HISTORIQUE_Montant_HT CURRENCY, "
            clsDB_Creer.SQL += "HISTORIQUE_Montant_TTC CURRENCY, "
            clsDB_Creer.SQL += "HISTORIQUE_Hash STRING(255), "
            clsDB_Creer.SQL += "CONSTRAINT PK_TABLE primary key (HISTORIQUE_ID)) "
            ' This is the last statement of the script; passing it means every statement ran
            ' without an exception.
            clsDB_Creer.Execute()


        Catch ex As Exception
            ' On failure the ClsDatabase object is disposed and the variable cleared before
            ' returning, so the cleanup after End Try is not reached. Only the message goes back
            ' to the caller; the exception itself is not rethrown.
            clsDB_Creer.Dispose()
            clsDB_Creer = Nothing
            Return ex.Message
        End Try

        ' On the success path, this is the same cleanup as in the Catch, reached only when no
        ' exception was raised.
        clsDB_Creer.Dispose()
        clsDB_Creer = Nothing

        ' This is reached only after every statement and the cleanup have run; the Catch path
        ' returns ex.Message instead.
        Return ""

    End Function


End Class
