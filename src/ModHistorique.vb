''' <summary>
''' Each entry stores a SHA-512 hash over date, code, name and both amounts, so HistoriqueCheckHash
''' can later tell whether a stored row was changed.
''' </summary>
Module ModHistorique

    ''' <summary>
    ''' Enregistre une action avec un peu d'info dans l'historique qui est inviolable, 
    ''' ajout un Hash qui garanti qu'il n'y a pas eu de modification
    '''  !!! Ne pas tenir compte des données retourné par la reader apres l appel de la fonction 
    ''' </summary>
    ''' <param name="REGLDet_ID">Numéro du détail</param>
    ''' <param name="HISTORIQUE_Nom">Nom de l'action réaliser</param>
    ''' <param name="DB">Connexion a la base de donnée</param>
    Public Sub AjouterHistorique_ReglDet(REGLDet_ID As Integer, ByVal HISTORIQUE_Nom As String, ByVal DB As ClsDatabase)
        Dim Bo As Boolean = False
        Dim REGL_Libelle As String = ""
        Dim REGLDetLibelle As String = ""
        Dim Montant As Decimal = 0

        ' This overwrites DB.SQL and the reader of the caller's DB object, which is why the caller
        ' must not use earlier reader data after this call.
        DB.SQL = "SELECT REGL_Libelle, REGLDetLibelle, Montant "
        DB.SQL += "FROM REGL, REGLDet "
        DB.SQL += "WHERE REGL.REGL_ID=REGLDet.REGL_ID "
        DB.SQL += "AND REGLDet.REGL_ID>0 "
        DB.SQL += "AND REGLDET.REGLDET_ID=" & REGLDet_ID & " "
        DB.Reader()
        ' When no detail row matches, Bo stays False and no history entry is written at all.
        If DB.Reader_Next = True Then
            Bo = True
            REGL_Libelle = DB.Read("REGL_Libelle")
            REGLDetLibelle = DB.Read("REGLDetLibelle")
            Montant = DB.Read("Montant")
        End If
        ' The reader is closed before AjouterHistorique reuses the same DB object for the INSERT.
        DB.Reader_Close()

        If Bo = True Then
            ' Only one amount is known here, so it goes into TTC and HT is 0.
            Call AjouterHistorique(REGL_Libelle, HISTORIQUE_Nom & " (" & REGLDetLibelle & ")", 0, Montant, DB)
        End If
    End Sub

    ''' <summary>
    ''' Enregistre une action avec un peu d'info dans l'historique qui est inviolable, 
    ''' ajout un Hash qui garanti qu'il n'y a pas eu de modification
    '''  !!! Ne pas tenir compte des données retourné par la reader apres l appel de la fonction 
    ''' </summary>
    ''' <param name="FACT_ID">num facture</param>
    ''' <param name="HISTORIQUE_Nom">Nom de l'action réaliser</param>
    ''' <param name="DB">Connexion a la base de donnée</param>
    Public Sub AjouterHistorique_Fact(FACT_ID As Integer, ByVal HISTORIQUE_Nom As String, ByVal DB As ClsDatabase)
        Dim FACT_Num As String = ""
        Dim FACT_Code As String = ""
        Dim FACT_Libelle As String = ""
        Dim TOTAL_HT As Decimal = 0
        Dim TOTAL_TTC As Decimal = 0

        ' The inner UNION gives one row carrying TTC with HT 0 and one carrying HT with TTC 0;
        ' GROUP BY sums them into one row. Example: TOTALTTCBRUT 120 and TOTALHTNET 100 give
        ' TOTAL_TTC 120 and TOTAL_HT 100.
        DB.SQL = "SELECT FACT_ID, FACT_Num, CLIENT_Num, CLIENT_Nom, SUM(TTC) AS TOTAL_TTC, SUM(HT)  AS TOTAL_HT "
        DB.SQL += "FROM "
        DB.SQL += "( "
        DB.SQL += " SELECT FACT.FACT_ID, FACT.FACT_Num, FACT.CLIENT_Num, FACT.CLIENT_Nom, FACT_PIED.FACT_PIED_Montant AS TTC, (0) AS HT "
        DB.SQL += " FROM FACT, FACT_PIED "
        DB.SQL += " WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
        DB.SQL += " AND FACT_PIED.FACT_PIED_Type='TOTALTTCBRUT' "
        DB.SQL += " AND FACT.FACT_ID=" & FACT_ID & " "
        DB.SQL += " "
        DB.SQL += "UNION "
        DB.SQL += " "
        DB.SQL += " SELECT FACT.FACT_ID, FACT.FACT_Num, FACT.CLIENT_Num, FACT.CLIENT_Nom, (0) AS TTC, FACT_PIED.FACT_PIED_Montant AS HT "
        DB.SQL += " FROM FACT, FACT_PIED "
        DB.SQL += " WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
        DB.SQL += " AND FACT_PIED.FACT_PIED_Type='TOTALHTNET' "
        DB.SQL += " AND FACT.FACT_ID=" & FACT_ID & " "
        DB.SQL += " "
        DB.SQL += ") "
        DB.SQL += "GROUP BY FACT_ID, FACT_Num, CLIENT_Num, CLIENT_Nom "
        DB.Reader()
        ' If the invoice has no matching footer rows, the fields keep "" and 0 and an entry is
        ' still written.
        If DB.Reader_Next = True Then
            FACT_Num = DB.Read("FACT_Num")
            FACT_Code = DB.Read("CLIENT_Num")
            FACT_Libelle = DB.Read("CLIENT_Nom")
            TOTAL_HT = DB.Read("TOTAL_HT")
            TOTAL_TTC = DB.Read("TOTAL_TTC")
        End If
        DB.Reader_Close()

        AjouterHistorique(FACT_Num, HISTORIQUE_Nom & " (Tiers : " & FACT_Code & " : " & FACT_Libelle & ")", TOTAL_HT, TOTAL_TTC, DB)
    End Sub

    ''' <summary>
    ''' Enregistre une action avec un peu d'info dans l'historique qui est inviolable, 
    ''' ajout un Hash qui garanti qu'il n'y a pas eu de modification
    ''' </summary>
    ''' <param name="HISTORIQUE_Code">Code : genre fichier, ou code facture </param>
    ''' <param name="HISTORIQUE_Nom">Nom, par exemple : "Modification document de la fenêtre facture"</param>
    ''' <param name="HISTORIQUE_Montant_HT">Montant HT s'il y en a, sinon "0"</param>
    ''' <param name="HISTORIQUE_Montant_TTC">Montant TTC s'il y en a, sinon "0"</param>
    ''' <param name="DB">Objet ClsDatabase</param>
    Public Sub AjouterHistorique(ByVal HISTORIQUE_Code As String, ByVal HISTORIQUE_Nom As String, ByVal HISTORIQUE_Montant_HT As Decimal, ByVal HISTORIQUE_Montant_TTC As Decimal, ByVal DB As ClsDatabase)
        ' The time is read once so the stored date and the hashed date are the same instant. The
        ' format stops at seconds, so milliseconds never reach the hash.
        Dim DT_Now As DateTime = DateTime.Now
        Dim HISTORIQUE_Date As String = Format(DT_Now, "MM/dd/yyyy HH:mm:ss")
        ' The code is cut to 50 characters and the name to 255 before quotes are doubled.
        Dim HISTORIQUE_Code_MySQL As String = Replace(Mid(HISTORIQUE_Code, 1, 50), "'", "''")
        Dim HISTORIQUE_Nom_MySQL As String = Replace(Mid(HISTORIQUE_Nom, 1, 255), "'", "''")
        Dim HISTORIQUE_Montant_HT_MySQL As String = FormatNombreSQL(HISTORIQUE_Montant_HT)
        Dim HISTORIQUE_Montant_TTC_MySQL As String = FormatNombreSQL(HISTORIQUE_Montant_TTC)
        ' The hash uses the cut but unescaped text, which is the text the table returns later, so
        ' a check on the read-back row can match.
        Dim HISTORIQUE_Hash As String = Replace(ComputeHash(DT_Now, Mid(HISTORIQUE_Code, 1, 50), Mid(HISTORIQUE_Nom, 1, 255), HISTORIQUE_Montant_HT, HISTORIQUE_Montant_TTC), "'", "''")

        DB.SQL = "INSERT INTO HISTORIQUE ( "
        DB.SQL += "HISTORIQUE_Date, "
        DB.SQL += "HISTORIQUE_Code, "
        DB.SQL += "HISTORIQUE_Nom, "
        DB.SQL += "HISTORIQUE_Montant_HT, "
        DB.SQL += "HISTORIQUE_Montant_TTC, "
        DB.SQL += "HISTORIQUE_Hash "
        DB.SQL += ") VALUES ( "
        DB.SQL += "#" & HISTORIQUE_Date & "#, "
        DB.SQL += "'" & HISTORIQUE_Code_MySQL & "', "
        DB.SQL += "'" & HISTORIQUE_Nom_MySQL & "', "
        DB.SQL += HISTORIQUE_Montant_HT_MySQL & ", "
        DB.SQL += HISTORIQUE_Montant_TTC_MySQL & ", "
        DB.SQL += "'" & HISTORIQUE_Hash & "' "
        DB.SQL += ")"
        DB.Execute()
    End Sub

    ''' <summary>
    ''' Calcule le Hash a partir des données d'un détails de l'historique afin de vérifier qu'il y a pas eu de modification
    ''' </summary>
    ''' <param name="HISTORIQUE_Date">Date & Heure combiner de l'historique</param>
    ''' <param name="HISTORIQUE_Code">Code de l'historique</param>
    ''' <param name="HISTORIQUE_Nom">Nom de l'historique</param>
    ''' <param name="HISTORIQUE_Montant_HT">Montant HT de l'historique</param>
    ''' <param name="HISTORIQUE_Montant_TTC">Montant TTC de l'historique</param>
    ''' <returns>New Hash value</returns>
    Private Function ComputeHash(ByVal HISTORIQUE_Date As DateTime, ByVal HISTORIQUE_Code As String, ByVal HISTORIQUE_Nom As String, ByVal HISTORIQUE_Montant_HT As Decimal, ByVal HISTORIQUE_Montant_TTC As Decimal) As String
        ' Amounts enter as whole cents. Convert.ToInt32 rounds half to even, so 12.345 gives 1234
        ' and 12.355 gives 1236. An amount above 21,474,836.47 overflows Int32 and throws.
        Dim StringToHash As String = Format(HISTORIQUE_Date, "MM/dd/yyyy HH:mm:ss") & HISTORIQUE_Code & HISTORIQUE_Nom & Convert.ToInt32(HISTORIQUE_Montant_HT * 100) & Convert.ToInt32(HISTORIQUE_Montant_TTC * 100)
        Dim DataHashed As Byte()
        ' The text is hashed as UTF-16 bytes. Changing the encoding, the date format or the cents
        ' rule makes every stored hash fail the check.
        Dim DataTTHash As Byte() = System.Text.Encoding.Unicode.GetBytes(StringToHash)

        Dim SHA As New System.Security.Cryptography.SHA512Managed()
        DataHashed = SHA.ComputeHash(DataTTHash)

        ' 64 hash bytes always give 88 Base64 characters.
        Return Convert.ToBase64String(DataHashed)
    End Function

    ''' <summary>
    ''' pour bientot plus utilisé
    ''' </summary>
    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String
        Dim strOutput As New System.Text.StringBuilder(arrInput.Length)
        For i As Integer = 0 To arrInput.Length - 1
            strOutput.Append(arrInput(i).ToString("X2"))
        Next
        Return strOutput.ToString()
    End Function

    ''' <summary>
    ''' Vérifie que les données correspondent bien au Hash
    ''' Si True : pas de modification
    ''' </summary>
    ''' <param name="HISTORIQUE_Date">Date & Heure combiner de l'historique, utiliser les valeurs de la table !</param>
    ''' <param name="HISTORIQUE_Code">Code de l'historique</param>
    ''' <param name="HISTORIQUE_Nom">Nom de l'historique</param>
    ''' <param name="HISTORIQUE_Montant_HT">Montant HT de l'historique, utiliser les valeurs de la table !</param>
    ''' <param name="HISTORIQUE_Montant_TTC">Montant TTC de l'historique, utiliser les valeurs de la table !</param>
    ''' <param name="HISTORIQUE_Hash">Hash value de l'historique</param>
    ''' <returns>True si pas de modification, False si les données ont été modifiés</returns>
    Public Function HistoriqueCheckHash(ByVal HISTORIQUE_Date As DateTime, ByVal HISTORIQUE_Code As String, ByVal HISTORIQUE_Nom As String, ByVal HISTORIQUE_Montant_HT As Decimal, ByVal HISTORIQUE_Montant_TTC As Decimal, ByVal HISTORIQUE_Hash As String) As Boolean
        ' This recomputes the hash with the same rules as the insert. The date and amounts must be
        ' the values read from the table, or the seconds and cents will not line up.
        Dim Hash As String = ComputeHash(HISTORIQUE_Date, HISTORIQUE_Code, HISTORIQUE_Nom, HISTORIQUE_Montant_HT, HISTORIQUE_Montant_TTC)

        If Hash = HISTORIQUE_Hash Then
            Return True
        Else
            Return False
        End If
    End Function

End Module
