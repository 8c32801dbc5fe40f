Imports System.Windows.Forms

Public Class clsClient_Type

	''' <summary>
	''' Charge en combox la table Client_Type
	''' </summary>
	''' <param name="Combo">Combo</param>
	''' <param name="CLIENT_Type_ID_DEFAUT">Selectionne par défaut cette valeur</param>
	''' <param name="AddTous">Ajoute(ou pas) &lt;Tous&gt; à la Combo</param>
	''' <param name="AddTous_Selected">Selectionne par défaut &lt;Tous&gt;</param>
	Public Sub ChargeCombo(ByVal Combo As ComboBox, Optional ByVal CLIENT_Type_ID_DEFAUT As Integer = -1, Optional ByVal AddTous As Boolean = False, Optional ByVal AddTous_Selected As Boolean = False)
		Dim MyData As ClsDatabase
		Dim Index As Integer
		Dim IndexDefautEnregDefaut As Integer
		Dim IndexDefautEnregUser As Integer

		Combo.Items.Clear()

		MyData = New ClsDatabase
		Index = 0
		IndexDefautEnregDefaut = 0
		IndexDefautEnregUser = -1

		MyData.SQL = "SELECT CLIENT_Type_ID, CLIENT_Type_Libelle, CLIENT_Type_Defaut FROM CLIENT_Type" & " ORDER BY CLIENT_Type_Libelle"
			MyData.Reader()

			Combo.BeginUpdate()
		Combo.ValueMember = "ID"
		Combo.DisplayMember = "Libelle"

			Do While MyData.Reader_Next()
				Index = Combo.Items.Add(New PrileTor.ClsItem(MyData.Read(0), MyData.Read(1)))

			'Vérifie l'enregistrement par défaut
			If MyData.Read("CLIENT_Type_Defaut") = 1 Then
				IndexDefautEnregDefaut = Index
			End If

			'Vérifie l'enregistrement par défaut venant de l'utilisateur
			If MyData.Read("CLIENT_Type_ID") = CLIENT_Type_ID_DEFAUT Then
				IndexDefautEnregUser = Index
			End If

			Loop
		MyData.Reader_Close()

		If Combo.Items.Count > 0 Then
			If IndexDefautEnregUser = -1 Then
				Combo.SelectedIndex = IndexDefautEnregDefaut
			Else
				Combo.SelectedIndex = IndexDefautEnregUser
			End If
		End If

		If AddTous = True Then
			IndexDefautEnregUser = Combo.Items.Add(New ClsItem("-1", "<Tous>"))
			If AddTous_Selected = True Then Combo.SelectedIndex = IndexDefautEnregUser
		End If

		Combo.EndUpdate()
			MyData.Dispose()

			MyData = Nothing
	End Sub

	''' <summary>
	''' Affiche le module de gestion des Types de CLIENT
	''' </summary>
	''' <returns>False si aucune modification n'a été faite après l'appel de cette fonction, True sinon</returns>
	Public Function Afficher() As Boolean
		Dim Fct As New frmCLIENT_TYPE_Gestion
		Dim Retour As Boolean
		If Fct.ShowDialog() = DialogResult.OK Then
			Retour = True
		Else
			Retour = False
		End If
		Fct.Dispose()
		Fct = Nothing
		Return Retour
	End Function

	Public Function GetLibelle(ByVal CLIENT_Type_ID As String) As String
		Dim MyData As ClsDatabase
		Dim [LIB] As String
		MyData = New ClsDatabase
		[LIB] = ""
		MyData.SQL = "SELECT CLIENT_Type_LIBELLE FROM CLIENT_Type WHERE (CLIENT_Type_ID=" & CLng(Val(CLIENT_Type_ID)) & " OR CLIENT_Type_DEFAUT=1)"
		MyData.SQL &= " ORDER BY CLIENT_Type_DEFAUT ASC"
		MyData.Reader()
		If MyData.Reader_Next() = True Then
			[LIB] = MyData.Read(0)
		End If
		MyData.Reader_Close()
		MyData.Dispose()
		MyData = Nothing
		Return [LIB]
	End Function

	Public Function GetDefaut_ID() As String
		Dim MyData As ClsDatabase
		Dim Retour As String
		MyData = New ClsDatabase
		Retour = ""
		MyData.SQL = "SELECT CLIENT_Type_ID FROM CLIENT_Type WHERE CLIENT_Type_DEFAUT=1"
		MyData.Reader()
		If MyData.Reader_Next() = True Then 
			Retour = MyData.Read(0)
		End If
		MyData.Reader_Close()
		MyData.Dispose()
		MyData = Nothing
		Return Retour
	End Function

End Class
