''' <summary>
''' Turns a number into French words. NombreToLettre splits a Decimal into a whole part and two
''' decimal places. It writes each part with EntierToLettre and adds a caller-supplied unit word
''' after each part, adding an "s" when that part is above 1. EntierToLettre chooses a branch from
''' the count of decimal digits and splits the number at the hundreds, thousands, millions,
''' milliards or billions boundary. It calls itself for each piece. Unite and Dizaine are the lookup
''' tables for the smallest pieces.
''' </summary>
Module ModNombre_Lettre

    '-----------
    'Cette fonction retourne le nombre passé en paramètre sous
    'forme de chaîne de caractères.
    'Exemple: Appel de la fonction ===> EntierToLettre(1255)
    'Retourne: 'mille deux cent cinquante-cinq'
    '-----------
    Public Function NombreToLettre(ByVal Nombre As Decimal, ByVal Unite_Entiere As String, ByVal Unite_Decimale As String) As String
        NombreToLettre = ""
        ' Math.Floor gives the whole part. For NombreToLettre(21.5, "euro", "centime"), this
        ' yields "vingt-et-un", then " euro", then "s" because 21 > 1.
        NombreToLettre = EntierToLettre(Math.Floor(Nombre))

        'Ajout du type d'unité
        NombreToLettre = NombreToLettre & " "
        ' The unit word always follows the whole part, including "zéro" for amounts below 1.
        NombreToLettre = NombreToLettre & Unite_Entiere
        ' The plural follows the integer part, so 1.50 stays singular like 1 and 0.
        If Math.Floor(Nombre) > 1 Then NombreToLettre = NombreToLettre & "s"

        'Si il y a des décimales
        If CInt((Nombre - Math.Floor(Nombre)) * 100) <> 0 Then
            'Ajout des dècimales
            NombreToLettre = NombreToLettre & " et "
            'Ajout dècimales en lettre
            NombreToLettre = NombreToLettre & EntierToLettre((Nombre - Math.Floor(Nombre)) * 100)
            'Ajout du type d'unité
            NombreToLettre = NombreToLettre & " "
            ' Only two decimal places count. The fraction times 100 becomes an Integer with
            ' round-half-to-even, so 3.505 gives 50 ("cinquante"), and 21.5 gives 50, producing
            ' "vingt-et-un euros et cinquante centimes ".
            NombreToLettre = NombreToLettre & Unite_Decimale
            ' The decimal unit is pluralised the same way as the whole unit: 0.01 gives "un
            ' centime" and 0.02 gives "deux centimes".
            If CInt((Nombre - Math.Floor(Nombre)) * 100) > 1 Then NombreToLettre = NombreToLettre & "s"

            ' The trailing space is added only when a decimal part was written, so results without
            ' decimals end on the unit word.
            NombreToLettre = NombreToLettre & " "
        End If
    End Function

    ''' <summary>
    ''' Builds the words by recursion. Each branch separates the leading group (hundreds, thousands,
    ''' millions, milliards, billions) from the remainder. It writes the remainder through a nested
    ''' call only when it is not zero, so "zéro" never appears inside a larger number. For example,
    ''' 1255 gives "mille" and then EntierToLettre(255).
    ''' </summary>
    Public Function EntierToLettre(ByVal Nombre As Integer) As String
        Dim CentMillie As Integer = 0
        Dim DizaineMillie As Integer = 0
        Dim UniteMillie As Integer = 0
        Dim Centaine As Integer = 0
        Dim Dizaine_Unite As Integer = 0
        Dim Longueur As Integer = 0
        EntierToLettre = ""
        ' The digit count of the decimal string picks the Select Case branch, so 7 and 7000 take
        ' different branches even though both start with 7.
        Longueur = Len(CStr(Nombre))
        Select Case Longueur
            Case 1
                ' Cas entre 0 et 9
                EntierToLettre = Unite(Nombre)
            Case 2
                ' Cas entre 10 et 99
                If Nombre > 19 Then
                    ' In this branch Centaine holds the tens digit, not a hundreds count. For 47,
                    ' Centaine is 4 and Dizaine_Unite is 7.
                    Centaine = Math.Floor(Nombre / 10)
                    Dizaine_Unite = Nombre Mod 10
                    ' 20 to 70 and 80 to 90 use a plain tens word plus a unit. 71 to 79 and 91 to
                    ' 99 drop to the tens below and add a teen word, because French counts 75 as
                    ' sixty-fifteen.
                    If ((Nombre < 71) Or (Nombre > 79 And Nombre < 91)) Then
                        If (Dizaine_Unite = 0) Then EntierToLettre = Dizaine(Centaine * 10)
                        ' A unit of one is joined with "-et-", except after quatre-vingt: 21 gives "vingt-et-un".
                        If (Dizaine_Unite = 1) Then EntierToLettre = Dizaine(Centaine * 10) & If(Centaine = 8, "-", "-et-") & Unite(Dizaine_Unite)
                        If (Dizaine_Unite > 1) Then EntierToLettre = Dizaine(Centaine * 10) & "-" & Unite(Dizaine_Unite)
                    Else
                        ' For 75: Dizaine(60) & "-" & Dizaine(15) = "soixante-quinze". For 91:
                        ' "quatre-vingt-onze". 71 lands here too, giving "soixante-onze" with no
                        ' "et".
                        EntierToLettre = Dizaine((Centaine - 1) * 10) & "-" & Dizaine(10 + Dizaine_Unite)
                    End If
                Else
                    ' 10 to 19 are single entries in Dizaine, so they are looked up directly.
                    EntierToLettre = Dizaine(Nombre)
                End If
            Case 3
                ' Cas entre 100 et 999
                Centaine = Math.Floor(Nombre / 100)
                ' Dizaine_Unite is the part below 100, written by a nested call when it is not
                ' zero.
                Dizaine_Unite = Nombre Mod 100
                If (Centaine = 1 And Dizaine_Unite = 0) Then EntierToLettre = "cent"
                If (Centaine = 1 And Dizaine_Unite <> 0) Then EntierToLettre = "cent " & EntierToLettre(Dizaine_Unite)
                ' "cents" takes an "s" only for a round multiple of 100: 200 gives "deux cents",
                ' while 250 goes to the next line and gives "deux cent cinquante".
                If (Centaine > 1 And Dizaine_Unite = 0) Then EntierToLettre = Unite(Centaine) & " cents"
                If (Centaine > 1 And Dizaine_Unite <> 0) Then EntierToLettre = Unite(Centaine) & " cent " & EntierToLettre(Dizaine_Unite)

            Case 4
                ' Cas entre 1000 et 9999
                CentMillie = Math.Floor(Nombre / 1000)
                ' Subtracting CentMillie * 1000 leaves the part below 1000, the same result as
                ' Nombre Mod 1000. For 1255, this is 255.
                Centaine = Nombre - (CentMillie * 1000)
                ' One thousand is written "mille" with no "un" before it, unlike million and
                ' milliard.
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "mille"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "mille " & EntierToLettre(Centaine)
                ' For 2000, CentMillie is 2, giving "deux mille". "mille" never takes an "s".
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " mille"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " mille " & EntierToLettre(Centaine)
            Case 5
                ' Cas entre 10000 et 99999
                CentMillie = Math.Floor(Nombre / 1000)
                Centaine = Nombre - (CentMillie * 1000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "mille"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "mille " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " mille"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " mille " & EntierToLettre(Centaine)
            Case 6
                ' Cas entre 100000 et 999999
                CentMillie = Math.Floor(Nombre / 1000)
                Centaine = Nombre - (CentMillie * 1000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "mille"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "mille " & EntierToLettre(Centaine)
                ' For 200000, EntierToLettre(200) gives "deux cents", which Replace turns into
                ' "deux cent mille" before "mille".
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie).Replace("cents", "cent") & " mille"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " mille " & EntierToLettre(Centaine)
            Case 7
                ' Cas entre 1000000 et 9999999
                CentMillie = Math.Floor(Nombre / 1000000)
                ' The millions count can itself reach three digits. For 123456789, CentMillie is
                ' 123 and Centaine is 456789, and each is written by its own nested call.
                Centaine = Nombre Mod 1000000
                ' Unlike "mille", one million is written with "un" before it.
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un million"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un million " & EntierToLettre(Centaine)
                ' For 3000000: "trois millions", with an "s" when there is more than one million.
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " millions"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " millions " & EntierToLettre(Centaine)
            Case 8
                ' Cas entre 10000000 et 99999999
                CentMillie = Math.Floor(Nombre / 1000000)
                Centaine = Nombre Mod 1000000
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un million"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un million " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " millions"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " millions " & EntierToLettre(Centaine)
            Case 9
                ' Cas entre 100000000 et 999999999
                CentMillie = Math.Floor(Nombre / 1000000)
                Centaine = Nombre Mod 1000000
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un million"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un million " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " millions"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " millions " & EntierToLettre(Centaine)

            Case 10
                ' Cas entre 1000000000 et 9999999999
                CentMillie = Math.Floor(Nombre / 1000000000)
                ' Milliards follow the same pattern with a 10^9 boundary: 2000000000 gives "deux
                ' milliards".
                Centaine = Nombre - (CentMillie * 1000000000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un milliard"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un milliard " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " milliards"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " milliards " & EntierToLettre(Centaine)
            Case 11
                ' Cas entre 10000000000 et 99999999999
                CentMillie = Math.Floor(Nombre / 1000000000)
                Centaine = Nombre - (CentMillie * 1000000000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un milliard"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un milliard " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " milliards"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " milliards " & EntierToLettre(Centaine)
            Case 12
                ' Cas entre 100000000000 et 999999999999
                CentMillie = Math.Floor(Nombre / 1000000000)
                Centaine = Nombre - (CentMillie * 1000000000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un milliard"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un milliard " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " milliards"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " milliards " & EntierToLettre(Centaine)
            Case 13
                ' Cas entre 1000000000000 et 9999999999999
                CentMillie = Math.Floor(Nombre / 1000000000000)
                Centaine = Nombre - (CentMillie * 1000000000000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un billion"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un billion " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " billions"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " billions " & EntierToLettre(Centaine)

            Case 14
                ' Cas entre 10000000000000 et 99999999999999
                CentMillie = Math.Floor(Nombre / 1000000000000)
                Centaine = Nombre - (CentMillie * 1000000000000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un billion"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un billion " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " billions"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " billions " & EntierToLettre(Centaine)

            Case 15
                ' Cas entre 100000000000000 et 999999999999999
                CentMillie = Math.Floor(Nombre / 1000000000000)
                Centaine = Nombre - (CentMillie * 1000000000000)
                If (CentMillie = 1 And Centaine = 0) Then EntierToLettre = "un billion"
                If (CentMillie = 1 And Centaine <> 0) Then EntierToLettre = "un billion " & EntierToLettre(Centaine)
                If (CentMillie > 1 And Centaine = 0) Then EntierToLettre = EntierToLettre(CentMillie) & " billions"
                If (CentMillie > 1 And Centaine <> 0) Then EntierToLettre = EntierToLettre(CentMillie) & " billions " & EntierToLettre(Centaine)

        End Select
    End Function

    '------------------------
    'Cette fonction retourne l'unité d'un nombre sous chaîne de caractère.
    '------------------------
    Private Function Unite(ByVal Nombre As Integer) As String
        ' Only 0 to 9 have entries. Any other value returns an empty string, so callers pass a
        ' single digit.
        Unite = ""
        Select Case Nombre
            Case 0
                Unite = "zéro"
            Case 1
                Unite = "un"
            Case 2
                Unite = "deux"
            Case 3
                Unite = "trois"
            Case 4
                Unite = "quatre"
            Case 5
                Unite = "cinq"
            Case 6
                Unite = "six"
            Case 7
                Unite = "sept"
            Case 8
                Unite = "huit"
            Case 9
                Unite = "neuf"
        End Select
    End Function

    '------------------------
    'Cette fonction retourne la dizaine d'un nombre sous chaîne de caractère.
    '------------------------
    Private Function Dizaine(ByVal Nombre As Integer) As String
        ' Only 10 to 20 and round tens have entries. Compound numbers such as 21 are built by
        ' EntierToLettre from a tens word and Unite, and an unlisted value returns an empty
        ' string.
        Dizaine = ""
        Select Case Nombre
            Case 10
                Dizaine = "dix"
            Case 11
                Dizaine = "onze"
            Case 12
                Dizaine = "douze"
            Case 13
                Dizaine = "treize"
            Case 14
                Dizaine = "quatorze"
            Case 15
                Dizaine = "quinze"
            Case 16
                Dizaine = "seize"
            Case 17
                Dizaine = "dix-sept"
            Case 18
                Dizaine = "dix-huit"
            Case 19
                Dizaine = "dix-neuf"
            Case 20
                Dizaine = "vingt"
            Case 30
                Dizaine = "trente"
            Case 40
                Dizaine = "quarante"
            Case 50
                Dizaine = "cinquante"
            Case 60
                Dizaine = "soixante"
            Case 70
                ' 70 is stored as a compound because French writes it as sixty-ten. The 71 to 79
                ' branch uses Dizaine(60) instead of this entry.
                Dizaine = "soixante-dix"
            Case 80
                Dizaine = "quatre-vingt"
            Case 90
                ' 90 is stored as eighty-ten. The 91 to 99 branch uses Dizaine(80) instead of this
                ' entry.
                Dizaine = "quatre-vingt-dix"
        End Select
    End Function

End Module
