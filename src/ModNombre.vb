''' <summary>
''' Checks, formats and converts numeric text typed in either decimal convention. IsNombre only
''' checks that each character belongs to an allowed set. FormatNombre uses it as a gate, then
''' strips the three kinds of space and turns the foreign decimal mark into the current culture's
''' mark. Only after that does it convert and format, returning zero for text that fails.
''' FaireEntier and FaireNombre build on FormatNombre. The FormatNombreSQL overloads go the other
''' way and emit dot-decimal text with no spaces.
''' </summary>
Friend Module ModNombre
    ''' <summary>
    ''' These cache the current culture's decimal mark and the opposite mark. They are filled on the
    ''' first FormatNombre call and never refreshed.
    ''' </summary>
    Private VirguleOK As String = ""
    Private VirguleKO As String = ""

    Public Function FormatNombre(ByVal Nombre As Object, Optional ByVal IsEntier As Boolean = False, Optional ByVal AllowNegative As Boolean = True) As String
        Dim TexteNombre As String = Nombre
        Dim MyDouble As Decimal = 0
        ' Nothing converts to a null string and fails IsNombre, so it also comes back as zero.
        If TexteNombre = "," Or TexteNombre = "." Then Return Format(0, "#,##0.00")
        If VirguleOK = "" Then
            If System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator = "," Then
                VirguleOK = ","
                VirguleKO = "."
            Else
                VirguleOK = "."
                VirguleKO = ","
            End If
        End If
        If Not IsNombre(Nombre, , AllowNegative) Then
            If Not IsEntier Then
                Return Format(0, "#,##0.00")
            Else
                Return "0"
            End If
        End If
        TexteNombre = Replace(TexteNombre, " ", "")
        TexteNombre = Replace(TexteNombre, Chr(160), "")
        TexteNombre = Replace(TexteNombre, ChrW(&H202F), "")
        ' With a comma culture, "1 234.5" becomes "1234,5" and is formatted as "1 234,50", using
        ' the culture's group separator.
        TexteNombre = Replace(TexteNombre, VirguleKO, VirguleOK)
        If IsEntier Then
            ' CInt uses banker's rounding, so "2,5" gives 2 under a comma culture. Text that
            ' IsNombre lets through but that is no number, such as "-" alone, gives "0".
            Try
                Return Format(CInt(TexteNombre), "#,##0")
            Catch e As Exception
                Return "0"
            End Try
        Else
            Try
                MyDouble = CDec(TexteNombre)
            Catch e As Exception
                MyDouble = 0
            End Try
            Return Format(MyDouble, "#,##0.00")
        End If
    End Function

    Public Function FormatNombre(ByVal Nombre As Decimal) As String
        Return Format(Nombre, "#,##0.00")
    End Function

    ''' <summary>
    ''' Removes spaces and turns every comma into a dot, so "1 234,56" becomes "1234.56".
    ''' </summary>
    Public Function FormatNombreSQL(ByVal Nombre As String) As String
        Nombre = Replace(Nombre, Chr(160), "")
        Nombre = Replace(Nombre, ChrW(&H202F), "")
        Nombre = Replace(Nombre, " ", "")
        Nombre = Replace(Nombre, ",", ".")
        Return Nombre
    End Function

    Public Function FormatNombreSQL(ByVal Nombre As Decimal) As String
        Dim TexteNombre As String
        ' The implicit Decimal-to-String conversion uses the current culture, so 12.5 becomes
        ' "12,5" under a comma culture and the Replace turns it into "12.5".
        TexteNombre = Nombre
        TexteNombre = Replace(TexteNombre, ",", ".")
        Return TexteNombre
    End Function

    ''' <summary>
    ''' Only the character set is checked, not the structure. "1.2.3" and "- " both return True, and
    ''' FormatNombre's conversion handles them. A single leading "-" is skipped only when
    ''' AllowNegative is True. Otherwise it is not in Ok, so "-5" returns False.
    ''' </summary>
    Public Function IsNombre(ByVal Nombre As Object, Optional ByVal IsEntier As Boolean = False, Optional ByVal AllowNegative As Boolean = True) As Boolean
        Dim Ok As String = "0123456789 " & Chr(160) & ChrW(&H202F)
        Dim I As Integer
        Dim TexteNombre As String = Nombre
        If Len(TexteNombre) = 0 Then Return False

        If Not IsEntier Then Ok = Ok & ",."
        If AllowNegative Then
            If TexteNombre.StartsWith("-") Then
                For I = 1 To TexteNombre.Length - 1
                    If InStr(Ok, TexteNombre.Substring(I, 1)) = 0 Then Return False
                Next
            Else
                For I = 0 To TexteNombre.Length - 1
                    If InStr(Ok, TexteNombre.Substring(I, 1)) = 0 Then Return False
                Next
            End If
        Else
            For I = 0 To TexteNombre.Length - 1
                If InStr(Ok, TexteNombre.Substring(I, 1)) = 0 Then Return False
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Text that is not a number returns 0, because FormatNombre returns "0" for it.
    ''' </summary>
    Public Function FaireEntier(ByVal Nombre As Object) As Integer
        Dim TexteNombre As String = Nombre
        TexteNombre = FormatNombre(TexteNombre, True) 'True pour garantir que c'est un entier
        Return CInt(TexteNombre)
    End Function

    Public Function FaireNombre(ByVal Nombre As Object) As Decimal
        Dim TexteNombre As String = Nombre
        TexteNombre = FormatNombre(TexteNombre)
        Return CDec(TexteNombre)
    End Function

    ''' <summary>
    ''' Formatting with two decimals and parsing back rounds the value to cents, so 2.345 becomes
    ''' 2.35.
    ''' </summary>
    Public Function FaireNombre(ByVal Nombre As Decimal) As Decimal
        Return CDec(Format(Nombre, "#0.00"))
    End Function
End Module
