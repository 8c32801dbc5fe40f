' Declares part of a Windows Forms form with a component container and four integer fields, each
' starting at zero.
Partial Public Class FrmPremier_Lance_01_Accueil
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Dim NiveauEnCours As Integer
    Dim NiveauSens As Integer
    Dim NiveauMin As Integer
    Dim NiveauMax As Integer

End Class
