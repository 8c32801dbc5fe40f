''' <summary>
''' Les booléens sont enregistrés en entier dans la base et dans CONFIG : 1 pour vrai, 0 pour faux.
''' </summary>
Public Module ModBool

    Public Function BoolToInt(ByVal Valeur As Boolean) As Integer
        If Valeur Then Return 1
        Return 0
    End Function

    ''' <summary>
    ''' Toute valeur non nulle est lue comme vraie.
    ''' </summary>
    Public Function IntToBool(ByVal Valeur As Integer) As Boolean
        Return Valeur <> 0
    End Function

End Module
