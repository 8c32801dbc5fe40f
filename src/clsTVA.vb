''' <summary>
''' Keeps an in-memory copy of the TVA table, ordered by rate, and serves it to combo boxes, grid
''' drop-down strings and lookups by ID, rate or default flag. The constructor loads Liste, whose
''' slot 0 stays empty so entries run from 1 to NbListe. Afficher reloads the copy after the
''' configuration dialog returns OK. Every other method reads only this copy, so changes made
''' elsewhere are not seen until a reload.
''' </summary>
Public Class clsTVA
    Structure sTVA
        Dim Id As Integer
        Dim Libelle As String
        Dim Taux As Decimal
        Dim IsDefaut As Integer
    End Structure
    Public Liste() As sTVA
    Public NbListe As Integer

    Public Sub New()
        Init()
    End Sub

    Private Sub Init()
        Dim DB As ClsDatabase
        DB = New ClsDatabase
        DB.SQL = "SELECT * FROM TVA ORDER By TVA_Taux"
        DB.Reader()
        NbListe = 0
        ' Slot 0 is allocated even when the table is empty, so Liste is never Nothing after
        ' loading.
        ReDim Preserve Liste(0 To NbListe)

        While DB.Reader_Next
            NbListe += 1
            ReDim Preserve Liste(0 To NbListe)
            Liste(NbListe).Id = DB.Read("TVA_ID")
            Liste(NbListe).Libelle = DB.Read("TVA_Libelle")
            Liste(NbListe).Taux = DB.Read("TVA_Taux")
            Liste(NbListe).IsDefaut = DB.Read("TVA_Defaut")
        End While
        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing
    End Sub
    ''' <summary>
    ''' Each item shows the label, a colon, the formatted rate and a percent sign. The selection is
    ''' the item whose ID equals TVA_ID_DEFAUT, else the row flagged as default, else the first
    ''' item.
    ''' </summary>
    Public Sub ChargeCombo(ByVal Combo As ComboBox, Optional TVA_ID_DEFAUT As Integer = -1)
        Dim i As Integer
        Dim rdIndex As Integer = 0
        Dim IndexDefaut As Integer = 0
        Dim IndexTvaDefaut As Integer = -1

        Combo.Items.Clear()

        Combo.BeginUpdate()
        Combo.ValueMember = "ID"
        Combo.DisplayMember = "Libelle"

        For i = 1 To NbListe
            rdIndex = Combo.Items.Add(New ClsItem(CStr(Liste(i).Id), Liste(i).Libelle & " : " & FormatNombre(Liste(i).Taux) & "  %"))
            ' If several rows are flagged as default, the last one wins here.
            If Liste(i).IsDefaut = 1 Then
                IndexDefaut = rdIndex
            End If
            If Liste(i).Id = TVA_ID_DEFAUT Then
                IndexTvaDefaut = rdIndex
            End If
        Next
        If Combo.Items.Count > 0 Then
            If IndexTvaDefaut = -1 Then
                Combo.SelectedIndex = IndexDefaut
            Else
                Combo.SelectedIndex = IndexTvaDefaut
            End If
        End If

        Combo.EndUpdate()
    End Sub
    Public Function ChargeComboFlex() As String
        Dim Retour As String
        Dim i As Integer

        ' The string starts with a blank entry and "<Ajouter>", then one "rate %" entry per row,
        ' each followed by "|".
        Retour = " |" & "<Ajouter>" & "|"
        For i = 1 To NbListe
            Retour = Retour & FormatNombre(Liste(i).Taux) & " %|"
        Next
        Return (Retour)
    End Function
    Public Function ChargeCollection() As Collection
        Dim i As Integer
        Dim Coll As Collection

        Coll = New Collection
        For i = 1 To NbListe
            Coll.Add(Liste(i).Taux)
        Next
        Return (Coll)
    End Function
    Public Function Afficher() As Boolean
        Dim Fenetre As frmConf_Taxe
        Fenetre = New frmConf_Taxe
        If Fenetre.ShowDialog = Windows.Forms.DialogResult.OK Then
            Afficher = True
            Init()
        Else
            Afficher = False
        End If
        Fenetre.Dispose()
        Fenetre = Nothing
    End Function
    ''' <summary>
    ''' Returns the rate of the row with this ID. Otherwise it returns the rate of the last default
    ''' row seen, or 0 if none. TVA_ID must convert to a number.
    ''' </summary>
    Public Function GetTaux(ByVal TVA_ID As String) As Decimal
        Dim i As Integer
        Dim TxTvaDefaut As Decimal

        TxTvaDefaut = 0
        For i = 1 To NbListe
            If Liste(i).Id = CDbl(TVA_ID) Then
                Return (Liste(i).Taux)
            Else
                If Liste(i).IsDefaut = 1 Then
                    TxTvaDefaut = Liste(i).Taux
                End If
            End If
        Next
        Return TxTvaDefaut
    End Function
    ''' <summary>
    ''' Returns the first row flagged as default, or "" when none is flagged.
    ''' </summary>
    Public Function GetID_Defaut() As String
        Dim i As Integer

        For i = 1 To NbListe
            If Liste(i).IsDefaut = 1 Then
                Return CStr(Liste(i).Id)
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Works like GetTaux but returns the label, falling back to the string "0".
    ''' </summary>
    Public Function GetLibelle(ByVal TVA_ID As String) As String
        Dim i As Integer
        Dim Libelle_Defaut As String

        Libelle_Defaut = CStr(0)
        For i = 1 To NbListe
            If Liste(i).Id = CDbl(TVA_ID) Then
                Return (Liste(i).Libelle)
            Else
                If Liste(i).IsDefaut = 1 Then
                    Libelle_Defaut = Liste(i).Libelle
                End If
            End If
        Next
        Return Libelle_Defaut
    End Function
    ''' <summary>
    ''' Returns the first row whose rate equals TxTVA exactly, or "-1" when none does.
    ''' </summary>
    Public Function GetID(ByVal TxTVA As Decimal) As String
        Dim i As Integer

        For i = 1 To NbListe
            If Liste(i).Taux = TxTVA Then
                Return CStr(Liste(i).Id)
            End If
        Next
        Return "-1"
    End Function
End Class
