Imports System.IO
Imports System.Xml
Imports System.Environment

''' <summary>
''' Reads and writes a small XML settings document in which one root element holds child elements,
''' and each child's attributes carry the values. CreerConfigXML builds and saves the default
''' document. GetValue and SetValue reload the file from disk on every call, so no document is kept
''' between calls and each SetValue is written to disk at once.
''' </summary>
Public Class ClsConfigXML

	''' <summary>
	''' Builds the whole default document in memory, then makes sure the folder exists, asks before
	''' replacing an existing file, and saves. It returns an empty string on success. Otherwise it
	''' returns a message, either an exception text or the refusal text, so callers must test the
	''' result for emptiness rather than catch exceptions.
	''' </summary>
	Public Function CreerConfigXML() As String
		Dim DocXML As XmlDocument = NEW XmlDocument
		Dim Noeud_Root As XmlElement = DocXML.createElement("root")
		Dim Noeud_Attrib As XmlAttribute = DocXML.createAttribute("Desc")

		Noeud_Root.attributes.append(Noeud_Attrib)
		' item(0) is the attribute just appended, because a new element starts with no attributes.
		' The same append-then-index pattern runs through the rest of the method, so each index
		' must equal the attribute's position on its own element.
		Noeud_Root.attributes.item(0).value = "Fichier de configuration de PrileTor"
		DocXML.appendChild(Noeud_Root)

		' database, shared and firstlaunch each get a single attribute that starts empty. Only the
		' col_* and backup groups below receive non-empty defaults.
		Dim Noeud As XmlElement = DocXML.createElement("database")
		Dim NoeudAttribut As XmlAttribute = DocXML.createAttribute("DBPath")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).value = ""
		Noeud_Root.appendChild(Noeud)

		Noeud = DocXML.createElement("shared")
		NoeudAttribut = DocXML.createAttribute("SharedPath")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""
		Noeud_Root.appendChild(Noeud)

		Noeud = DocXML.createElement("firstlaunch")
		NoeudAttribut = DocXML.createAttribute("IsFirstLaunch")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""
		Noeud_Root.appendChild(Noeud)

		' Each col_* element gets one attribute per column name, with the value "1" or "0". The
		' indexes 0 to 5 follow the order of appending, so inserting a new attribute in the middle
		' means renumbering the item() indexes after it.
		Noeud = DocXML.createElement("col_art")
		NoeudAttribut = DocXML.createAttribute("Col_Art_Reference")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Art_ReferenceFRS")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(1).Value = "0"

		NoeudAttribut = DocXML.createAttribute("Col_Art_Libelle")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(2).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Art_Unite")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(3).Value = "0"

		NoeudAttribut = DocXML.createAttribute("Col_Art_Prix")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(4).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Art_PrixTTC")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(5).Value = "0"
		Noeud_Root.appendChild(Noeud)

		Noeud = DocXML.createElement("col_client")
		NoeudAttribut = DocXML.createAttribute("Col_Client_Num")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Client_Nom")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(1).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Client_Ville")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(2).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Client_Mail")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(3).Value = "0"

		NoeudAttribut = DocXML.createAttribute("Col_Client_Tel")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(4).Value = "0"
		Noeud_Root.appendChild(Noeud)

		Noeud = DocXML.createElement("col_frs")
		NoeudAttribut = DocXML.createAttribute("Col_FRS_Num")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_FRS_Nom")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(1).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_FRS_Ville")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(2).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_FRS_Mail")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(3).Value = "0"

		NoeudAttribut = DocXML.createAttribute("Col_FRS_Tel")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(4).Value = "0"
		Noeud_Root.appendChild(Noeud)

		Noeud = DocXML.createElement("col_fact")
		NoeudAttribut = DocXML.createAttribute("Col_Fact_Date")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Fact_Num")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(1).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Fact_Client_Nom")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(2).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Fact_MontantTTC")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(3).Value = "1"

            NoeudAttribut = DocXML.createAttribute("Col_Fact_MontantHT")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(4).Value = "1"

            ' This value is set before the attribute is appended, so no positional index is
            ' needed. The attribute lands at item(5) on col_fact, after Date, Num, Client_Nom,
            ' MontantTTC and MontantHT.
            NoeudAttribut = DocXML.createAttribute("Col_Fact_Commentaire_Perso")
            NoeudAttribut.Value = "0"
            Noeud.attributes.append(NoeudAttribut)
            Noeud_Root.appendChild(Noeud)

            Noeud = DocXML.createElement("col_devis")
		NoeudAttribut = DocXML.createAttribute("Col_devis_Date")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_devis_Num")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(1).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_devis_Client_Nom")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(2).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_devis_MontantTTC")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(3).Value = "1"

		NoeudAttribut = DocXML.createAttribute("Col_Devis_Accord")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(4).Value = "0"

            NoeudAttribut = DocXML.createAttribute("Col_devis_MontantHT")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(5).Value = "1"

            ' Set before appending, like the col_fact comment attribute. Here it becomes item(6),
            ' because col_devis also carries Col_Devis_Accord.
            NoeudAttribut = DocXML.createAttribute("Col_devis_Commentaire_Perso")
            NoeudAttribut.Value = "0"
            Noeud.attributes.append(NoeudAttribut)
            Noeud_Root.appendChild(Noeud)

            ' The backup defaults are three "1" flags, a period name stored as plain text, the
            ' user's Documents folder as destination, a server name, and the creation moment
            ' formatted by FormatDate as lastbackup.
            Noeud = DocXML.createElement("backup")
            NoeudAttribut = DocXML.createAttribute("isbackup")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(0).Value = "1"

            NoeudAttribut = DocXML.createAttribute("periode")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(1).Value = "Hebdomadaire"

            NoeudAttribut = DocXML.createAttribute("isinternet")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(2).Value = "1"

            NoeudAttribut = DocXML.createAttribute("isfichier")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(3).Value = "1"

            NoeudAttribut = DocXML.createAttribute("destination")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(4).Value = GetFolderPath(SpecialFolder.Personal)

            NoeudAttribut = DocXML.createAttribute("server")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(5).Value = "backup.example"

            NoeudAttribut = DocXML.createAttribute("lastbackup")
            Noeud.attributes.append(NoeudAttribut)
            Noeud.attributes.item(6).Value = FormatDate(Now)
            Noeud_Root.appendChild(Noeud)

		' Adds eleven attributes, cache0 to cache10, all without content.
		Noeud = DocXML.createElement("cache")
		NoeudAttribut = DocXML.createAttribute("cache0")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache1")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache2")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache3")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache4")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache5")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache6")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache7")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache8")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache9")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		NoeudAttribut = DocXML.createAttribute("cache10")
		Noeud.attributes.append(NoeudAttribut)
		Noeud.attributes.item(0).Value = ""

		Noeud_Root.appendChild(Noeud)

        ' The folder is created before any save. If creation fails, the exception message is
        ' returned and no file is written.
        If Directory.Exists(GetApplication_Data_Folder() + "Configuration\") = False Then
            Try
                Directory.CreateDirectory(GetApplication_Data_Folder() + "Configuration\")
            Catch ex As Exception
                    Return ex.Message
                End Try
            End If

        ' An existing file is never replaced without asking. Yes deletes it so Save writes a fresh
        ' file. No returns a French message and leaves the file untouched.
        If File.Exists(GetApplication_Configuration_File_Vista_Ready()) = True Then

            If MsgBox("Un fichier de configuration existe déja, souhaitez vous l'écraser ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Try
                    File.Delete(GetApplication_Configuration_File_Vista_Ready())
            Catch ex As Exception
				Return ex.message
			End Try

		Else
			Return "Le fichier de configuration existe déja !"
		End If
			End If

        Try
            ' Save writes the whole document to this path, and any I/O error comes back as the
            ' returned message.
            DocXML.save(GetApplication_Configuration_File_Vista_Ready())
		Catch Ex As Exception
			Return ex.message
		End Try

		DocXML = Nothing

		Return ""
	End Function

	''' <summary>
	''' Loads the file, finds the first element anywhere under root named NomNoeud in lower case,
	''' and compares attribute names without regard to case by upper-casing both sides. For example,
	''' on a default file GetValue("Col_Art", "col_art_prix") queries "//root//col_art", matches
	''' Col_Art_Prix as "COL_ART_PRIX" and returns "1". It returns Nothing when the element or the
	''' attribute is absent, which keeps "not set" distinct from an empty value. Load errors are not
	''' caught.
	''' </summary>
	Public Function GetValue(ByVal NomNoeud As String, ByVal NomAttribut As String) As String
		Dim DocXML As XmlDocument = New XmlDocument
		Dim Noeud As XmlNode
		Dim Cpt As Integer
		Dim Retour As String
		Dim NomAttributUpper As String

		Retour = Nothing
		NomAttributUpper = UCase$(NomAttribut)

		DocXML.load(GetApplication_Configuration_File())

		' Only the element name is lower-cased, so elements must be stored under lower-case names,
		' as CreerConfigXML and SetValue do. "//" matches at any depth, and selectSingleNode takes
		' the first match in document order.
		Noeud = DocXML.selectSingleNode("//root//" + LCase$(NomNoeud))
		If Noeud Is Nothing Then Return Nothing

		For Cpt = 0 To Noeud.attributes.count - 1
			If UCase$(Noeud.attributes.item(Cpt).name) = NomAttributUpper Then
				Retour = Noeud.attributes.item(Cpt).Value
				Exit For
			End If
		Next

		DocXML = Nothing

		Return Retour
	End Function

	''' <summary>
	''' Loads the file, changes one attribute and saves the whole file. A missing element is
	''' appended under the root with only the requested attribute. An element that exists but lacks
	''' the attribute gets no new attribute, so the loop matches nothing and the file is saved with
	''' its content unchanged. Load and save errors reach the caller.
	''' </summary>
	Public Sub SetValue(ByVal NomNoeud As String, ByVal NomAttribut As String, ByVal Valeur As String)
		Dim DocXML As New XmlDocument

			Dim Noeud As XmlNode
		Dim Cpt As Integer
		Dim NomAttributUpper As String

		NomAttributUpper = UCase$(NomAttribut)

		DocXML.load(GetApplication_Configuration_File())

		Noeud = DocXML.selectSingleNode("//root//" + LCase$(NomNoeud))
		If Noeud Is Nothing Then
			' The new element's name is lower-cased so that GetValue's query finds it. The
			' attribute keeps the caller's casing, which does not matter because lookups ignore
			' case.
			Noeud = DocXML.DocumentElement.AppendChild(DocXML.CreateElement(LCase$(NomNoeud)))
			Noeud.Attributes.Append(DocXML.CreateAttribute(NomAttribut))
		End If

		' Uses the same case-insensitive match as GetValue, so "dbpath" updates DBPath. Only the
		' first matching attribute is changed.
		For Cpt = 0 To Noeud.attributes.count - 1
			If UCase$(Noeud.attributes.item(Cpt).name) = NomAttributUpper Then
				Noeud.attributes.item(Cpt).Value = Valeur
				Exit For
			End If
		Next
		DocXML.save(GetApplication_Configuration_File())

		DocXML = Nothing
	End Sub

End Class
