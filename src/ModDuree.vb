' Validates and normalises durations written either as "hours:minutes" or as a bare number.
' FormatDuree checks the text with IsDuree before splitting it with GetHeure and GetMinute, so
' those two can assume a colon is present.
Imports System.Windows.Forms

Friend Module ModDuree


    Public Function FormatDuree(ByVal Duree As String) As String
        Dim l_Minute As Integer
        Dim l_Heure As Integer
        Dim l_Format As String = "00:00"

        ' Anything IsDuree rejects is shown as "00:00".
        If IsDuree(Duree) = False Then Return l_Format

        If InStr(Duree, ":") > 0 Then
            l_Minute = GetMinute(Duree)
            l_Heure = GetHeure(Duree)
            ' The "#00" pattern pads to at least two digits, so "7:5" becomes "07:05". Hours above
            ' 99 keep all their digits.
            l_Format = Format(l_Heure, "#00") & ":" & Format(l_Minute, "#00")
        Else
            l_Format = Format(FaireEntier(Duree), "#00") & ":00"
        End If
        Return l_Format
    End Function
    Public Function IsDuree(ByVal Duree As String) As Boolean
        Dim Heure As String = ""
        Dim Minute As String = ""

        If Duree = "" Then Return False

        If InStr(Duree, ":") > 0 Then
            ' InStr is 1-based, so InStr-1 is the colon's 0-based index. The hours are the text
            ' before the colon, and Substring(InStr) gives the text after it.
            Heure = Duree.Substring(0, InStr(Duree, ":") - 1)
            Minute = Duree.Substring(InStr(Duree, ":"))
        Else
            If IsNombre(Duree, True, False) = True Then
                Return True
            Else
                Return False
            End If
        End If
        If IsNombre(Heure, True, False) = False Then Return False
        If IsNombre(Minute, True, False) = False Then Return False
        ' Minutes are capped at 59, but hours have no upper limit here.
        If CInt(Minute) > 59 Then Return False

        Return True
    End Function

    Public Function GetMinute(ByVal Duree As String) As Integer
        Dim l_Minute As Integer
        l_Minute = Duree.Substring(InStr(Duree, ":"))
        Return l_Minute
    End Function
    Public Function GetHeure(ByVal Duree As String) As Integer
        Dim l_Heure As Integer
        l_Heure = Duree.Substring(0, InStr(Duree, ":") - 1)
        Return l_Heure
    End Function
End Module
