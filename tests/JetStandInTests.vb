' The Jet SQL of the program run through ClsDatabase on a copy of the empty Ressources/bd.mdb.
<Collection("BDPath")>
Public Class JetStandInTests
    Implements IDisposable

    Private ReadOnly Fichier As String = Path.Combine(Path.GetTempPath(), "jet_" & Guid.NewGuid().ToString("N") & ".mdb")

    Public Sub New()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ressources", "bd.mdb"), Fichier)
        ModDatabase.BDPath = Fichier
        Dim DB As New ClsDatabase
        DB.SQL = "CREATE TABLE CONFIG (Nom STRING(50) NOT NULL, Valeur MEMO, CONSTRAINT PK_TABLE primary key (Nom))"
        DB.Execute()
        DB.SQL = "CREATE TABLE FACT (FACT_ID COUNTER NOT NULL, FACT_Num STRING(50), FACT_Date DATE, FACT_Type BYTE, CONSTRAINT PK_TABLE primary key (FACT_ID))"
        DB.Execute()
        DB.SQL = "CREATE TABLE FACT_PIED (FACT_PIED_ID COUNTER NOT NULL, FACT_ID INT, FACT_PIED_Type STRING(20), FACT_PIED_Montant CURRENCY, CONSTRAINT PK_TABLE primary key (FACT_PIED_ID))"
        DB.Execute()
        DB.SQL = "CREATE TABLE HISTORIQUE (HISTORIQUE_ID COUNTER NOT NULL, HISTORIQUE_Date DATE, HISTORIQUE_Code STRING(50), HISTORIQUE_Nom STRING(255), HISTORIQUE_Montant_HT CURRENCY, HISTORIQUE_Montant_TTC CURRENCY, HISTORIQUE_Hash STRING(255), CONSTRAINT PK_TABLE primary key (HISTORIQUE_ID)) "
        DB.Execute()
        DB.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As String In Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(Fichier) & "*")
            File.Delete(F)
        Next
    End Sub

    Private Function Facture(ByVal DB As ClsDatabase, ByVal Num As String, ByVal Jour As Date, ByVal Montant As String) As String
        DB.SQL = "INSERT INTO FACT (FACT_Num, FACT_Date, FACT_Type) VALUES ('" & Num & "',#" & ModDate.FormatDateSQL(Jour) & "#,1)"
        Dim ID As String = DB.Insert("FACT_ID", "FACT")
        DB.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Montant) VALUES (" & ID & ",'TOTALHTNET'," & Montant & ")"
        DB.Execute()
        Return ID
    End Function

    Private Function Colonne(ByVal DB As ClsDatabase, ByVal SQL As String) As List(Of Object)
        Dim Valeurs As New List(Of Object)
        DB.SQL = SQL
        DB.Reader()
        Do While DB.Reader_Next
            Valeurs.Add(DB.Read(0))
        Loop
        DB.Reader_Close()
        Return Valeurs
    End Function

    <Fact>
    Public Sub Compteur_Dates_Top_Delete_Et_Fonctions()
        Dim DB As New ClsDatabase
        Assert.Equal("1", Facture(DB, "F1", #12/31/2023#, "100"))
        Assert.Equal("2", Facture(DB, "F2", #1/15/2024#, "20.5"))
        Assert.Equal("3", Facture(DB, "F3", #2/1/2024#, "30"))

        ' A date comes back as a Date and compares as a date, not as MM/dd/yyyy text.
        Assert.Equal(New Object() {#1/15/2024#}, Colonne(DB, "SELECT FACT_Date FROM FACT WHERE FACT_Date BETWEEN #01/01/2024# AND #01/31/2024#").ToArray())
        Assert.Equal(New Object() {"F3"}, Colonne(DB, "SELECT TOP 1 FACT_Num FROM FACT ORDER BY FACT_Date DESC").ToArray())
        ' Sums by month as the revenue statistics do (MONTH, YEAR).
        Dim Sommes As List(Of Object) = Colonne(DB, "SELECT SUM(FACT_PIED_Montant) AS FACT_PIED_Montant, MONTH(FACT_Date) AS M, YEAR(FACT_Date) AS A FROM FACT, FACT_PIED WHERE FACT.FACT_ID=FACT_PIED.FACT_ID AND YEAR(FACT_Date)=2024 GROUP BY MONTH(FACT_Date), YEAR(FACT_Date) ORDER BY MONTH(FACT_Date)")
        Assert.Equal(2, Sommes.Count)
        Assert.Equal(20.5D, CDec(Sommes(0)))
        Assert.Equal(30D, CDec(Sommes(1)))

        DB.SQL = "DELETE * FROM FACT WHERE FACT_ID=2"
        DB.Execute()
        Assert.Equal(New Object() {"F1", "F3"}, Colonne(DB, "SELECT FACT_Num FROM FACT ORDER BY FACT_ID").ToArray())
        ' The counter does not reuse a key.
        Assert.Equal("4", Facture(DB, "F4", #3/1/2024#, "1"))
        DB.Dispose()
    End Sub

    <Fact>
    Public Sub Texte_SansCasse_Et_ChampVide()
        Dim DB As New ClsDatabase
        DB.SQL = "INSERT INTO CONFIG (NOM) VALUES ('CONFIG_Élément')"
        DB.Execute()
        Assert.True(ModDatabase.IsDoublon("NOM", "CONFIG", "config_élément"))
        Assert.Equal(1, Colonne(DB, "SELECT NOM FROM CONFIG WHERE NOM LIKE '%ÉLÉ%'").Count)
        ' The key ignores case too, so the same name in other letters is refused.
        DB.SQL = "INSERT INTO CONFIG (NOM) VALUES ('config_élément')"
        Assert.ThrowsAny(Of Exception)(Sub() DB.Execute())

        DB.SQL = "SELECT NOM, VALEUR FROM CONFIG"
        DB.Reader()
        Assert.True(DB.Reader_Next())
        Assert.True(IsDBNull(DB.dbRead("VALEUR")))
        Assert.Equal("", DB.Read("Valeur"))
        DB.Reader_Close()
        DB.Dispose()
    End Sub

    <Fact>
    Public Sub Historique_DateHeure_Relue_Et_Verifiee()
        Dim DB As New ClsDatabase
        ModHistorique.AjouterHistorique("FACT0001", "Création d'une facture", 100.1D, 120.12D, DB)
        DB.SQL = "SELECT * FROM HISTORIQUE"
        DB.Reader()
        Assert.True(DB.Reader_Next())
        Assert.IsType(Of Date)(DB.Read("HISTORIQUE_Date"))
        Assert.True(ModHistorique.HistoriqueCheckHash(DB.Read("HISTORIQUE_Date"), DB.Read("HISTORIQUE_Code"), DB.Read("HISTORIQUE_Nom"), DB.Read("HISTORIQUE_Montant_HT"), DB.Read("HISTORIQUE_Montant_TTC"), DB.Read("HISTORIQUE_Hash")))
        DB.Reader_Close()
        DB.Dispose()
    End Sub

    <Fact>
    Public Sub Lecture_Ouverte_Pendant_Une_Ecriture()
        Dim Ecrit As New ClsDatabase
        Facture(Ecrit, "F1", #1/1/2024#, "1")
        Facture(Ecrit, "F2", #1/2/2024#, "2")
        Dim Lit As New ClsDatabase
        Lit.SQL = "SELECT FACT_ID FROM FACT ORDER BY FACT_ID"
        Lit.Reader()
        Assert.True(Lit.Reader_Next())
        ' As the payment code does: another connection writes while the reader is open.
        Ecrit.SQL = "UPDATE FACT SET FACT_Num='F2b' WHERE FACT_ID=2"
        Ecrit.Execute()
        Facture(Ecrit, "F3", #1/3/2024#, "3")
        Assert.True(Lit.Reader_Next())
        Assert.Equal(2, CInt(Lit.Read("FACT_ID")))
        Lit.Reader_Close()
        Assert.Equal(New Object() {"F1", "F2b", "F3"}, Colonne(Lit, "SELECT FACT_Num FROM FACT ORDER BY FACT_ID").ToArray())
        Lit.Dispose()
        Ecrit.Dispose()
    End Sub

End Class
