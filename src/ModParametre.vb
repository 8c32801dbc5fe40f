''' <summary>
''' Paramètres du programme : frmDEVIS_Modifier.Saisie.vb importe ce module, qui n'a pas encore de membre.
''' </summary>
Module ModParametre
End Module
