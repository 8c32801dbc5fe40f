Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Une base neuve pour chaque test : la base vide du programme (Ressources\bd.mdb) remplie une fois
''' par PeuplerBD, l'étape de l'assistant de premier lancement, puis copiée.
''' </summary>
Public Module BaseDeTest

    Private Modele As String

    Public Function Nouvelle() As String
        If Modele Is Nothing Then
            Modele = Path.Combine(Path.GetTempPath(), "PrileTor-modele-" & Guid.NewGuid().ToString("N") & ".mdb")
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ressources", "bd.mdb"), Modele)
            ModDatabase.BDPath = Modele
            Dim Assistant As New FrmPremier_Lance_01_Accueil
            Dim Retour As String = GetType(FrmPremier_Lance_01_Accueil).GetMethod("PeuplerBD", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Assistant, Nothing)
            Assistant.Dispose()
            Assert.Equal("", Retour)
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End If
        Dim Base As String = Path.Combine(Path.GetTempPath(), "PrileTor-test-" & Guid.NewGuid().ToString("N") & ".mdb")
        File.Copy(Modele, Base)
        ModDatabase.BDPath = Base
        Dim DB As New ClsDatabase
        ModDatabase.ChargeConfigValeur(DB)
        DB.Dispose()
        Return Base
    End Function

End Module
