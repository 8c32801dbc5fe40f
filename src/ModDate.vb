' Converts between day-first "d/m/y" text, DateTime values and display strings such as month
' names, quarters, half-years, backup stamps and month-first text. Text input goes through iSDate
' first, and then through the same split on "/" into day, month and year. Invalid text never
' raises an error: the text-taking functions fall back to today's date instead.
Imports System.Windows.Forms

Friend Module ModDate

    Public Function FormatDate(ByVal MaDate As String) As String
        Dim strJour As String
        Dim strMois As String
        Dim strAnnee As String
        Dim intDebut As Integer = 0

        ' Invalid text yields today's date, so callers cannot tell bad input from a real date of
        ' today.
        If ModDate.iSDate(MaDate) = False Then
            FormatDate = Format(Date.Today, "dd/MM/yyyy")
            Exit Function
        End If

        Try
            intDebut = MaDate.IndexOf("/")
            strJour = MaDate.Substring(0, intDebut)
            intDebut = intDebut + 1
            ' The month length is the second slash's index minus the first slash's index minus
            ' one, because Len(strJour) equals the first slash's index. For "5/3/2024": first
            ' slash 1, second slash 3, so the length is 3-1-1=1, giving "3".
            strMois = MaDate.Substring(intDebut, MaDate.IndexOf("/", intDebut) - Len(strJour) - 1)
            strAnnee = MaDate.Substring(MaDate.IndexOf("/", intDebut) + 1)
            ' The strings convert implicitly to integers. The constructor throws for impossible
            ' dates such as 31/02, which lands in the Catch.
            Dim ChaineDate As New DateTime(strAnnee, strMois, strJour)
            FormatDate = Format(ChaineDate, "dd/MM/yyyy")
        Catch ex As Exception
            FormatDate = Format(Date.Today, "dd/MM/yyyy")
        End Try

    End Function
    Public Function FormatMois(ByVal MaDate As Date) As String
        ' The month name follows the current culture. Lower-casing first and then upper-casing
        ' only the first character turns, for example, "MARS 2024" or "mars 2024" into "Mars
        ' 2024".
        FormatMois = LCase(Format(MaDate, "MMMM yyyy"))
        FormatMois = Microsoft.VisualBasic.Left(UCase(FormatMois), 1) & Microsoft.VisualBasic.Mid(LCase(FormatMois), 2)
    End Function

    Public Function FormatAnnee(ByVal MaDate As Date) As String
        FormatAnnee = Format(MaDate, "yyyy")
    End Function

    Public Function FormatTrimestre(ByVal MaDate As Date) As String
        Dim l_Mois As Integer
        l_Mois = MaDate.Month
        ' Months 1-3, 4-6, 7-9 and 10-12 map to quarters 1 to 4. For example, month 7 fails the
        ' first two tests and returns "3ème Trimestre".
        If l_Mois < 4 Then
            Return "1er Trimestre"
        ElseIf l_Mois < 7 Then
            Return "2nd Trimestre"
        ElseIf l_Mois < 10 Then
            Return "3ème Trimestre"
        Else
            Return "4ème Trimestre"
        End If
    End Function

    Public Function FormatSemestreLong(ByVal MaDate As Date) As String
        Dim l_Mois As Integer
        l_Mois = MaDate.Month
        If l_Mois < 7 Then
            Return "1er Semestre"
        Else
            Return "2nd Semestre"
        End If
    End Function

    Public Function FormatSemestre(ByVal MaDate As Date) As String
        Dim l_Mois As Integer
        l_Mois = MaDate.Month
        If l_Mois < 7 Then
            Return "1"
        Else
            Return "2"
        End If
    End Function

    Public Function FormatDate(ByVal MaDate As Date) As String
        Return Format(MaDate, "dd/MM/yyyy")
    End Function
    Public Function FormatDateBackup(ByVal MaDate As Date) As String
        ' The year-month-day order with no separators makes these strings sort in date order.
        Return Format(MaDate, "yyyyMMdd")
    End Function
    Public Function iSDate(ByVal MaDate As String) As Boolean
        Dim NumValue, I As Integer
        Dim strJour As String
        Dim strMois As String
        Dim strAnnee As String

        ' Each rejection path returns False rather than throwing. Empty text and any character
        ' other than a digit or "/" are refused before parsing.
        If MaDate = "" Then
            Return False
        End If
        For I = 0 To MaDate.Length - 1
            NumValue = InStr("0123456789/", MaDate.Substring(I, 1))
            If NumValue = 0 Then
                Return False
            End If
        Next
        Dim intDebut As Integer = 0
        Try
            ' With no slash, IndexOf gives -1 and Substring throws. With only one slash, the month
            ' length goes negative and throws. With extra slashes, the year text such as "3/4"
            ' fails to convert. All three cases return False.
            intDebut = MaDate.IndexOf("/")
            strJour = MaDate.Substring(0, intDebut)
            intDebut = intDebut + 1
            strMois = MaDate.Substring(intDebut, MaDate.IndexOf("/", intDebut) - Len(strJour) - 1)
            strAnnee = MaDate.Substring(MaDate.IndexOf("/", intDebut) + 1)
            Dim ChaineDate As New DateTime(strAnnee, strMois, strJour)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Function FaireDate(ByVal MaDate As String) As DateTime
        Dim intJour As Integer = 0
        Dim strMoisAnneeJour As String
        Dim strMois As Integer = 0
        Dim strAnnee As Integer = 0
        Dim intDebut As Integer = 0

        If ModDate.iSDate(MaDate) = False Then FaireDate = Date.Today : Exit Function

        Try
            intDebut = MaDate.IndexOf("/")
            ' The day text is kept a second time in strMoisAnneeJour only so its length can locate
            ' the month, as in FormatDate.
            intJour = MaDate.Substring(0, intDebut)
            strMoisAnneeJour = MaDate.Substring(0, intDebut)
            intDebut = intDebut + 1
            strMois = MaDate.Substring(intDebut, MaDate.IndexOf("/", intDebut) - Len(strMoisAnneeJour) - 1)
            strAnnee = MaDate.Substring(MaDate.IndexOf("/", intDebut) + 1)

            Dim ChaineDate As New DateTime(strAnnee, strMois, intJour)
            Return ChaineDate
        Catch ex As Exception
            Return Date.Today
        End Try
    End Function
    Public Function FaireDate(ByVal MaDate As DateTime) As DateTime
        ' Rebuilding from Year, Month and Day drops the time of day. The invariant culture keeps
        ' "/" as the separator iSDate expects.
        If ModDate.iSDate(MaDate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)) = False Then FaireDate = Date.Today : Exit Function
        Try
            Dim ChaineDate As New DateTime(MaDate.Year, MaDate.Month, MaDate.Day)
            Return ChaineDate
        Catch ex As Exception
            Return Date.Today
        End Try
    End Function
    Public Function FormatDateSQL(ByVal MaDate As String) As String
        ' Day-first input becomes month-first output. For example, "05/03/2024" becomes
        ' "03/05/2024". Invalid text becomes today's date.
        FormatDateSQL = Format(FaireDate(MaDate), "MM/dd/yyyy")
    End Function
    Public Function FormatDateSQL(ByVal MaDate As DateTime) As String
        FormatDateSQL = Format(MaDate, "MM/dd/yyyy")
    End Function
End Module
