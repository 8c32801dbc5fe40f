Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Une base neuve pour chaque test : la base vide du programme (Ressources\bd.mdb) remplie une fois
''' par PeuplerBD, l'étape de l'assistant de premier lancement, puis copiée. Et ce que les tests
''' partagent : Piloter, qui répond aux fenêtres que le programme ouvre, Cliquer, Lire, Menu, Saisie et ConfigTemporaire.
''' </summary>
Public Module BaseDeTest

    Private Modele As String

    ''' <summary>Un clic sur un bouton, comme à la souris.</summary>
    Public Sub Cliquer(ByVal Bouton As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bouton, {EventArgs.Empty})
    End Sub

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

    ''' <summary>
    ''' Lance Travail en répondant comme l'utilisateur aux fenêtres qu'il ouvre (ShowDialog, MsgBox,
    ''' fenêtre de suivi). Toutes les 100 ms, la dernière fenêtre visible ouverte depuis l'appel,
    ''' celle qui a la main, est prise :
    ''' - une boîte de message (MsgBox) reçoit Reponse (Oui si rien n'est dit) et son texte est rendu ;
    ''' - toute autre fenêtre est passée à Etape, hors du minuteur, pour que les fenêtres qu'elle
    '''   ouvre soient vues à leur tour. Etape la remplit et la valide (Vrai) ; une fenêtre qui n'est
    '''   pas encore prête, ou qu'Etape laisse (Faux), lui est proposée de nouveau au tic suivant.
    ''' Une erreur d'Etape ferme la fenêtre ; passé Delai secondes, ce qui reste ouvert est fermé.
    ''' Dans les deux cas le test échoue, sans rester bloqué.
    ''' </summary>
    ''' <returns>Les textes des messages, dans l'ordre où ils ont paru.</returns>
    Public Function Piloter(ByVal Etape As Func(Of Form, Boolean), ByVal Travail As Action, Optional ByVal Reponse As DialogResult = DialogResult.Yes, Optional ByVal Delai As Integer = 40) As List(Of String)
        Dim Messages As New List(Of String)
        Dim Erreur As String = ""
        Dim Avant As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim Vues As New HashSet(Of Form)
        Dim Fin As Date = Now.AddSeconds(Delai)
        Dim Fini As Boolean = False
        Dim Minuteur As New Timer With {.Interval = 100}
        AddHandler Minuteur.Tick, Sub()
                                      Dim F As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible AndAlso Not Avant.Contains(x))
                                      If F Is Nothing Then Exit Sub
                                      If Now > Fin Then
                                          Erreur &= "Fenêtre restée ouverte : " & F.Name & " " & F.Text & vbCrLf
                                          F.Close()
                                      ElseIf Not Vues.Add(F) Then
                                          Exit Sub
                                      ElseIf F.GetType().Name = "MessageBoxForm" Then
                                          ' Sous Mono le texte de la MsgBox est un champ de sa fenêtre
                                          Messages.Add(CStr(F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)))
                                          F.DialogResult = Reponse
                                      Else
                                          F.BeginInvoke(Sub()
                                                            If Fini Then Exit Sub
                                                            Try
                                                                If Not Etape(F) Then Vues.Remove(F)
                                                            Catch ex As Exception
                                                                Erreur &= F.GetType().Name & " : " & ex.ToString() & vbCrLf
                                                                F.Close()
                                                            End Try
                                                        End Sub)
                                      End If
                                  End Sub
        Minuteur.Start()
        Try
            Travail()
        Finally
            Fini = True
            Minuteur.Dispose()
        End Try
        Assert.Equal("", Erreur)
        Return Messages
    End Function

    ''' <summary>Les lignes que SQL lit, chacune faite de ses NbColonnes premières valeurs jointes par "|".</summary>
    Public Function Lire(ByVal SQL As String, Optional ByVal NbColonnes As Integer = 1) As List(Of String)
        Dim Lignes As New List(Of String)
        Dim DB As New ClsDatabase
        DB.SQL = SQL
        DB.Reader()
        While DB.Reader_Next
            Lignes.Add(String.Join("|", Enumerable.Range(0, NbColonnes).Select(Function(i) CStr(DB.Read(i)))))
        End While
        DB.Reader_Close()
        DB.Dispose()
        Return Lignes
    End Function

    ''' <summary>Clique l'entrée Entree de la rubrique Rubrique du menu de la fenêtre principale.</summary>
    Public Sub Menu(ByVal Principal As frmPrincipal, ByVal Rubrique As String, ByVal Entree As String)
        Dim Item = Principal.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().First(Function(x) x.Text = Rubrique)
        Item.DropDownItems.Cast(Of ToolStripItem)().First(Function(x) x.Text = Entree).PerformClick()
    End Sub

    ''' <summary>Valide la boîte de saisie (InputBox) F avec Texte, ou avec ce qu'elle propose si Texte est Nothing.</summary>
    Public Function Saisie(ByVal F As Form, ByVal Texte As String) As Boolean
        If Texte IsNot Nothing Then F.Controls.OfType(Of TextBox)().Single().Text = Texte
        F.AcceptButton.PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Un dossier de configuration neuf (XDG_CONFIG_HOME) le temps d'un bloc Using : rien ne touche
    ''' la configuration de l'utilisateur qui lance les tests. La fin du bloc remet l'ancien réglage
    ''' et efface le dossier.
    ''' </summary>
    Public Class ConfigTemporaire
        Implements IDisposable

        Private ReadOnly Ancien As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Public ReadOnly Dossier As String

        Public Sub New(ByVal Nom As String)
            Dossier = Path.Combine(Path.GetTempPath(), "PrileTor-" & Nom & "-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Dossier)
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Dossier)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Ancien)
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Try
                Directory.Delete(Dossier, True)
            Catch
            End Try
        End Sub

    End Class

End Module
